' Saves the checked users in the before-invoice grid as invoice-seven style records, then rebuilds
' both grids and the button state. DoPreservation2 handles each checked row in turn. It loads that
' user's care services through DataController, based on the offer service and the add-on combos.
' CheckForAddServicesH2404 checks their count. CalculationInvoiceSeven2 works out units and unit
' prices, and the style object saves one record per service plus a closing record that carries the
' running total. Rows that fail with a BusinessException are collected and reported after the
' refresh as one InvalidDataException. The other members keep combo boxes, tabs and the
' display-order combo in step, and clear claim years through InvoiceSevenController when the form
' closes.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports Business.Benefit
Imports Business.Benefit.TO
Imports Business.Ledger.MUser.TO
Namespace UI.Benefit
Partial Public Class InvoiceSevenUserListControl
    Inherits Form
    Implements IMenuClosingHandler

    ''' <summary>
    ''' The header record ivsBasicInfoMain is shared by all records of one user. Each earlier
    ''' service gets a fresh InvoiceSevenBasicInfo2 that copies the header's sequence, style and
    ''' payer fields and adds its units to the header's running total. The last service, or the
    ''' 99th, decides how the header itself is finally filled and saved.
    ''' </summary>
    Private Sub DoPreservation2()
        Dim dataCon As Controller.Benefit.DataController = New Controller.Benefit.DataController()
        Dim seventyCon As Controller.Benefit.InvoiceSevenController = New Controller.Benefit.InvoiceSevenController()
        '入力
        Dim errorExceptions As IList = New ArrayList()
        ' Numbers the detail records 1, 2, 3 and so on within one user, and is reset for every
        ' row. Reaching the service count or 99 takes the closing branch, which ends the loop.
        Dim serviceNo As Integer = 0
        For j As Integer = 0 To spr_BeforeInvoiceSeven.RowCount - 1
            ' Column 0 is the check box. A cell with no value converts to False, so unticked or
            ' empty rows are skipped.
            Dim check As Boolean = CType(spr_BeforeInvoiceSeven.Rows(j).Cells(0).Value, Boolean)
            serviceNo = 0
            If check Then
                ' Column 7 holds the creation-user object that supplies the insured and insurance
                ' numbers, the care-state code, the care manager number and the recapitulation.
                Dim basic As Business.Benefit.TO.InvoiceSevenCreationUser = CType(spr_BeforeInvoiceSeven.Rows(j).Cells(7).Value, Business.Benefit.TO.InvoiceSevenCreationUser)
                Try
                    Dim careServices As IList = Nothing
                    Dim user As Business.Ledger.MUser.TO.User
                    Dim styleInvoiceSeven As Business.Benefit.IStyleInvoiceSeven2 = Nothing
                    Dim invoiceSevenBasicInfo As Business.Benefit.TO.InvoiceSevenBasicInfo2 = Nothing
                    Dim ivsBasicInfoMain As Business.Benefit.TO.InvoiceSevenBasicInfo2 = Nothing
                    ' careServices is filled only for these two offer kinds. Each one reads a
                    ' different set of combos, so a new combo must be added to the matching call.
                    Select Case offerService.GetOffer()
                        Case Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.SevenService '訪問介護ACS，以下処理実行
                            careServices = dataCon.GetSevenInfoCareServiceNursing2(offerService.GetServiceKindCode(), offerService.GetServiceMonth(),
                                                                                  GetSelectedValue(Me.icmb_HomeNursingSupportExpense),
                                                                                  SpecialRegionInfo.GetSpecialRegionCode(Me),
                                                                                  GetSelectedValue(Me.icmb_ManagementStandard), GetSelectedValue(Me.icmb_Concentration),
                                                                                  GetSelectedValue(Me.icmb_FirstTime), LittleOfficeInfo.GetLittleOfficeCode(Me),
                                                                                  GetTaiinKasanSelectedValue(), GetServiceOfferContent(),
                                                                                  GetSelectedValue(Me.icmb_ILyouKasan),
                                                                                  GetSelectedValue(Me.icmb_Nakayama), GetSelectedValue(Me.icmb_Zaitaku), GetSelectedValue(Me.icmb_Fukugo),
                                                                                  basic.GetCareStateKaindCode(), GetSelectedValue(Me.icmb_TtjgskytType),
                                                                                  GetSelectedValue(Me.icmb_Tercare), GetSelectedValue(Me.icmb_TtjgskytType123),
                                                                                  GetSelectedValue(Me.icmb_TuuinRen),
                                                                                  GetSelectedValue(Me.icmb_EldabuNotadmini), GetSelectedValue(Me.icmb_Smbuild), GetSelectedValue(Me.icmb_WorkNotPlan))

                        Case Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.NursingPrevention '介護予防訪問介護ACS，以下処理実行
                            careServices = dataCon.GetSevenInfoCareServicePrevention2(offerService.GetServiceKindCode(), offerService.GetServiceMonth(),
                                                                                    GetSelectedValue(Me.icmb_NursingPreventionSupportExpense),
                                                                                    SpecialRegionInfo.GetSpecialRegionCode(Me), LittleOfficeInfo.GetLittleOfficeCode(Me), GetSelectedValue(Me.icmb_Nakayama),
                                                                                    GetSelectedValue(Me.icmb_FirstTime), GetSelectedValue(Me.icmb_Shyokibo), GetSelectedValue(Me.icmb_ItakuRen), GetSelectedValue(Me.icmb_EldabuNotadmini), GetSelectedValue(Me.icmb_WorkNotPlan))
                    End Select
                    Select Case offerService.GetOffer()
                        Case Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.SevenService, Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.NursingPrevention
                            ' Throws a BusinessException when the service count does not match the
                            ' selected add-ons. This happens before any SaveStyle call, so the row
                            ' only ends up in errorExceptions.
                            CheckForAddServicesH2404(careServices)
                    End Select

                    user = dataCon.GetUser(basic.GetInsuredNo, basic.GetInsuranceNo)
                    ' The style object is built for the service month and style number. Its basic
                    ' info becomes the header, which every later record copies or updates.
                    styleInvoiceSeven = seventyCon.CreateStyleInvoiceSeven2(offerService.GetServiceMonth, offerService.GetInvoiceSevenStyleNo, user)
                    invoiceSevenBasicInfo = Nothing
                    ivsBasicInfoMain = Nothing
                    ivsBasicInfoMain = styleInvoiceSeven.GetInvoiceSevenBasicInfo()

                    ' A life-insurance user takes payer and beneficiary numbers from the first
                    ' public expense whose law number is "12", and the creation date is blanked.
                    ' If no expense matches, those fields keep the values the style object
                    ' returned.
                    If ivsBasicInfoMain.IsLifeInsurance() Then '生保の情報取得
                        For Each PublicExpense As UserPublicExpense In ivsBasicInfoMain.GetUser.GetUserPublicExpenses(ivsBasicInfoMain.GetServiceMonth())
                            If PublicExpense.GetPublicExpense.GetLawNo.Equals("12") Then
                                ivsBasicInfoMain.SetDefrayerNo(PublicExpense.GetDefrayerNo)
                                ivsBasicInfoMain.SetBeneficiaryNo(PublicExpense.GetBeneficiaryNo)
                                ivsBasicInfoMain.SetCreationDate("") '生保は設定不要
                                Exit For
                            End If
                        Next
                    Else
                        ' A user without life insurance gets empty payer and beneficiary numbers
                        ' and takes the creation date from the user's service record.
                        Dim service As UserService = ivsBasicInfoMain.GetUser.GetUserService()
                        ivsBasicInfoMain.SetDefrayerNo("")
                        ivsBasicInfoMain.SetBeneficiaryNo("")
                        ivsBasicInfoMain.SetCreationDate(service.GetCreationDate()) 'インターフェース未定の為XMLタグ名があやふや
                    End If

                    ' Sets the header unit price from the offer's service kind before any detail
                    ' is written. The final record later overwrites it with the last service's
                    ' price.
                    ivsBasicInfoMain.SetUnitPrice(CalculationInvoiceSeven2.GetUnitPrice(offerService.GetServiceKindCode(), ivsBasicInfoMain))
                    ivsBasicInfoMain.SetChargeCareManagerNumber(basic.GetChargeCareManagerNumber())

                    '総単位数（介護職員処遇改善加算）H27.9月分～
                    Dim mss As Business.Master.ServiceMaster = Business.Master.ServiceMaster.GetInstance()
                    ' In service months 202104 to 202109 this sums the base units of the services
                    ' for which GetKaigoKansenTokureiService returns 0. It feeds the unit count of
                    ' item code "8300".
                    Dim totalServiceKyugu As Integer = 0

                    ' Sorts by service item code so that detail numbering, and the choice of which
                    ' service is last, follow that order. ToList keeps an IList, so Count can be
                    ' used in the loop.
                    careServices = careServices.Cast(Of Object)().OrderBy(Function(obj) CType(obj, Business.Master.TO.CareService).GetServiceItemCode()).ToList()

                    'データ作成
                    Dim offi As Business.Ledger.MOffice.TO.Office = dataCon.GetLoginOffice
                    ' Converts the Japanese-era service month to a Western year-month string. It
                    ' is the key for both the office service lookup and the add-on master list.
                    Dim mode As String = Util.DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.JapaneseDate)

                    Dim OfficeOffer As Business.Ledger.MOffice.TO.OfficeService = offi.GetOfficeService(serviceKindCode, mode)

                    For Each careService As Business.Master.TO.CareService In careServices
                        serviceNo += 1
                        ' Example with three services: items 1 and 2 skip this block and are saved
                        ' as ordinary details further down, and item 3 enters it. With more than
                        ' 99 services the loop ends at the 99th, so later services are not
                        ' written.
                        If serviceNo = careServices.Count Or serviceNo = 99 Then
                            ' If the office does not take the add-on, the last service is written
                            ' onto the header record itself. No ServiceNo is set, and it carries
                            ' the grand total and the claimed amount.
                            If Not OfficeOffer.IsSyogukaizen Then
                                invoiceSevenBasicInfo = ivsBasicInfoMain
                                invoiceSevenBasicInfo.SetServiceCode(careService.GetServiceKindCode() & careService.GetServiceItemCode())
                                ' Year-month strings have a fixed width, so string comparison
                                ' orders them by date. Months outside 202104 to 202109 use the
                                ' plain base-unit calculation.
                                If offerService.GetServiceMonth() < "202104" OrElse offerService.GetServiceMonth() > "202109" Then
                                    invoiceSevenBasicInfo.SetUnitage(CalculationInvoiceSeven2.GetBaseServiceExpenseRateUnit(careService, invoiceSevenBasicInfo))
                                ElseIf careService.GetServiceItemCode().Equals("8300") = False Then
                                    ' Example: earlier services of 200 and 300 units, both
                                    ' returning 0 here, give totalServiceKyugu = 500. If the last
                                    ' service is item "8300", its unitage comes from
                                    ' GetBaseServiceExpenseRateUnit2(500).
                                    If mss.GetKaigoKansenTokureiService(careService.GetServiceKindCode(), careService.GetServiceItemCode()) = 0 Then
                                        totalServiceKyugu += CalculationInvoiceSeven2.GetBaseServiceExpenseRateUnit(careService, invoiceSevenBasicInfo)
                                    End If
                                    invoiceSevenBasicInfo.SetUnitage(CalculationInvoiceSeven2.GetBaseServiceExpenseRateUnit(careService, invoiceSevenBasicInfo))
                                Else
                                    invoiceSevenBasicInfo.SetUnitage(CalculationInvoiceSeven2.GetBaseServiceExpenseRateUnit2(totalServiceKyugu))
                                End If
                                invoiceSevenBasicInfo.SetUnitPrice(CalculationInvoiceSeven2.GetUnitPrice(careService.GetServiceKindCode(), invoiceSevenBasicInfo))
                                invoiceSevenBasicInfo.SetRecapitulation(basic.GetRecapitulation())
                                invoiceSevenBasicInfo.SetTimes(1)
                                invoiceSevenBasicInfo.SetServiceUnitage(invoiceSevenBasicInfo.GetTimes() * invoiceSevenBasicInfo.GetUnitage())
                                ' Example: earlier details added 200 + 300 = 500 to the header
                                ' total, and this service adds 100. The total becomes 600, and the
                                ' claimed amount comes from 600 and the unit price.
                                invoiceSevenBasicInfo.SetServiceUnitageTotal(ivsBasicInfoMain.GetServiceUnitageTotal() + invoiceSevenBasicInfo.GetServiceUnitage())
                                invoiceSevenBasicInfo.SetAmountClaimed(CalculationInvoiceSeven2.GetSyntheticUnit(invoiceSevenBasicInfo.GetServiceUnitageTotal(), invoiceSevenBasicInfo.GetUnitPrice()))
                                styleInvoiceSeven.SaveStyle(invoiceSevenBasicInfo)
                                Exit For
                            Else
                                ' If the office takes the add-on, the last service is saved as an
                                ' ordinary numbered detail first. The header is then reused to
                                ' hold the add-on service and the totals.
                                invoiceSevenBasicInfo = New Business.Benefit.TO.InvoiceSevenBasicInfo2(user, offerService.GetServiceMonth)

                                invoiceSevenBasicInfo.SetInvoiceYmmSeqNo(ivsBasicInfoMain.GetInvoiceYmmSeqNo())
                                invoiceSevenBasicInfo.SetStyleNo(ivsBasicInfoMain.GetStyleNo())

                                invoiceSevenBasicInfo.SetDefrayerNo(ivsBasicInfoMain.GetDefrayerNo())
                                invoiceSevenBasicInfo.SetBeneficiaryNo(ivsBasicInfoMain.GetBeneficiaryNo())
                                invoiceSevenBasicInfo.SetCreationDate(ivsBasicInfoMain.GetCreationDate()) 'インターフェース未定の為XMLタグ名があやふや

                                invoiceSevenBasicInfo.SetServiceCode(careService.GetServiceKindCode() & careService.GetServiceItemCode())

                                ' This window has no "8300" special case. Every service here gets
                                ' its own base units and may add to totalServiceKyugu.
                                If offerService.GetServiceMonth() < "202104" OrElse offerService.GetServiceMonth() > "202109" Then
                                    invoiceSevenBasicInfo.SetUnitage(CalculationInvoiceSeven2.GetBaseServiceExpenseRateUnit(careService, invoiceSevenBasicInfo))
                                Else
                                    If mss.GetKaigoKansenTokureiService(careService.GetServiceKindCode(), careService.GetServiceItemCode()) = 0 Then
                                        totalServiceKyugu += CalculationInvoiceSeven2.GetBaseServiceExpenseRateUnit(careService, invoiceSevenBasicInfo)
                                    End If
                                    invoiceSevenBasicInfo.SetUnitage(CalculationInvoiceSeven2.GetBaseServiceExpenseRateUnit(careService, invoiceSevenBasicInfo))
                                End If

                                invoiceSevenBasicInfo.SetUnitPrice(CalculationInvoiceSeven2.GetUnitPrice(careService.GetServiceKindCode(), invoiceSevenBasicInfo))
                                invoiceSevenBasicInfo.SetChargeCareManagerNumber(basic.GetChargeCareManagerNumber())
                                invoiceSevenBasicInfo.SetRecapitulation(basic.GetRecapitulation())
                                invoiceSevenBasicInfo.SetTimes(1)
                                invoiceSevenBasicInfo.SetServiceUnitage(invoiceSevenBasicInfo.GetTimes() * invoiceSevenBasicInfo.GetUnitage())

                                invoiceSevenBasicInfo.SetServiceNo(serviceNo.ToString)

                                ' The running total must include this last service before the
                                ' add-on is chosen, because both the add-on lookup and its unit
                                ' count read this total.
                                ivsBasicInfoMain.SetServiceUnitageTotal(ivsBasicInfoMain.GetServiceUnitageTotal + invoiceSevenBasicInfo.GetServiceUnitage)

                                styleInvoiceSeven.SaveStyle(invoiceSevenBasicInfo)
                                ' From here on invoiceSevenBasicInfo and the header are the same
                                ' object. The setters below change the header, and the SaveStyle
                                ' below writes the header record.
                                invoiceSevenBasicInfo = ivsBasicInfoMain


                                '総単位数が規定単位数を超過している場合、総単位数（かつ上限なし）で検索する処理を追加する 20150824
                                Dim kaigoShoguKaizenKasanLists As IList = Nothing
                                Dim minimumChargeService As Business.Master.TO.CareService = Nothing
                                ' Loads the add-on service candidates for this month and the
                                ' form's service kind. GetSyoguKaizenKasanServiceCode picks one of
                                ' them from a unit total.
                                kaigoShoguKaizenKasanLists = Business.Master.ServiceMaster.GetInstance().GetCareServiceMasterForSyoguksn(mode, serviceKindCode)

                                ' 総単位数が規定単位数を超過している場合、加算要否を問わず加算サービスを算定する(給付管理票対応準備)
                                Dim nSyogukaizenKasanUnit As Integer
                                ' Kind "43", and kind "46" with combo index 1, choose by the
                                ' running computed total with type "08". Kind "46" with index 0
                                ' chooses by the sum of the master unitage of each service, with
                                ' type "01". Any other kind or index leaves the candidate Nothing.
                                Select Case serviceKindCode
                                    Case "43"
                                        minimumChargeService = Business.Benefit.CalculationInvoiceSeven2.GetSyoguKaizenKasanServiceCode(ivsBasicInfoMain.GetServiceUnitageTotal, kaigoShoguKaizenKasanLists, OfficeOffer, "08")

                                    Case "46"
                                        ' 介護予防訪問介護ACSは算定する加算サービスが異なる
                                        If Me.icmb_NursingPreventionSupportExpense.SelectedIndex = 0 Then
                                            ' 介護職員処遇改善加算Ⅰ～Ⅳのいずれかを算定する/IsSyogukaizen=trueのためここからは来ない
                                            ' Ⅰ～Ⅳのいずれでもないが特定事業所加算で「処遇改善加算無」を採用している場合は来るため退避入力時の暫定対応
                                            Dim totalUnitage As Integer = 0
                                            For Each careService2 As Business.Master.TO.CareService In careServices
                                                totalUnitage += careService2.GetUnitage
                                            Next
                                            minimumChargeService = Business.Benefit.CalculationInvoiceSeven2.GetSyoguKaizenKasanServiceCode(totalUnitage, kaigoShoguKaizenKasanLists, OfficeOffer, "01")

                                        ElseIf Me.icmb_NursingPreventionSupportExpense.SelectedIndex = 1 Then
                                            ' 介護職員処遇改善加算を算定しない/IsSyogukaizen=falseのためここからは来ない
                                            ' 上記のまま未入力で登録した場合も退避時は来るためここを通過する
                                            minimumChargeService = Business.Benefit.CalculationInvoiceSeven2.GetSyoguKaizenKasanServiceCode(ivsBasicInfoMain.GetServiceUnitageTotal, kaigoShoguKaizenKasanLists, OfficeOffer, "08")
                                        End If
                                End Select
                                ' When no add-on candidate is found, this user's loop stops with
                                ' WKN158. The details saved above have already been passed to
                                ' SaveStyle.
                                If IsNothing(minimumChargeService) Then
                                    Throw New InvalidDataException("WKN158")
                                End If

                                ' 処遇改善加算による加算サービスを計算して登録する
                                invoiceSevenBasicInfo.SetServiceCode(minimumChargeService.GetServiceKindCode() & minimumChargeService.GetServiceItemCode())
                                ' A type "01" candidate is rated with GetUnitageSyoguksn and a
                                ' type "08" candidate with GetUnitage. Both use the running total.
                                ' Any other unit type leaves SetUnitage uncalled.
                                If minimumChargeService.GetUnitageType() = "01" Then
                                    nSyogukaizenKasanUnit = CalculationInvoiceSeven2.CalculateSyoguksn(ivsBasicInfoMain.GetServiceUnitageTotal, minimumChargeService.GetUnitageSyoguksn)
                                    invoiceSevenBasicInfo.SetUnitage(nSyogukaizenKasanUnit)
                                ElseIf minimumChargeService.GetUnitageType() = "08" Then
                                    nSyogukaizenKasanUnit = CalculationInvoiceSeven2.CalculateSyoguksn(ivsBasicInfoMain.GetServiceUnitageTotal, minimumChargeService.GetUnitage)
                                    invoiceSevenBasicInfo.SetUnitage(nSyogukaizenKasanUnit)
                                End If
                                invoiceSevenBasicInfo.SetUnitPrice(CalculationInvoiceSeven2.GetUnitPrice(minimumChargeService.GetServiceKindCode(), invoiceSevenBasicInfo))
                                invoiceSevenBasicInfo.SetRecapitulation(basic.GetRecapitulation())
                                invoiceSevenBasicInfo.SetTimes(1)
                                invoiceSevenBasicInfo.SetServiceUnitage(invoiceSevenBasicInfo.GetTimes * invoiceSevenBasicInfo.GetUnitage)
                                ' The final total adds the add-on units to the running total, and
                                ' the claimed amount is computed from that total and the add-on's
                                ' unit price.
                                invoiceSevenBasicInfo.SetServiceUnitageTotal(ivsBasicInfoMain.GetServiceUnitageTotal + invoiceSevenBasicInfo.GetServiceUnitage)
                                invoiceSevenBasicInfo.SetAmountClaimed(CalculationInvoiceSeven2.GetSyntheticUnit(invoiceSevenBasicInfo.GetServiceUnitageTotal, invoiceSevenBasicInfo.GetUnitPrice()))
                                styleInvoiceSeven.SaveStyle(invoiceSevenBasicInfo)
                                Exit For
                            End If
                        End If

                        ' This is the ordinary path for every service before the last one. Each
                        ' gets its own record and adds its units only to the header total, and the
                        ' header itself is not saved here.
                        invoiceSevenBasicInfo = New Business.Benefit.TO.InvoiceSevenBasicInfo2(user, offerService.GetServiceMonth)

                        invoiceSevenBasicInfo.SetInvoiceYmmSeqNo(ivsBasicInfoMain.GetInvoiceYmmSeqNo())
                        invoiceSevenBasicInfo.SetStyleNo(ivsBasicInfoMain.GetStyleNo())

                        invoiceSevenBasicInfo.SetDefrayerNo(ivsBasicInfoMain.GetDefrayerNo())
                        invoiceSevenBasicInfo.SetBeneficiaryNo(ivsBasicInfoMain.GetBeneficiaryNo())
                        invoiceSevenBasicInfo.SetCreationDate(ivsBasicInfoMain.GetCreationDate()) 'インターフェース未定の為XMLタグ名があやふや

                        invoiceSevenBasicInfo.SetServiceCode(careService.GetServiceKindCode() & careService.GetServiceItemCode())

                        ' Uses the same month window and the same totalServiceKyugu rule as the
                        ' closing branches, so "8300" reads a sum that already includes these
                        ' earlier services.
                        If offerService.GetServiceMonth() < "202104" OrElse offerService.GetServiceMonth() > "202109" Then
                            invoiceSevenBasicInfo.SetUnitage(CalculationInvoiceSeven2.GetBaseServiceExpenseRateUnit(careService, invoiceSevenBasicInfo))
                        Else
                            If mss.GetKaigoKansenTokureiService(careService.GetServiceKindCode(), careService.GetServiceItemCode()) = 0 Then
                                totalServiceKyugu += CalculationInvoiceSeven2.GetBaseServiceExpenseRateUnit(careService, invoiceSevenBasicInfo)
                            End If
                            invoiceSevenBasicInfo.SetUnitage(CalculationInvoiceSeven2.GetBaseServiceExpenseRateUnit(careService, invoiceSevenBasicInfo))
                        End If

                        invoiceSevenBasicInfo.SetUnitPrice(CalculationInvoiceSeven2.GetUnitPrice(careService.GetServiceKindCode(), invoiceSevenBasicInfo))
                        invoiceSevenBasicInfo.SetChargeCareManagerNumber(basic.GetChargeCareManagerNumber())
                        invoiceSevenBasicInfo.SetRecapitulation(basic.GetRecapitulation())
                        invoiceSevenBasicInfo.SetTimes(1)
                        invoiceSevenBasicInfo.SetServiceUnitage(invoiceSevenBasicInfo.GetTimes() * invoiceSevenBasicInfo.GetUnitage())

                        invoiceSevenBasicInfo.SetServiceNo(serviceNo.ToString)

                        ' Accumulating here is what gives the closing branches their running
                        ' total. If this is skipped, the final total and the claimed amount lose
                        ' these services.
                        ivsBasicInfoMain.SetServiceUnitageTotal(ivsBasicInfoMain.GetServiceUnitageTotal + invoiceSevenBasicInfo.GetServiceUnitage)

                        styleInvoiceSeven.SaveStyle(invoiceSevenBasicInfo)
                    Next
                Catch be As Business.BusinessException
                    ' Only a BusinessException is caught here, and it moves on to the next checked
                    ' row. SaveStyle calls already made for this row are not undone here.
                    errorExceptions.Add(basic)
                End Try
            End If
        Next

        ' Clears both grids, reloads them, then switches them back to edit and reference modes.
        ' Selection is reset to row 0 only after the reload, because row 0 must exist for it.
        SetControlToBeforeInvoiceSevenList(SpreadSelectMode.Clear)
        SetControlToAfterInvoiceSevenList(SpreadSelectMode.Clear)

        SetDataToBeforeInvoceSevenList()
        SetUntransmissonInvoiceSevenInfoDataToAfterInvoceSevenList()

        SetControlToOfficeSearchGroup(0)
        SetControlToUserSearchGroup(1)
        SetControlToBeforeInvoiceSevenList(SpreadSelectMode.Edit)
        SetControlToAfterInvoiceSevenList(SpreadSelectMode.Reference)

        SetControlToInputBtn(False)
        SetControlToCommitBtn(False)

        SetSheetViewAddSelection(Me.spr_BeforeInvoiceSeven, 0)
        beforeInvoiceSevenActiveRow = 0
        SetSheetViewAddSelection(Me.spr_AfterInvoiceSeven, 0)
        SetControlToReferenceBtn(True)
        afterInvoiceSevenActiveRow = 0

        ' Failures are reported only after the refresh, so rows that did succeed show up in the
        ' lists. The message argument is "七" for kind "43" and "七の二" for any other kind.
        If errorExceptions.Count > 0 Then
            tab_InvoiceSevenSelected(0)
            Dim office As Business.Ledger.MOffice.TO.Office = dataCon.GetLoginOffice()
            Dim msgs(0) As String
            If serviceKindCode = "43" Then
                msgs(0) = "七"
            Else
                msgs(0) = "七の二"
            End If
            Throw New InvalidDataException("WKW048", msgs)
        End If

        ' When nothing failed, the second tab (index 1) is shown.
        tab_InvoiceSevenSelected(1)

    End Sub

    ''' <summary>
    ''' Deletes unneeded claim years, tells the menu the screen is closing, leaves reference mode,
    ''' and only then disposes the form.
    ''' </summary>
    Private Sub DoReturn()
        Dim ivsCon As Controller.Benefit.InvoiceSevenController = New Controller.Benefit.InvoiceSevenController()
        'いらない画面作成年をデリート
        ivsCon.DeleteUnnecessaryClaimYears()
        'サブ画面から戻って来たとき
        'メニュークローズ通知
        Me.observable.NotifyMenu()

        ReferenceModeClose()

        MyBase.Dispose()
    End Sub

    Private Sub DoInvoiceSevenTabSelectedIndexChanged()
        ' Reacts only while the service month control is disabled. The previous-tab page uses
        ' toolbar mode 1, and the other page takes its toolbar state from the active grid row.
        If Not idt_ServiceMonth.Enabled Then
            If tab_InvoiceSeven.SelectedIndex = SpreadTabIndex.Prev Then
                SetControlToToolbar(1)
            Else
                SetControlToToolbarBySpreadActiveRow()
            End If
        End If
    End Sub

    Private Sub tab_InvoiceSevenSelected(ByVal tabIndex As Integer)
        Me.tab_InvoiceSeven.SelectedIndex = tabIndex
    End Sub

    ''' <summary>
    ''' With Option Strict Off a non-zero row count counts as True, so empty grids are skipped. A
    ''' disabled grid gets no selection, and row must be a valid index.
    ''' </summary>
    Private Sub SetSheetViewAddSelection(ByVal spread As System.Windows.Forms.DataGridView, ByVal row As Integer)
        If spread.RowCount Then
            If spread.Enabled Then
                spread.Rows(row).Selected = True
                spread.Rows(row).Cells(0).Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the code stored in SubItems at the selected index, not the displayed text. It
    ''' returns "" when nothing is selected, and callers compare this code with values such as "1".
    ''' </summary>
    Private Function GetSelectedValue(ByVal cmb As CustomControl.CustomComboBox) As String
        If cmb.SelectedItem Is Nothing Then
            Return ""
        Else
            Return CType(cmb.SubItems.Item(cmb.SelectedIndex), String)
        End If
    End Function

    ''' <summary>
    ''' Enables the combo when the offer service has a specific-office value. If that value is
    ''' empty, the combo is enabled and set to its first item only when WKN149 is answered OK.
    ''' Otherwise the item whose sub-item equals the value is selected, and no match leaves the
    ''' selection as it was.
    ''' </summary>
    Private Sub SetTtjgskytType123Selected(ByVal combo As CustomControl.CustomComboBox)
        If offerService.GetTokuteiJigyousyo.Equals("") = False Then
            combo.Enabled = True
            combo.BackColor = Color.White
        End If

        If combo.Items.Count > 0 Then
            '画面上で特定事業所を選択された場合も考慮し、今維持されている情報選択する
            If offerService.GetTokuteiJigyousyo = String.Empty Then
                If MessageBoxViewer.ShowDialog("WKN149").Equals(Windows.Forms.DialogResult.OK) Then
                    combo.Enabled = True
                    combo.BackColor = Color.White
                    combo.SelectedIndex = 0
                    Exit Sub
                End If
            Else
                For i As Integer = 0 To combo.Items.Count - 1
                    If combo.SubItems.Item(i).Equals(Me.offerService.GetTokuteiJigyousyo) Then
                        combo.SelectedIndex = i
                        Exit Sub
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub SetControlToComboBox(ByVal combo As CustomControl.CustomComboBox, ByVal mode As Short)
        ' The Short mode is converted to the display-mode enum. EditInSpread clears the selection,
        ' and every mode resets the back colour to white afterwards.
        Dim cm As ComboBoxDisplayMode = mode
        Select Case cm
            Case ComboBoxDisplayMode.Clear
                combo.Enabled = False
            Case ComboBoxDisplayMode.Edit
                combo.Enabled = True
                If combo.Items.Count > 0 Then
                    combo.SelectedIndex = 0
                End If
            Case ComboBoxDisplayMode.Reference
                combo.Enabled = False
                If combo.Items.Count > 0 Then
                    combo.SelectedIndex = 0
                End If
            Case ComboBoxDisplayMode.EditInSpread
                combo.SelectedIndex = -1
                combo.Enabled = False
        End Select
        SetComboBoxBackColor(Color.White, combo)
    End Sub


    ''' <summary>
    ''' Builds the codes "1", "2" and "3" for the three combos whose index is 1, in that order. The
    ''' list goes to GetSevenInfoCareServiceNursing2 as the service offer content.
    ''' </summary>
    Private Function GetServiceOfferContent() As IList
        Dim serviceOfferContent As IList = New ArrayList

        '所区分支援計画加算
        If Me.icmb_NintiKasan.SelectedIndex = 1 Then
            serviceOfferContent.Add("1")
        End If
        If Me.icmb_KoreishaKasan.SelectedIndex = 1 Then
            serviceOfferContent.Add("2")
        End If
        If Me.icmb_Shyokibo.SelectedIndex = 1 Then
            serviceOfferContent.Add("3")
        End If

        Return serviceOfferContent
    End Function

    ''' <summary>
    ''' Counts the services the selected options should produce and compares that count with
    ''' careServices.Count. Any failure, including the count mismatch, is rethrown as a
    ''' BusinessException with EKB001, which DoPreservation2 catches for each row.
    ''' </summary>
    Private Sub CheckForAddServicesH2404(ByVal careServices As IList)

        Try

            ' Starts at 1 for the base service. Example: first-time value "1" in month 202105
            ' gives 1 + 1 + 1 = 3, so a list of 4 services fails.
            Dim count As Integer = 1

            If GetSelectedValue(Me.icmb_TtjgskytType123).Equals("1") OrElse _
                                      GetSelectedValue(Me.icmb_TtjgskytType123).Equals("2") OrElse _
                                      GetSelectedValue(Me.icmb_TtjgskytType123).Equals("3") OrElse _
                                      GetSelectedValue(Me.icmb_TtjgskytType123).Equals("4") Then
                count += 1
            End If

            '特定施設人員配置等加算
            If GetSelectedValue(Me.icmb_TtjgskytType).Equals("1") Then
                count += 1
            End If
            '緊急時訪問介護加算
            If GetSelectedValue(Me.icmb_FirstTime).Equals("1") Then
                count += 1
            End If
            '医療連携強化加算
            If GetSelectedValue(Me.icmb_ItakuRen).Equals("1") Then
                count += 1
            End If
            '病院等退院時共同指導加算
            If GetSelectedValue(Me.icmb_ILyouKasan).Equals("1") Or GetSelectedValue(Me.icmb_ILyouKasan).Equals("2") Then
                count += 1
            End If

            '退院時共同指導加算
            If Me.idt_ServiceMonth.DominicalDate <= "201803" Then '2018年3月サービス提供まで

                If GetTaiinKasanSelectedValue().Equals("1") Then  '1回につき
                    count += 1
                End If

            Else    '2018年4月サービス提供分から

                If check_TaiinKasan1.Checked Then '退院時共同指導加算（I)
                    count += 1
                End If

                If check_TaiinKasan2.Checked Then '退院時共同指導加算（Ⅱ)
                    count += 1
                End If

                If check_TaiinKasan3.Checked Then '退院時共同指導加算（航空機）
                    count += 1
                End If

                If check_TaiinKasan4.Checked Then '退院時共同指導加算（離島等)
                    count += 1
                End If

                If check_TaiinKasan5.Checked Then '退院時共同指導加算（有資格者)
                    count += 1
                End If

            End If

            '二人
            If Me.icmb_NintiKasan.SelectedIndex = 1 Then
                count += 1
            End If

            '高齢者虐待防止措置未実施減算
            If Me.icmb_KoreishaKasan.SelectedIndex = 1 Then
                count += 1
            End If
            '初回加算
            If Me.icmb_Shyokibo.SelectedIndex = 1 Then
                count += 1
            End If
            '在宅時医学総合管理料
            If GetSelectedValue(Me.icmb_Zaitaku).Equals("1") Then
                count += 1
            End If
            '複合型サービス
            If GetSelectedValue(Me.icmb_Fukugo).Equals("1") Then
                count += 1
            End If
            '訪問回数が特に手のかかる場合
            If GetSelectedValue(Me.icmb_Tercare).Equals("1") Then
                count += 1
            End If
            '【202104改正】認知症専門ケア加算
            If idt_ServiceMonth.DominicalDate >= "202104" Then
                ' This combo counts only from service month 202104 on.
                If icmb_Concentration.SelectedIndex = SelectIndex.Selected Then
                    count += 1
                End If
            End If
            '通院時情報連携加算
            If GetSelectedValue(Me.icmb_TuuinRen).Equals("1") Then
                count += 1
            End If

            ' One extra service is expected for service months 202104 to 202109, the same window
            ' that DoPreservation2 treats specially.
            If offerService.GetServiceMonth() >= "202104" AndAlso offerService.GetServiceMonth() <= "202109" Then
                count += 1
            End If

            If count <> careServices.Count Then
                Throw New DAO.EntityNotFoundException(Util.Resource.UIMessageResource.GetInstance().GetUIMessage("EKD004").GetMessage)    'サービスコードかぶり
            End If
        Catch e As Exception
            Throw New Business.BusinessException(Util.Resource.UIMessageResource.GetInstance().GetUIMessage("EKB001").GetMessage, _
                                        e)
        End Try
    End Sub
    ''' <summary>
    ''' Runs only while editing and not on an application exit. Answering No to QKC004 cancels the
    ''' close. Otherwise the unneeded claim years are deleted before the form closes.
    ''' </summary>
    Public Sub DoHandle(ByVal e As FormClosingEventArgs) Implements IMenuClosingHandler.DoHandle

        If Me.editting AndAlso e.CloseReason <> CloseReason.ApplicationExitCall Then
            '編集データを元に戻す場合
            If MessageBoxViewer.ShowDialog("QKC004").Equals(Windows.Forms.DialogResult.No) Then
                e.Cancel = True
                Return
            End If
            Dim invoiceSevenCon As Controller.Benefit.InvoiceSevenController = New Controller.Benefit.InvoiceSevenController
            invoiceSevenCon.DeleteUnnecessaryClaimYears()
        End If

    End Sub

    Private Sub icmb_Hyoji_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles icmb_Hyoji.SelectedIndexChanged
        If Me.icmb_Hyoji.SelectedItem Is Nothing Then Return
        ' Stores the selected sort code, then reloads the after-grid. When resultInvoiceSeven is
        ' True it reloads the untransmitted data, otherwise transmissionInvoiceSevenList.
        Me.hyojiSelected = CType(Me.icmb_Hyoji.SubItems.Item(Me.icmb_Hyoji.SelectedIndex), String)
        Dim invoiceSevenCon As Controller.Benefit.InvoiceSevenController = New Controller.Benefit.InvoiceSevenController
        Dim serviceMonth As String = Util.DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.JapaneseDate)
        SetSelectedHyojiToControls()
        If Me.resultInvoiceSeven Then
            SetUntransmissonInvoiceSevenInfoDataToAfterInvoceSevenList()
        Else
            SetDataToAfterInvoceSevenList2(Me.transmissionInvoiceSevenList)
        End If

        SetSheetViewAddSelection(Me.spr_AfterInvoiceSeven, 0)
    End Sub

    Private Sub SetDataToControls()
        icmb_Hyoji.Clear()
        Dim dataCon As Controller.Benefit.DataController = New Controller.Benefit.DataController
        Dim codeNameList As IList = dataCon.GetUserListSorts
        For Each codeName As Business.ControlMaster.TO.CodeName In codeNameList
            ' Each display name gets "で表示" appended, and its code is stored as the sub-item at the
            ' same index, which is what GetSelectedValue and hyojiSelected read.
            Dim subitemIndex As Integer = Me.icmb_Hyoji.Items.Add(codeName.GetName & "で表示")
            icmb_Hyoji.SubItems.Add(subitemIndex, codeName.GetCode)
        Next
        ' The handler is detached while index 0 is set, so filling the combo does not trigger a
        ' grid reload. It is attached again afterwards.
        RemoveHandler Me.icmb_Hyoji.SelectedIndexChanged, AddressOf icmb_Hyoji_SelectedIndexChanged
        Me.icmb_Hyoji.SelectedIndex = 0
        hyojiSelected = CType(Me.icmb_Hyoji.SubItems.Item(Me.icmb_Hyoji.SelectedIndex), String)
        AddHandler Me.icmb_Hyoji.SelectedIndexChanged, AddressOf icmb_Hyoji_SelectedIndexChanged

    End Sub

    Private Sub SetSelectedHyojiToControls()

        ' Selects the first item whose code equals hyojiSelected. If no code matches, the current
        ' selection is kept.
        For i As Integer = 0 To Me.icmb_Hyoji.Items.Count - 1
            If CType(Me.icmb_Hyoji.SubItems.Item(i), String).Equals(Me.hyojiSelected) Then
                Me.icmb_Hyoji.SelectedIndex = i
                Return
            End If
        Next

    End Sub

End Class
End Namespace
