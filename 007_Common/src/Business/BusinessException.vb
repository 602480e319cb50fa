Namespace Business

    ''' <summary>
    ''' 業務例外。画面はこの例外のメッセージを表示する。
    ''' </summary>
    Public Class BusinessException
        Inherits Exception

        ''' <summary>
        ''' inner is optional; when given, it is kept as InnerException behind the message the
        ''' screen displays.
        ''' </summary>
        Public Sub New(ByVal message As String, Optional ByVal inner As Exception = Nothing)
            MyBase.New(message, inner)
        End Sub

    End Class

End Namespace
