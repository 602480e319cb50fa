' Serves the benefit screens by passing UI requests to the business layer: creating, opening,
' viewing, saving and deleting benefit documents, and listing their creators and unsent kinds.
' Methods that need a claim number follow one path. They take the login office from the
' OfficeLedger singleton and ask the ClaimYearInfo singleton for a registrable claim year, using
' the literal "8121" and the service month. The claim year's sequence number then goes to
' StyleBenefitFactory. Saving is done by the document object the factory returns, so a document
' must be created or opened through this class before SaveStyleBenefit can be used. The class
' keeps no state of its own, and each lookup reads the singletons afresh.
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MOffice
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MUser
Imports Solratra.Zalvaria.Jigyosyo.Business.Master.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.ControlMaster.TO

Namespace Solratra.Zalvaria.Jigyosyo.Controller.Benefit
Public Class BenefitController

    ''' <summary>
    ''' Returns the claim year under which a new benefit document for serviceMonth could be
    ''' registered at the current login office.
    ''' </summary>
    Public Function GetPossibleRegisterClaimNo(ByVal serviceMonth As String, ByVal styleNo As String) As Solratra.Zalvaria.Jigyosyo.Business.Sender.TO.ClaimYear
        Dim office As OfficeLedger = OfficeLedger.GetInstance
        Dim claimYearInfo As Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo = Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo.GetInstance()
        ' Every claim-year lookup in this class passes the same "8121" literal, so the get,
        ' create, delete and list paths all resolve to the same kind of claim year.
        Dim claimYear As Solratra.Zalvaria.Jigyosyo.Business.Sender.TO.ClaimYear = claimYearInfo.GetPossibleRegisterClaimNo("8121", serviceMonth, office.GetLoginOffice)
        Return claimYear
    End Function

    '   サービス年月と種類を元に
    Public Function CreateStyleBenefit(ByVal serviceMonth As String, ByVal styleNo As String, ByVal user As Business.Ledger.MUser.TO.User) As Business.Benefit.IStyleBenefit
        Dim office As OfficeLedger = OfficeLedger.GetInstance
        Dim claimYearInfo As Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo = Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo.GetInstance()
        Dim claimYear As Solratra.Zalvaria.Jigyosyo.Business.Sender.TO.ClaimYear = claimYearInfo.GetPossibleRegisterClaimNo("8121", serviceMonth, office.GetLoginOffice)
        ' Only the value from GetInvoiceYmmSeqNo reaches the factory, together with the service
        ' month, kind number and user, and the new document is built against that sequence.
        Return Business.Benefit.StyleBenefitFactory.GetBasicInfoBenefit(serviceMonth, claimYear.GetInvoiceYmmSeqNo, styleNo, user)
    End Function

    '   サービス年月と種類を元に コピー
    Public Function CreateStyleBenefit(ByVal serviceMonth As String, ByVal styleNo As String, ByVal user As Business.Ledger.MUser.TO.User, ByVal copySource As Business.Benefit.TO.BenefitCreationInfo) As Business.Benefit.IStyleBenefit
        Dim office As OfficeLedger = OfficeLedger.GetInstance
        Dim claimYearInfo As Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo = Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo.GetInstance()
        Dim claimYear As Solratra.Zalvaria.Jigyosyo.Business.Sender.TO.ClaimYear = claimYearInfo.GetPossibleRegisterClaimNo("8121", serviceMonth, office.GetLoginOffice)
        ' Does the same lookup as the plain overload, then also hands copySource to the factory as
        ' the document to copy from.
        Return Business.Benefit.StyleBenefitFactory.GetBasicInfoBenefit(serviceMonth, claimYear.GetInvoiceYmmSeqNo, styleNo, user, copySource)
    End Function

    '   保存
    Public Sub SaveStyleBenefit(ByVal style As Business.Benefit.IStyleBenefit)
        ' The document saves itself, and the controller adds no checks or transaction around the
        ' call.
        style.SaveStyle()
    End Sub

    '   開く
    Public Function OpenStyleBenefit(ByVal info As Business.Benefit.TO.BenefitCreationInfo, ByVal user As Business.Ledger.MUser.TO.User) As Business.Benefit.IStyleBenefit
        ' Opening and referencing both take the creation info of an existing document, and only
        ' the factory method called differs.
        Return Business.Benefit.StyleBenefitFactory.OpenBasicInfoBenefit(info, user)
    End Function

    '   参照
    Public Function ReferenceStyleBenefit(ByVal info As Business.Benefit.TO.BenefitCreationInfo, ByVal user As Business.Ledger.MUser.TO.User) As Business.Benefit.IStyleBenefit
        Return Business.Benefit.StyleBenefitFactory.ReferenceBasicInfoBenefit(info, user)
    End Function

    '   削除
    Public Sub DeleteStyleBenefit(ByVal serviceMonth As String, ByVal styleNo As String, ByVal user As Business.Ledger.MUser.TO.User)
        Dim office As OfficeLedger = OfficeLedger.GetInstance
        Dim claimYearInfo As Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo = Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo.GetInstance()
        Dim claimYear As Solratra.Zalvaria.Jigyosyo.Business.Sender.TO.ClaimYear = claimYearInfo.GetPossibleRegisterClaimNo("8121", serviceMonth, office.GetLoginOffice)
        ' DeleteStyle needs a BenefitCreationInfo, so one is built from the service month, the
        ' current registrable claim year's sequence number and the kind number, with fixed
        ' literals in the other two positions.
        Dim info As New Business.Benefit.TO.BenefitCreationInfo(serviceMonth, "999999", claimYear.GetInvoiceYmmSeqNo, styleNo, "0")
        ' The one-argument factory overload supplies an object only to run DeleteStyle on, and
        ' nothing else is read from it here.
        Dim benefit As Business.Benefit.IStyleBenefit = Business.Benefit.StyleBenefitFactory.GetBasicInfoBenefit(styleNo)
        benefit.DeleteStyle(info, user)
    End Sub

    '   作成者一覧
    Public Function GetCreationUserList(ByVal serviceMonth As String, ByVal sortType As Integer) As IList
        ' A new BenefitCreationInfoList is built on each call, so no list is kept between calls.
        Dim creationInfoList As New Business.Benefit.BenefitCreationInfoList
        Return creationInfoList.GetCreationUserList(serviceMonth, sortType)
    End Function

    '   一覧作成
    Public Function GetCreationInfoListBenefit(ByVal user As Business.Ledger.MUser.TO.User, ByVal styleNo As String, ByVal serviceMonth As String) As IList
        Dim creationInfoList As New Business.Benefit.BenefitCreationInfoList
        Return creationInfoList.GetCreationInfoList(user, styleNo, serviceMonth)
    End Function

    '   未編集請求情報の取得
    Public Function GetUntransmissionCreationInfoBenefit(ByVal user As Business.Ledger.MUser.TO.User, ByVal styleNo As String, ByVal serviceMonth As String) As Business.Benefit.TO.BenefitCreationInfo
        Dim creationInfoList As New Business.Benefit.BenefitCreationInfoList
        Return creationInfoList.GetUntransmissionCreationInfo(user, styleNo, serviceMonth)
    End Function

    Public Sub DeleteUnnecessaryClaimYears()
        Dim office As OfficeLedger = OfficeLedger.GetInstance
        Dim claimYearInfo As Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo = Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo.GetInstance()
        ' ClaimYearInfo decides which claim years of the login office are removed, and this method
        ' only supplies the office.
        claimYearInfo.DeleteUnnecessaryClaimYearsBenefit(office.GetLoginOffice)
    End Sub

    '-----------------------------------
    '   作成済サービス年月の未送信給付種類一覧の取得
    Public Function GetBenefitUntransmissionStyles(ByVal serviceMonth As String) As IList
        Dim office As OfficeLedger = OfficeLedger.GetInstance
        Dim claimYearInfo As Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo = Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo.GetInstance()
        Dim claimYears As IList = claimYearInfo.GetUntransmissions(office.GetLoginOffice, "8121")
        '  サービス年月と一致する請求年月一覧を取得
        Dim untransmissionBenefitStyles As IList = Nothing
        ' Only the first unsent claim year whose service month matches is used. With unsent months
        ' "202103" and "202104" and a request for "202104", the styles of the second are taken and
        ' the loop stops.
        For Each claimYear As Business.Sender.TO.ClaimYear In claimYears
            If claimYear.GetServiceMonth.Equals(serviceMonth) Then
                Dim benefitInfo As Business.Sender.SenderBenefitInfo = Business.Sender.SenderFactory.GetSenderBenefitInfo(claimYear)
                untransmissionBenefitStyles = benefitInfo.GetBenefitStyles
                Exit For
            End If
        Next
        ' Returns Nothing, not an empty list, when no unsent claim year matches the month, so
        ' callers must check for it.
        Return untransmissionBenefitStyles
    End Function
End Class
End Namespace
