Namespace [TO]

    ''' <summary>
    ''' サービスコード検索要素マスタの1件（コードと名称）を表すTOです。
    ''' </summary>
    Public Class ServiceCodeSearchType

        Private code As String      'コード
        Private name As String      '名称

        ''' <summary>
        ''' サービスコード検索要素を生成します。
        ''' </summary>
        ''' <param name="code">コード</param>
        ''' <param name="name">名称</param>
        Public Sub New(ByVal code As String, ByVal name As String)
            Me.code = code
            Me.name = name
        End Sub

        ''' <summary>
        ''' コードを取得します。
        ''' </summary>
        Public Function GetCode() As String
            Return code
        End Function

        ''' <summary>
        ''' 名称を取得します。
        ''' </summary>
        Public Function GetName() As String
            Return name
        End Function

    End Class

End Namespace
