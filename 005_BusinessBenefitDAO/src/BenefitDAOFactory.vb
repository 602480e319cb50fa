''' <summary>
''' DAOのファクトリークラス
''' </summary>
Public Class BenefitDAOFactory

    ''' <summary>
    ''' BenefitBasicInfoDAOを取得
    ''' </summary>
    ''' <returns>IBenefitBasicInfoDAO</returns>
    Public Shared Function GetBasicInfoBenefitDAO() As IBenefitBasicInfoDAO
        ' Returns whatever BenefitBasicInfoDAO.GetInstance supplies. Callers see only the
        ' interface type.
        Return BenefitBasicInfoDAO.GetInstance()
    End Function

    ''' <summary>
    ''' BenefitDetailInfoDAOを取得
    ''' </summary>
    ''' <returns>IBenefitDetailInfoDAO</returns>
    Public Shared Function GetDetailInfoBenefitDAO() As IBenefitDetailInfoDAO
        Return BenefitDetailInfoDAO.GetInstance()
    End Function

    ''' <summary>
    ''' BenefitTerminalInfoDAOを取得
    ''' </summary>
    ''' <returns>IBenefitTerminalInfoDAO</returns>
    Public Shared Function GetTerminalInfoBenefitDAO() As IBenefitTerminalInfoDAO
        Return BenefitTerminalInfoDAO.GetInstance()
    End Function
    ''' <summary>
    ''' InvoiceSevenInfoDAOを取得
    ''' </summary>
    ''' <returns>IInvoiceSevenInfoDAO</returns>
    Public Shared Function GetInvoiceSevenInfoDAO() As IInvoiceSevenInfoDAO
        ' Callers see only IInvoiceSevenInfoDAO, so the concrete class can change here without
        ' touching them.
        Return InvoiceSevenInfoDAO.GetInstance()
    End Function

    ''' <summary>
    ''' BenefitCreationInfoDAOを取得
    ''' </summary>
    ''' <returns>IBenefitCreationInfoDAO</returns>
    Public Shared Function GetBenefitCreationInfoDAO() As IBenefitCreationInfoDAO
        ' Unlike the other getters, this constructs a new BenefitCreationInfoDAO on every call.
        ' The class has no fields, so separate instances behave alike.
        Return New BenefitCreationInfoDAO()
    End Function


End Class
