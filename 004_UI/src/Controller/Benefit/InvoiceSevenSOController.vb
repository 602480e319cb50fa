' Drives the invoice Seven SO flow under the identification code "7113". A claim year is resolved
' for the service month before StyleInvoiceSevenSOFactory builds a style from a creation user, and
' stored results are reopened through GetStyle. Creation consults and benefit rates are read, and
' consults updated, through an InvoiceSevenSOCreationInfoList made per call. The login office's
' office service for the code "AF" backs checkOfficeService and supplies the area type that
' checkAreaPriceMaster uses. SetSyukeiToZero resets the totals of a TotalInfo.
Namespace Controller.Benefit
Public Class InvoiceSevenSOController

    ''' <summary>
    ''' パラメータで指定された利用者情報を持つ利用者を取得します。
    ''' </summary>
    ''' <param name="insuredNo">被保険者証番号</param>
    ''' <param name="insuranceNo">保険者番号</param>
    ''' <returns>利用者</returns>
    Public Function GetUser(ByVal insuredNo As String, ByVal insuranceNo As String) As Business.Ledger.MUser.TO.User

        Return Business.Ledger.MUser.UserLedger.GetInstance().GetUser(insuredNo, insuranceNo)

    End Function

#Region "■給付費NO SO"
    Public Function GetCreationUserList(ByVal serviceMonth As String) As IList

        Dim list As New Business.Benefit.InvoiceSevenSOCreationInfoList()
        ' Each creation-info call makes a new InvoiceSevenSOCreationInfoList, so these calls share
        ' no state.
        Return list.GetCreationUserList(serviceMonth)

    End Function

    Public Function GetConditionsList(ByVal serviceMonth As String) As IList

        Dim list As New Business.Benefit.InvoiceSevenSOCreationInfoList()
        Return list.GetConditionSO(serviceMonth)

    End Function
    Public Function CreateStyleInvoiceSevenSO(ByVal serviceMonth As String _
                                       , ByVal styleNo As String _
                                       , ByVal info As Business.Benefit.TO.InvoiceSevenSOCreationUser _
                                       , ByVal user As Business.Ledger.MUser.TO.User) As Business.Benefit.IStyleInvoiceSevenSO

        Dim ledger As Business.Ledger.MOffice.OfficeLedger = Business.Ledger.MOffice.OfficeLedger.GetInstance()

        Dim claimYearInfo As Business.Sender.ClaimYearInfo = Business.Sender.ClaimYearInfo.GetInstance()
        ' The claim year is resolved under "7113". Its invoice year-month sequence number and the
        ' creation user info go to the factory together.
        Dim claimYear As Business.Sender.TO.ClaimYear = claimYearInfo.GetPossibleRegisterClaimNo("7113", serviceMonth, ledger.GetLoginOffice())

        Return Business.Benefit.StyleInvoiceSevenSOFactory.GetBasicInfoInvoiceSevenSO(serviceMonth, claimYear.GetInvoiceYmmSeqNo(), styleNo, info, user)

    End Function

    Public Function GetStyle(ByVal info As Business.Benefit.TO.InvoiceSevenSOResult _
                                       , ByVal user As Business.Ledger.MUser.TO.User) As Business.Benefit.IStyleInvoiceSevenSO

        ' Reopens a style from a stored result without any claim-year lookup.
        Return Business.Benefit.StyleInvoiceSevenSOFactory.GetBasicInfoInvoiceSevenSO(info, user)

    End Function

    ''' <summary>
    ''' Seven作成結果
    ''' </summary>
    Public Function GetInvoiceSevenSOResult(ByVal claimYear As Business.Sender.TO.ClaimYear) As IList
        ' Takes a claim year, so the caller resolves it first, for example through
        ' GetUntransmissionClaimYear.
        Return Business.Sender.ClaimYearInfo.GetInstance().GetCreationResultList(claimYear)
    End Function

    ''' <summary>
    ''' Seven作成依頼
    ''' </summary>
    Public Function GetInvoiceSevenSOConsult(ByVal result As Business.Benefit.TO.InvoiceSevenSOResult) As IList

        Dim list As New Business.Benefit.InvoiceSevenSOCreationInfoList()
        Return list.GetCreationConsultList(result)

    End Function
    Public Function GetBenefitRates(ByVal result As Business.Benefit.TO.InvoiceSevenSOResult) As IList

        Dim list As New Business.Benefit.InvoiceSevenSOCreationInfoList()
        Return list.GetBenefitRates(result)

    End Function
    ''' <summary>
    ''' Seven作成依頼
    ''' </summary>
    Public Sub UpdateInvoiceSevenSOConsult(ByVal info As Business.Benefit.TO.InvoiceSevenSOConsult)

        Dim list As New Business.Benefit.InvoiceSevenSOCreationInfoList()
        ' Writes the consult info through a fresh list object; nothing is returned to confirm the
        ' update.
        list.UpdateCreationConsult(info)

    End Sub
    Public Sub DeleteUnnecessaryClaimYears(ByVal deletedList As IList)

        Dim claimYearInfo As Business.Sender.ClaimYearInfo = Business.Sender.ClaimYearInfo.GetInstance()
        ' deletedList is forwarded as is, whereas InvoiceSevenController passes Nothing for
        ' "7111".
        claimYearInfo.DeleteUnnecessaryClaimYearsInvoice(Business.Ledger.MOffice.OfficeLedger.GetInstance().GetLoginOffice(), "7113", deletedList)

    End Sub

    ''' <summary>
    ''' 未送信年月情報を取得します。
    ''' </summary>
    ''' <param name="serviceMonth">サービス年月</param>
    ''' <returns>未送信年月情報</returns>
    Public Function GetUntransmissionClaimYear(ByVal serviceMonth As String) As Business.Sender.TO.ClaimYear

        Dim claimYearInfo As Business.Sender.ClaimYearInfo = Business.Sender.ClaimYearInfo.GetInstance()

        Dim claimYearList As IList = claimYearInfo.GetUntransmissions(Business.Ledger.MOffice.OfficeLedger.GetInstance().GetLoginOffice(), "7113")

        Dim untransmissionClaimYear As Business.Sender.TO.ClaimYear

        ' The first match wins; if there is no unsent "7113" claim year for the month, Nothing is
        ' returned.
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

        Dim allClaimYearList As IList = claimYearInfo.GetTransmissions(Business.Ledger.MOffice.OfficeLedger.GetInstance().GetLoginOffice())
        Dim claimYearList As IList = New ArrayList

        For Each claimYear As Business.Sender.TO.ClaimYear In allClaimYearList

            ' Unlike InvoiceSevenController, sent claim years are filtered by service month only.
            ' Claim years of every identification code for that month are therefore returned.
            If claimYear.GetServiceMonth().Equals(serviceMonth) Then
                claimYearList.Add(claimYear)
            End If

        Next

        Return claimYearList

    End Function


    Public Function checkOfficeService(ByVal serviceMonth As String) As Business.Ledger.MOffice.TO.OfficeService

        ' Reads the login office's office service for the code "AF" in the given month.
        Return Business.Ledger.MOffice.OfficeLedger.GetInstance().GetLoginOffice().GetOfficeService("AF", serviceMonth)

    End Function
    Public Sub DeleteStyle(ByVal user As Business.Ledger.MUser.TO.User, ByVal info As Business.Benefit.TO.InvoiceSevenSOResult)
        ' Deletion uses a directly constructed StyleInvoiceSevenSO instead of the factory. The
        ' result and user passed in identify what is removed.
        Dim style As Business.Benefit.IStyleInvoiceSevenSO = New Business.Benefit.StyleInvoiceSevenSO()
        style.DeleteStyle(info, user)
    End Sub
    Public Function checkAreaPriceMaster(ByVal insuranceNo As String, ByVal sSHokensyaCD As String, ByVal serviceKindCode As String, ByVal serviceDate As String) As Business.Master.TO.AreaPriceMaster
        ' The office service is looked up under "AF" for serviceDate. Its area type keys both the
        ' area price lookup and any unit price override.
        Dim office As Business.Ledger.MOffice.TO.OfficeService = Business.Ledger.MOffice.OfficeLedger.GetInstance().GetLoginOffice().GetOfficeService("AF", serviceDate)
        Dim areaPrice As Business.Master.TO.AreaPriceMaster = Business.Master.ServiceMaster.GetInstance().GetAFAreaPriceMaster(insuranceNo, sSHokensyaCD, serviceKindCode, serviceDate, office.GetAreaType())
        ' Only when an area price exists and its payroll type code is "70" is its unit price
        ' replaced by the area unit price from ServiceUnitPriceMaster. Otherwise the area price is
        ' returned as found, including Nothing.
        If Not areaPrice Is Nothing AndAlso "70".Equals(areaPrice.GetPayrollTypeCode()) Then
            Dim unitPrice As Int32 = Business.ControlMaster.ServiceUnitPriceMaster.GetInstance().GetAreaUnitPrice(serviceKindCode, office.GetAreaType(), serviceDate)
            areaPrice.SetUnitPrice(unitPrice)
        End If
        Return areaPrice
    End Function

    ''' <summary>
    ''' Shared, so it needs no controller instance. The S and L suffixes match the Short and Long
    ''' setter parameters, and each public-expense setter gets the Short 1 as its second argument.
    ''' </summary>
    Public Shared Sub SetSyukeiToZero(tempTotal As Business.Invoice.TO.TotalInfo)
        tempTotal.SetServiceDays(0S)
        tempTotal.SetInsuranceUserWeightedAmount(0L)
        tempTotal.SetPublicExpenseUserWeightedAmount(0L, 1S)
        tempTotal.SetInsuranceTradingVolumeUnitPrice(0L)
        tempTotal.SetInsuranceTradingVolumeAmountClaimed(0L)
        tempTotal.SetInsuranceTradingVolumeUserWeightedAmount(0L)
        tempTotal.SetPublicExpenseTradingVolumeUnitPrice(0L, 1S)
        tempTotal.SetPublicExpenseTradingVolumeAmountClaimed(0L, 1S)
        tempTotal.SetPublicExpenseTradingVolumeUserWeightedAmount(0L, 1S)
        tempTotal.SetPublicExpenseUnitsLimitAmountManagement(0L, 1S)
        tempTotal.SetPublicExpenseUnitsLimitAmountManagementOff(0L, 1S)
    End Sub

#End Region

End Class
End Namespace
