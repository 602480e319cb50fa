
''' <summary>
''' 給付管理機能のDAOファクトリクラスです
''' </summary>
Public Class InvoiceSevenDAOFactory

    ''' <summary>
    ''' 対象者検索機能の請求管理票7用DAOを生成します。
    ''' </summary>
    ''' <returns>IInvoiceSevenInfoDAO</returns>
    Public Shared Function GetInvoiceSevenInfoDAO() As DAO.IInvoiceSevenInfoDAO

        ' Returns whatever InvoiceSevenInfoDAO.GetInstance supplies.
        Return DAO.InvoiceSevenInfoDAO.GetInstance()

    End Function

    ''' <summary>
    ''' 請求管理票7作成機能の請求管理票7用DAOを生成します。
    ''' </summary>
    ''' <returns>IInvoiceSevenCreationInfoDAO</returns>
    Public Shared Function GetInvoiceSevenCreationInfoDAO() As DAO.IInvoiceSevenCreationInfoDAO

        ' Creates a new instance on every call; this DAO keeps no fields, so one instance behaves
        ' like any other.
        Return New DAO.InvoiceSevenCreationInfoDAO()

    End Function

    Public Sub New()
    End Sub

End Class
