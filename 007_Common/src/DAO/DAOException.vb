Namespace DAO

    ''' <summary>
    ''' データアクセス例外。業務層はそのまま再送出し、画面は BusinessException として受ける。
    ''' </summary>
    Public Class DAOException
        Inherits Global.Business.BusinessException

        ''' <summary>
        ''' Because this derives from BusinessException, BusinessDataAccess rethrows it as it is,
        ''' without EKB001 wrapping or logging.
        ''' </summary>
        Public Sub New(ByVal message As String, Optional ByVal inner As Exception = Nothing)
            MyBase.New(message, inner)
        End Sub

    End Class

End Namespace
