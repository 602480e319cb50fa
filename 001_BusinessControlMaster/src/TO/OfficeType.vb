Namespace [TO]

    ''' <summary>
    ''' 事業所・施設等区分バックボーンの1件を表すTOです。
    ''' </summary>
    Public Class OfficeType

        Private code As String      '事業所・施設等区分コード
        Private name As String      '事業所・施設等区分名称

        ''' <summary>
        ''' 事業所・施設等区分バックボーン項目を生成します。
        ''' </summary>
        ''' <param name="code">事業所・施設等区分コード</param>
        ''' <param name="name">事業所・施設等区分名称</param>
        Public Sub New(ByVal code As String, ByVal name As String)
            Me.code = code
            Me.name = name
        End Sub

    End Class

End Namespace
