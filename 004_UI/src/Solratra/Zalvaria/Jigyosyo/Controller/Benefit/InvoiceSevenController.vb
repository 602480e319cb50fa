' Drives the screens for InvoiceSeven documents by passing UI requests to the business layer. The
' older form goes through IStyleInvoiceSeven and the newer form through IStyleInvoiceSeven2.
' Claim-year lookups take the login office from OfficeLedger and ask the ClaimYearInfo singleton,
' using the literal "7111". When a document is created, the resulting sequence number goes to
' StyleInvoiceSevenFactory. For the newer form the class also does two small calculations: it
' picks the next detail service number and adds a detail's units and claimed amount into a header.
' No state is kept between calls.
Imports Solratra.Zalvaria.Jigyosyo.Business.Sender.TO.ClaimYear
Imports Solratra.Zalvaria.Jigyosyo.Business.ControlMaster.TO.CodeName

Namespace Solratra.Zalvaria.Jigyosyo.Controller.Benefit
Public Class InvoiceSevenController

    '   作成者一覧
    Public Function GetCreationUserList(ByVal serviceMonth As String, ByVal code As String) As IList
        ' GetCreationUserList and GetCreationUserList2 each build a new
        ' InvoiceSevenCreationInfoList and differ only in the list method they call.
        Dim creationInfoList As New Business.Benefit.InvoiceSevenCreationInfoList
        Return creationInfoList.GetCreationUserList(serviceMonth, code)
    End Function

    '   作成者一覧
    Public Function GetCreationUserList2(ByVal serviceMonth As String, ByVal code As String) As IList
        Dim creationInfoList As New Business.Benefit.InvoiceSevenCreationInfoList
        Return creationInfoList.GetCreationUserList2(serviceMonth, code)
    End Function

    '   サービス年月と種類を元に
    Public Function CreateStyleInvoiceSeven(ByVal serviceMonth As String, ByVal styleNo As String, ByVal user As Business.Ledger.MUser.TO.User) As Business.Benefit.IStyleInvoiceSeven
        Dim office As Business.Ledger.MOffice.OfficeLedger = Business.Ledger.MOffice.OfficeLedger.GetInstance
        Dim claimYearInfo As Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo = Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo.GetInstance()
        ' Every claim-year lookup in this class uses "7111", so creation, cleanup and listing all
        ' work on the same kind of claim year.
        Dim claimYear As Business.Sender.TO.ClaimYear = claimYearInfo.GetPossibleRegisterClaimNo("7111", serviceMonth, office.GetLoginOffice)
        Return Business.Benefit.StyleInvoiceSevenFactory.GetBasicInfoInvoiceSeven(serviceMonth, claimYear.GetInvoiceYmmSeqNo, styleNo, user)
    End Function

    '   サービス年月と種類を元に
    Public Function CreateStyleInvoiceSeven2(ByVal serviceMonth As String, ByVal styleNo As String, ByVal user As Business.Ledger.MUser.TO.User) As Business.Benefit.IStyleInvoiceSeven2
        Dim office As Business.Ledger.MOffice.OfficeLedger = Business.Ledger.MOffice.OfficeLedger.GetInstance
        Dim claimYearInfo As Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo = Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo.GetInstance()
        Dim claimYear As Business.Sender.TO.ClaimYear = claimYearInfo.GetPossibleRegisterClaimNo("7111", serviceMonth, office.GetLoginOffice)
        ' Same lookup as CreateStyleInvoiceSeven, but the factory builds the newer
        ' IStyleInvoiceSeven2 form.
        Return Business.Benefit.StyleInvoiceSevenFactory.GetBasicInfoInvoiceSeven2(serviceMonth, claimYear.GetInvoiceYmmSeqNo, styleNo, user)
    End Function


    '   保存
    Public Sub SaveStyleInvoiceSeven(ByVal style As Business.Benefit.IStyleInvoiceSeven)
        ' Saving is left to the document object, and only the older interface is accepted here.
        style.SaveStyle()
    End Sub

    '   開く
    Public Function GetStyleInvoiceSeven(ByVal basic As Business.Benefit.TO.InvoiceSevenBasicInfo) As Business.Benefit.IStyleInvoiceSeven
        ' Opens an existing document from its basic info, with no claim-year lookup.
        Return Business.Benefit.StyleInvoiceSevenFactory.GetBasicInfoInvoiceSeven(basic)
    End Function

    '   開く
    Public Function GetStyleInvoiceSeven2(ByVal basic As Business.Benefit.TO.InvoiceSevenBasicInfo2) As Business.Benefit.IStyleInvoiceSeven2
        Return Business.Benefit.StyleInvoiceSevenFactory.GetBasicInfoInvoiceSeven2(basic)
    End Function

    Public Sub DeleteUnnecessaryClaimYears()
        Dim office As Business.Ledger.MOffice.OfficeLedger = Business.Ledger.MOffice.OfficeLedger.GetInstance
        Dim claimYearInfo As Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo = Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo.GetInstance()
        ' Passes the login office, the "7111" key and Nothing as the third argument, and
        ' ClaimYearInfo chooses what to delete.
        claimYearInfo.DeleteUnnecessaryClaimYearsInvoice(office.GetLoginOffice, "7111", Nothing)
    End Sub

    '   サービス年月の未編集請求年月のうち給付種類：請求（７－１表）を持つものの返却
    Public Function GetUntransmissionClaimYear(ByVal serviceMonth As String) As Business.Sender.TO.ClaimYear
        Dim office As Business.Ledger.MOffice.OfficeLedger = Business.Ledger.MOffice.OfficeLedger.GetInstance
        Dim claimYearInfo As Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo = Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo.GetInstance()
        Dim claimYears As IList = claimYearInfo.GetUntransmissions(office.GetLoginOffice, "7111")
        ' Returns the first unsent claim year whose service month matches, or Nothing once the
        ' list is exhausted.
        For Each claimYear As Business.Sender.TO.ClaimYear In claimYears
            If claimYear.GetServiceMonth.Equals(serviceMonth) Then
                Return claimYear
            End If
        Next
        Return Nothing
    End Function

    '   サービス年月に作成された作成済請求年月一覧の取得
    Public Function GetTransmissionClaimYears(ByVal serviceMonth As String) As IList
        Dim office As Business.Ledger.MOffice.OfficeLedger = Business.Ledger.MOffice.OfficeLedger.GetInstance
        Dim claimYearInfo As Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo = Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo.GetInstance()
        ' Unlike the unsent lookups, sent claim years are fetched without a kind filter, so "7111" is checked below.
        Dim claimYears As IList = claimYearInfo.GetTransmissions(office.GetLoginOffice)
        Dim retClaimYears As IList = New ArrayList
        For Each claimYear As Business.Sender.TO.ClaimYear In claimYears
            ' Both conditions must hold. A sent claim year for "202104" with identification number
            ' "7111" is kept, while one for the same month with any other number is skipped.
            If claimYear.GetServiceMonth.Equals(serviceMonth) AndAlso claimYear.GetExchangeInfoIdentificationNo().Equals("7111") Then
                retClaimYears.Add(claimYear)
            End If
        Next
        Return retClaimYears
    End Function

    '   請求情報一覧を取得
    Public Function GetInvoiceSevenInfoList(ByVal untransmissionClaimYear As Business.Sender.TO.ClaimYear) As IList
        Return Business.Sender.ClaimYearInfo.GetInstance.GetClaimYearInvoiceSevenInfoList(untransmissionClaimYear)
    End Function

    '   請求情報一覧を取得
    Public Function GetInvoiceSevenInfoList2(ByVal untransmissionClaimYear As Business.Sender.TO.ClaimYear) As IList
        ' Uses GetClaimYearInvoiceSevenInfoList2104 for the newer form's details, while
        ' GetInvoiceSevenInfoList uses the older list call.
        Return Business.Sender.ClaimYearInfo.GetInstance.GetClaimYearInvoiceSevenInfoList2104(untransmissionClaimYear)
    End Function

    '-----------------------------------
    '   作成済サービス年月の未送信給付種類一覧（７－１表）の取得
    Public Function GetInvoiceSevenUntransmissionStyles(ByVal serviceMonth As String) As IList
        Dim office As Business.Ledger.MOffice.OfficeLedger = Business.Ledger.MOffice.OfficeLedger.GetInstance
        Dim claimYearInfo As Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo = Solratra.Zalvaria.Jigyosyo.Business.Sender.ClaimYearInfo.GetInstance()
        Dim claimYears As IList = claimYearInfo.GetUntransmissions(office.GetLoginOffice, "7111")
        '  サービス年月と一致する請求年月一覧を取得
        Dim untransmissionBenefitStyles As IList = Nothing
        ' As in the benefit controller, only the first matching month counts, and Nothing is
        ' returned if none matches.
        For Each claimYear As Business.Sender.TO.ClaimYear In claimYears
            If claimYear.GetServiceMonth.Equals(serviceMonth) Then
                Dim info As Business.Sender.ISenderInvoiceInfo = Business.Sender.SenderFactory.GetSenderInvoiceInfo(claimYear)
                untransmissionBenefitStyles = info.GetInvoiceSevenStyles
                Exit For
            End If
        Next
        Return untransmissionBenefitStyles
    End Function

    '　　新８表 サービス項目番号の算出
    Public Function getPossibleServiceNo(ByVal style As Business.Benefit.IStyleInvoiceSeven2) As String
        ' Finds the largest numeric service number among existing details, leaving out any equal
        ' to "99", and returns one more as a plain string.
        Dim list As IList = style.GetInvoiceSevenInfoList()
        Dim no As Integer = 0
        For Each item As Business.Benefit.TO.InvoiceSevenBasicInfo2 In list
            ' Each service number must be numeric for CInt. Given "01", "03" and "99", no ends at
            ' 3, so "4" is returned without zero padding.
            If no < CInt(item.GetServiceNo()) And Not item.GetServiceNo().Equals("99") Then
                no = CInt(item.GetServiceNo())
            End If
        Next
        ' An empty detail list leaves no at 0, so the first detail gets "1".
        no = no + 1
        Return no.ToString()
    End Function

    '　新８表　新しい明細を追加する
    Public Sub caculateBasicInfo(ByRef basic As Business.Benefit.TO.InvoiceSevenBasicInfo2, ByVal addItem As Business.Benefit.TO.InvoiceSevenBasicInfo2)
        ' Adds the new detail's service units and claimed amount into the header's running totals.
        ' A total of 500 units plus a detail of 120 becomes 620.
        Dim serviceTotal As Integer = basic.GetServiceUnitageTotal()
        Dim amountClaimed As Long = basic.GetAmountClaimed()

        serviceTotal = serviceTotal + addItem.GetServiceUnitage()
        ' The total is written back through the setter because serviceTotal is a local copy of the
        ' value.
        basic.SetServiceUnitageTotal(serviceTotal)

        ' The claimed amount is accumulated as a Long, while the unit total is kept as an Integer.
        amountClaimed = amountClaimed + addItem.GetAmountClaimed()
        basic.SetAmountClaimed(amountClaimed)
    End Sub

    ''' <summary>
    ''' Only mode 1 loads a list, and for any other mode the list stays empty and String.Empty is
    ''' returned.
    ''' </summary>
    Public Function GetCode(ByVal mode As Integer) As String
        Dim list As IList = New ArrayList
        If mode = 1 Then
            list = Business.ControlMaster.CodeNameMaster.GetInstance().GetFrom2104CareStates
        End If
        For Each cn As Business.ControlMaster.TO.CodeName In list
            ' Matches the name exactly against "事業対象者" and returns the code of the first entry
            ' that matches, or String.Empty if none does.
            If "事業対象者".Equals(cn.GetName) Then
                Return cn.GetCode
            End If
        Next
        Return String.Empty
    End Function
End Class
End Namespace
