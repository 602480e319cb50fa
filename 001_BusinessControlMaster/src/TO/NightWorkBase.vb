Namespace [TO]

    ''' <summary>
    ''' 夜間帯区分バックボーンの1件を表すTOです。
    ''' </summary>
    Public Class NightWorkBase

        Private code As String      '夜間帯区分コード
        Private name As String      '夜間帯区分名称

        ''' <summary>
        ''' 夜間帯区分バックボーン項目を生成します。
        ''' </summary>
        ''' <param name="code">夜間帯区分コード</param>
        ''' <param name="name">夜間帯区分名称</param>
        Public Sub New(ByVal code As String, ByVal name As String)
            Me.code = code
            Me.name = name
        End Sub

    End Class

End Namespace
