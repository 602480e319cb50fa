' Carries the invoice Seven version-2 flow under the identification code "7111". A registrable
' claim year is resolved before StyleInvoiceSevenFactory builds a style. Unsent and sent claim
' years can be found for a service month, and the info of a claim year can be listed.
' getPossibleServiceNo and caculateBasicInfo work on a style's InvoiceSevenBasicInfo2 rows: one
' gives the next service number, the other adds a row's units and claimed amount into a summary
' row. The class keeps no fields, and any shared state lives in the singletons it reads.
Namespace Controller.Benefit
Public Class InvoiceSevenController

#Region "■給付費NO SO"
    Public Function GetCreationUserList2(ByVal serviceMonth As String, ByVal code As String, ByVal serviceKindCode As String) As IList

        Dim list As New Business.Benefit.InvoiceSevenCreationInfoList()
        ' code and serviceKindCode are passed through, so unlike the claim-year calls below, this
        ' list is not fixed to "7111".
        Return list.GetCreationUserList2(serviceMonth, code, serviceKindCode)

    End Function

    Public Function CreateStyleInvoiceSeven2(ByVal serviceMonth As String _
                                             , ByVal styleNo As String _
                                             , ByVal user As Business.Ledger.MUser.TO.User) As Business.Benefit.IStyleInvoiceSeven2

        Dim ledger As Business.Ledger.MOffice.OfficeLedger = Business.Ledger.MOffice.OfficeLedger.GetInstance()

        Dim claimYearInfo As Business.Sender.ClaimYearInfo = Business.Sender.ClaimYearInfo.GetInstance()
        ' The claim year is resolved under "7111" first, because the factory needs its invoice
        ' year-month sequence number.
        Dim claimYear As Business.Sender.TO.ClaimYear = claimYearInfo.GetPossibleRegisterClaimNo("7111", serviceMonth, ledger.GetLoginOffice())

        Return Business.Benefit.StyleInvoiceSevenFactory.GetBasicInfoInvoiceSeven2(serviceMonth, claimYear.GetInvoiceYmmSeqNo(), styleNo, user)

    End Function

    Public Function GetStyleInvoiceSeven2(ByVal basic As Business.Benefit.TO.InvoiceSevenBasicInfo2) As Business.Benefit.IStyleInvoiceSeven2
        ' Rebuilds a style from an existing basic info row without any claim-year lookup.
        Return Business.Benefit.StyleInvoiceSevenFactory.GetBasicInfoInvoiceSeven2(basic)
    End Function

    Public Sub DeleteUnnecessaryClaimYears()

        Dim claimYearInfo As Business.Sender.ClaimYearInfo = Business.Sender.ClaimYearInfo.GetInstance()
        ' Passes Nothing in the place where the SO controller passes its list of deleted entries.
        claimYearInfo.DeleteUnnecessaryClaimYearsInvoice(Business.Ledger.MOffice.OfficeLedger.GetInstance().GetLoginOffice(), "7111", Nothing)

    End Sub

    ''' <summary>
    ''' 未送信年月情報を取得します。
    ''' </summary>
    ''' <param name="serviceMonth">サービス年月</param>
    ''' <returns>未送信年月情報</returns>
    Public Function GetUntransmissionClaimYear(ByVal serviceMonth As String) As Business.Sender.TO.ClaimYear

        Dim claimYearInfo As Business.Sender.ClaimYearInfo = Business.Sender.ClaimYearInfo.GetInstance()

        Dim claimYearList As IList = claimYearInfo.GetUntransmissions(Business.Ledger.MOffice.OfficeLedger.GetInstance().GetLoginOffice(), "7111")

        Dim untransmissionClaimYear As Business.Sender.TO.ClaimYear

        ' The first unsent "7111" claim year whose service month equals serviceMonth wins. With no
        ' match, the uninitialised variable is returned, which is Nothing.
        For Each claimYear As Business.Sender.TO.ClaimYear In claimYearList

            If claimYear.GetServiceMonth().Equals(serviceMonth) Then
                untransmissionClaimYear = claimYear
                Exit For
            End If

        Next

        Return untransmissionClaimYear

    End Function

    Public Function GetTransmissionClaimYears(ByVal serviceMonth As String) As IList

        Dim claimYearInfo As Business.Sender.ClaimYearInfo = Business.Sender.ClaimYearInfo.GetInstance()

        ' Sent claim years of every code are fetched; only "7111" ones of the service month are kept.
        Dim allClaimYearList As IList = claimYearInfo.GetTransmissions(Business.Ledger.MOffice.OfficeLedger.GetInstance().GetLoginOffice())
        Dim claimYearList As IList = New ArrayList

        For Each claimYear As Business.Sender.TO.ClaimYear In allClaimYearList

            If claimYear.GetServiceMonth().Equals(serviceMonth) AndAlso claimYear.GetExchangeInfoIdentificationNo().Equals("7111") Then
                claimYearList.Add(claimYear)
            End If

        Next

        Return claimYearList

    End Function

    Public Function GetInvoiceSevenInfoList2(ByVal untransmissionClaimYear As Business.Sender.TO.ClaimYear) As IList
        ' Both overloads call GetClaimYearInvoiceSevenInfoList2104. This one passes no service
        ' kind code, and the next one adds serviceKindCode.
        Return Business.Sender.ClaimYearInfo.GetInstance().GetClaimYearInvoiceSevenInfoList2104(untransmissionClaimYear)
    End Function

    Public Function GetInvoiceSevenInfoList2(ByVal untransmissionClaimYear As Business.Sender.TO.ClaimYear, ByVal serviceKindCode As String) As IList
        Return Business.Sender.ClaimYearInfo.GetInstance().GetClaimYearInvoiceSevenInfoList2104(untransmissionClaimYear, serviceKindCode)
    End Function

    ''' <summary>
    ''' 介護給付費&サ－ビス提供証明書の未作成リストを取得する
    ''' </summary>
    Public Function GetInvoiceSevenUntransmissionStyles(ByVal serviceMonth As String) As IList

        Dim claimYearInfo As Business.Sender.ClaimYearInfo = Business.Sender.ClaimYearInfo.GetInstance()

        Dim claimYearList As IList = claimYearInfo.GetUntransmissions(Business.Ledger.MOffice.OfficeLedger.GetInstance().GetLoginOffice(), "7111")

        Dim styles As IList = Nothing
        Dim claimYear As Business.Sender.TO.ClaimYear

        ' Uses the same first-match search as GetUntransmissionClaimYear. The styles come from the
        ' SenderInfo built for that claim year, and Nothing is returned when no month matches.
        For Each claimYear In claimYearList

            If claimYear.GetServiceMonth().Equals(serviceMonth) Then
                Dim senderInfo As Business.Sender.SenderInfo = Business.Sender.SenderFactory.GetSenderInvoiceInfo(claimYear)
                styles = senderInfo.GetInvoiceSevenStyles()
                Exit For
            End If

        Next

        Return styles

    End Function

    Public Function getPossibleServiceNo(ByVal style As Business.Benefit.IStyleInvoiceSeven2) As String

        Dim infoList As IList = style.GetInvoiceSevenInfoList()

        Dim serviceNo As Integer = 0

        ' Takes the largest service number among the rows, skipping "99", then adds one. For
        ' example, rows "01", "03" and "99" give 3 and return "4", and an empty list returns "1".
        ' The result carries no leading zero.
        For Each info As Business.Benefit.TO.InvoiceSevenBasicInfo2 In infoList

            If serviceNo < CInt(info.GetServiceNo()) And Not info.GetServiceNo().Equals("99") Then
                serviceNo = CInt(info.GetServiceNo())
            End If

        Next

        serviceNo = serviceNo + 1

        Return serviceNo.ToString()

    End Function

    ''' <summary>
    ''' basic is updated in place through its setters, with units summed as Integer and amounts as
    ''' Long. For example, a total of 1200 units and 10000 claimed, plus an item of 300 units and
    ''' 2500 claimed, becomes 1500 and 12500. Calling twice with the same item counts it twice.
    ''' </summary>
    Public Sub caculateBasicInfo(ByRef basic As Business.Benefit.TO.InvoiceSevenBasicInfo2, ByVal addItem As Business.Benefit.TO.InvoiceSevenBasicInfo2)

        Dim serviceUnitageTotal As Integer = basic.GetServiceUnitageTotal()
        Dim amountClaimed As Long = basic.GetAmountClaimed()

        serviceUnitageTotal += addItem.GetServiceUnitage()
        basic.SetServiceUnitageTotal(serviceUnitageTotal)

        amountClaimed += addItem.GetAmountClaimed()
        basic.SetAmountClaimed(amountClaimed)

    End Sub

    Public Function GetCode() As String

        Dim careStates As IList = Nothing
        Dim controlMaster As Business.ControlMaster.CodeNameMaster = Business.ControlMaster.CodeNameMaster.GetInstance()
        careStates = controlMaster.GetFrom2104CareStates()
        ' Returns the code of the first care state named 事業対象者 in the GetFrom2104CareStates list.
        ' If no such name is present, String.Empty is returned.
        For Each state As Business.ControlMaster.TO.CodeName In careStates

            If "事業対象者".Equals(state.GetName()) Then
                Return state.GetCode()
            End If

        Next

        Return String.Empty

    End Function
#End Region
End Class
End Namespace
