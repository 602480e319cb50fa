Namespace DAO

    ''' <summary>
    ''' 該当データが存在しない場合の例外。
    ''' </summary>
    Public Class EntityNotFoundException
        Inherits Exception

        ''' <summary>
        ''' This inherits Exception directly, not BusinessException, so BusinessDataAccess wraps it
        ''' as EKB001 but writes no log for it.
        ''' </summary>
        Public Sub New(ByVal message As String, Optional ByVal inner As Exception = Nothing)
            MyBase.New(message, inner)
        End Sub

    End Class

End Namespace
