Namespace [TO]

    ''' <summary>
    ''' 訪問先区分バックボーンの1件を表すTOです。
    ''' </summary>
    Public Class AllocationType

        Private code As String      '訪問先区分コード
        Private name As String      '訪問先区分名称

        ''' <summary>
        ''' 訪問先区分バックボーン項目を生成します。
        ''' </summary>
        ''' <param name="code">訪問先区分コード</param>
        ''' <param name="name">訪問先区分名称</param>
        Public Sub New(ByVal code As String, ByVal name As String)
            Me.code = code
            Me.name = name
        End Sub

    End Class

End Namespace
