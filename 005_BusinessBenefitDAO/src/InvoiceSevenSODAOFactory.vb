''' <summary>
''' Hands out whatever InvoiceSevenSOCreationInfoDAO.GetInstance returns, typed as the concrete
''' class.
''' </summary>
Public Class InvoiceSevenSODAOFactory

    Public Shared Function GetInvoiceSevenSOCreationInfoDAO() As InvoiceSevenSOCreationInfoDAO
        Return InvoiceSevenSOCreationInfoDAO.GetInstance
    End Function

End Class
