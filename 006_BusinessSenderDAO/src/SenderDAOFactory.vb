Option Explicit On 

Imports Business.Ledger.MCorrespondence.TO
Imports Business.Ledger.MOffice.TO
Imports Business.Ledger.MUser.TO
Imports Business.Master.TO
Imports Business.Sender.TO

''' <summary>
'''  Fabric of Business.Sender.DAO!
''' </summary>
Public Class SenderDAOFactory

    ''' <summary>
    '''  Provides ClaimYearDAO.
    ''' </summary>
    Public Shared Function GetClaimYearsDAO() As IClaimYearDAO
        ' Callers get whatever ClaimYearDAO.GetInstance returns, but see it only as IClaimYearDAO.
        Return ClaimYearDAO.GetInstance
    End Function

End Class
