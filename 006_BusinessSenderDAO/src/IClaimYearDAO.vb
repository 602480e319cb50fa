' Declares the contract for storing and querying ClaimYear records and their related invoice,
' benefit and user data. SenderDAOFactory.GetClaimYearsDAO hands it out as
' ClaimYearDAO.GetInstance, typed as this interface. Every insert, update and delete member takes
' an IDbTransaction, so changes run inside a transaction the caller supplies. Every find, check
' and count member takes an IDbConnection instead. All of these parameters are ByRef, so an
' implementation may replace the caller's variable rather than only use it.
Option Explicit On 

Imports Business.Ledger.MCorrespondence.TO
Imports Business.Ledger.MOffice.TO
Imports Business.Ledger.MUser.TO
Imports Business.Master.TO
Imports Business.Sender.TO
Imports System.Data

''' <summary>
'''  It is DAO interface of Business.Sender.
''' </summary>
Public Interface IClaimYearDAO


    '===============================================================================
    Sub InsertClaimYear(ByRef tx As IDbTransaction, ByVal claimYear As ClaimYear)
    Sub UpdateClaimYear(ByRef tx As IDbTransaction, ByVal claimYear As ClaimYear)
    ''' <summary>
    ''' The items are passed as an untyped IList, so the compiler does not check that they are
    ''' ClaimYear objects.
    ''' </summary>
    Sub UpdateClaimYears(ByRef tx As IDbTransaction, ByVal claimYears As IList)
    Sub DeleteClaimYear(ByRef tx As IDbTransaction, ByVal claimYear As ClaimYear)

    ''' <summary>
    ''' Takes the same code, serviceYmm and office key as FindByMaxInvoiceYmmSeqNo, but returns a
    ''' single ClaimYear rather than an Integer.
    ''' </summary>
    Function FindByUntransmissionClaimYear(ByRef con As IDbConnection, ByVal code As String, _
        ByVal serviceYmm As String, ByVal office As Office) As ClaimYear
    Function FindByUntransmissionClaimYears(ByRef con As IDbConnection, ByVal office As Office, ByVal code As String) As IList
    ''' <summary>
    ''' Uses the same infoFlag-then-code order as the Office overload below, but is keyed by an
    ''' OfficeServiceStyle instead of an Office.
    ''' </summary>
    Function FindByUntransmissionClaimYears2(ByRef con As IDbConnection, ByVal officeservicestyle As OfficeServiceStyle, ByVal infoFlag As String, ByVal code As String) As IList
    ''' <summary>
    ''' Both infoFlag and code are String, so swapping them still compiles. Callers must keep this
    ''' order themselves.
    ''' </summary>
    Function FindByUntransmissionClaimYears(ByRef con As IDbConnection, ByVal office As Office, ByVal infoFlag As String, ByVal code As String) As IList
    Function FindByUntransmissionClaimYears(ByRef con As IDbConnection) As IList

    '===============================================================================
    Function FindByTransmissionClaimYears(ByRef con As IDbConnection, ByVal office As Office) As IList
    Function FindByMaxInvoiceYmmSeqNo(ByRef con As IDbConnection, ByVal code As String, _
        ByVal serviceYmm As String, ByVal office As Office) As Integer
    Function FindSevenClaimYearInfo(ByRef con As IDbConnection, ByVal office As Office, _
        ByVal serviceMonth As String, ByVal claimMonth As String, ByVal code As String) As ClaimYear
    Function FindByClaimYearInvoiceBasicInfoList(ByRef con As IDbConnection, ByVal claimYear As ClaimYear) As IList
    Function FindByClaimYearInvoiceBasicInfoList(ByRef con As IDbConnection, ByVal claimYear As ClaimYear, ByVal user As User) As IList
    Function FindByClaimYearInvoiceSevenInfoList2(ByRef con As IDbConnection, ByVal claimYear As ClaimYear) As IList
    Function FindByClaimYearInvoiceSevenInfoList2(ByRef con As IDbConnection, ByVal claimYear As ClaimYear, ByVal serviceKindCode As String) As IList
    Function FindByUntransmissionBenefitBasicInfoList(ByRef con As IDbConnection, ByVal claimYear As ClaimYear) As IList
    Function FindByUntransmissionBenefitBasicInfoList(ByRef con As IDbConnection, ByVal claimYear As ClaimYear, ByVal user As User) As IList
    ''' <summary>
    ''' Unlike the benefit and reexamination checks, the invoice check also takes a styleNo string.
    ''' </summary>
    Function IsUnnecessaryInvoice(ByRef con As IDbConnection, ByVal claim As ClaimYear, ByVal styleNo As String) As Boolean
    Function IsUnnecessaryBenefit(ByRef con As IDbConnection, ByVal claim As ClaimYear) As Boolean
    Function IsUnnecessaryReexamination(ByRef con As IDbConnection, ByVal claim As ClaimYear) As Boolean

    Function FindCreationResult(ByRef con As IDbConnection, ByVal claimYear As ClaimYear) As IList
    Function FindDeletedUser(ByRef con As IDbConnection, ByVal claimYear As ClaimYear) As IList
    ''' <summary>
    ''' The ArrayList this overload returns has the same type as the deleteList that the Sub
    ''' overload takes. Both overloads run under the caller's transaction.
    ''' </summary>
    Function DeleteBusinessDataByUserid(ByRef tx As IDbTransaction, ByVal user As User, ByVal claimYear As ClaimYear) As ArrayList
    Sub DeleteBusinessDataByUserid(ByRef tx As IDbTransaction, ByVal deleteList As ArrayList)

    Function FindSendAfterCount(ByRef con As IDbConnection, ByVal claimYear As ClaimYear) As Integer

    ''' <summary>
    '''  It enables to search the OfficeServiceList with claimYear.
    ''' </summary>
    Function GetOfficeServiceList(ByRef con As IDbConnection, ByVal claimYear As ClaimYear) As IList

    ''' <summary>
    '''  Checks availability of Invoice with serviceKind and claimYear.
    ''' </summary>
    Function CheckOfficeServiceList(ByRef con As IDbConnection, ByVal serviceKind As ServiceKind, ByVal claimYear As ClaimYear) As Integer

    ''' <summary>
    ''' Takes four String keys in place of a ClaimYear, so the compiler cannot catch arguments
    ''' passed in the wrong order.
    ''' </summary>
    Function FindClaimYearInfo(ByRef con As IDbConnection, ByVal officeNo As String, ByVal identificationNo As String, ByVal systemYmm As String, ByVal serviceYmm As String) As Integer

    ''' <summary>
    '''  Returns quantity of n.g records.
    ''' </summary>
    Function FindNgSenderDataCount(ByRef con As IDbConnection, ByVal claimYear As ClaimYear) As Integer

End Interface
