' Fills this form's controls from controller and master data: the selection combos of the user
' search group, the grid of users whose invoice data is not yet created, the grid of created
' invoice data, and the count label under each grid. DoSetServiceMonth is the entry point after a
' service month is chosen. It first rebuilds the shared offerService field for that month and
' serviceKindCode, and SetDataToUserSearchGroup and both grid fills then read that field to decide
' which combos and columns get data. Each grid fill ends by refreshing its count label. DoReset
' and DoSetOffice move the groups, lists and buttons between display states.
Imports System.Text
Imports Business.ControlMaster.TO
Imports Business.Master
Imports Business.Master.TO
Imports Controller.Benefit
Imports Util

Namespace UI.Benefit
Partial Public Class InvoiceSevenUserListControl
    Inherits System.Windows.Forms.Form
    Implements IMenuClosingHandler

#Region " 非共通処理 "

    ''' <summary>
    ''' 利用者グループへのデータセット処理
    ''' </summary>
    Private Sub SetDataToUserSearchGroup()
        ' number holds the index returned by each Items.Add so the matching code can be stored at
        ' the same index in SubItems; every loop below reuses it.
        Dim number As Integer

        Dim controller As New Controller.Benefit.DataController()

        '管理減算
        Dim strMonth As String = Util.DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.JapaneseDate)
        ' Each combo is cleared before it is filled, so calling this again on a month change
        ' replaces its entries rather than appending. For every combo the display name goes to
        ' Items and the code goes to SubItems at the same index, so a selected index maps back to
        ' its code.
        Me.icmb_ManagementStandard.Clear()
        Dim list1 As IList = Nothing
        list1 = controller.GetSubtraction()
        For Each value4 As Business.ControlMaster.TO.CodeName In list1
            number = Me.icmb_ManagementStandard.Items.Add(value4.GetName)
            Me.icmb_ManagementStandard.SubItems.Add(number, value4.GetCode)
        Next

        '集中減算
        Me.icmb_Concentration.Clear()
        ' A second GetSubtraction call fills this combo, so it gets the same entries as the
        ' management combo but from its own list instance.
        Dim listSyuutyu As IList = controller.GetSubtraction()
        For Each value5 As Business.ControlMaster.TO.CodeName In listSyuutyu
            number = Me.icmb_Concentration.Items.Add(value5.GetName)
            Me.icmb_Concentration.SubItems.Add(number, value5.GetCode)
        Next

        '初回加算
        Me.icmb_FirstTime.Clear()
        Dim list2 As IList = Nothing
        ' The addition list fills this combo and most of those below; only the management,
        ' concentration and icmb_Smbuild combos use the subtraction list.
        list2 = controller.GetAddition()
        For Each value5 As Business.ControlMaster.TO.CodeName In list2
            number = Me.icmb_FirstTime.Items.Add(value5.GetName)
            Me.icmb_FirstTime.SubItems.Add(number, value5.GetCode)
        Next

        ' 各種加算
        Me.icmb_EachKind.Clear()
        Dim listKakusyu As IList = controller.GetAddition()
        For Each value6 As Business.ControlMaster.TO.CodeName In listKakusyu
            number = Me.icmb_EachKind.Items.Add(value6.GetName)
            Me.icmb_EachKind.SubItems.Add(number, value6.GetCode)
        Next

        ' 入院時情報連携加算
        Me.icmb_ILyouKasan.Clear()
        Dim listNyuuinRenkeiKasan As IList = Nothing
        ' Only the InvoiceSeven offer loads these entries. For any other offer the list stays
        ' Nothing and the combo is left empty after the Clear above. offerService must already
        ' match the current month, and DoSetServiceMonth builds it before calling this method.
        If offerService.GetOffer = Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.InvoiceSeven Then
            listNyuuinRenkeiKasan = controller.GetNyuuinRenkeiKasan()
        End If
        If listNyuuinRenkeiKasan IsNot Nothing Then
            For Each value27 As Business.ControlMaster.TO.CodeName In listNyuuinRenkeiKasan
                number = Me.icmb_ILyouKasan.Items.Add(value27.GetName)
                Me.icmb_ILyouKasan.SubItems.Add(number, value27.GetCode)
            Next
        End If

        '入院時情報連携加算文字列セット
        SetILyouKasanText(0)

        '退院時情報連携加算
        Dim list3 As IList = Nothing
        ' The code list depends on the selected month and feeds either the combo or the five check
        ' boxes below.
        list3 = controller.GetTainnCode(idt_ServiceMonth.DominicalDate)

        ' DominicalDate is compared as text with "201803". For year-month strings of equal length
        ' this ordering follows the calendar, so months up to and including that value use the
        ' single combo and later months use the five check boxes.
        If idt_ServiceMonth.DominicalDate <= "201803" Then
            icmb_TaiinKasan.Visible = True
            lbl_TaiinKasanHints.Visible = False
            check_TaiinKasan1.Visible = False
            check_TaiinKasan2.Visible = False
            check_TaiinKasan3.Visible = False
            check_TaiinKasan4.Visible = False
            check_TaiinKasan5.Visible = False
            lbl_TaiinKasanHints.Visible = False
            lbl_TaiinKasan.Height = 20

            ' In the combo layout every entry of list3 becomes a combo item, and a Nothing list
            ' leaves the combo empty.
            Me.icmb_TaiinKasan.Clear()
            If list3 IsNot Nothing Then
                For Each value7 As Business.ControlMaster.TO.CodeName In list3
                    number = Me.icmb_TaiinKasan.Items.Add(value7.GetName)
                    Me.icmb_TaiinKasan.SubItems.Add(number, value7.GetCode)
                Next
            End If
        Else
            icmb_TaiinKasan.Visible = False
            lbl_TaiinKasanHints.Visible = True
            lbl_TaiinKasan.Height = 20
            check_TaiinKasan1.Visible = True
            check_TaiinKasan2.Visible = True
            check_TaiinKasan3.Visible = True
            check_TaiinKasan4.Visible = True
            check_TaiinKasan5.Visible = True
            lbl_TaiinKasanHints.Visible = True
            ' The check box captions come from the first five entries by position, so list3 must
            ' then hold at least five CodeName items or the indexing throws. When the list is
            ' Nothing, the captions keep their previous text.
            If list3 IsNot Nothing Then
                check_TaiinKasan1.Text = DirectCast(list3(0), CodeName).GetName()
                check_TaiinKasan2.Text = DirectCast(list3(1), CodeName).GetName()
                check_TaiinKasan3.Text = DirectCast(list3(2), CodeName).GetName()
                check_TaiinKasan4.Text = DirectCast(list3(3), CodeName).GetName()
                check_TaiinKasan5.Text = DirectCast(list3(4), CodeName).GetName()
            End If
        End If


        ' This combo, like the ones after it except icmb_Smbuild, is filled from a fresh
        ' GetAddition call.
        Me.icmb_NintiKasan.Clear()
        Dim list4 As IList = controller.GetAddition()
        For Each value8 As Business.ControlMaster.TO.CodeName In list4
            number = Me.icmb_NintiKasan.Items.Add(value8.GetName)
            Me.icmb_NintiKasan.SubItems.Add(number, value8.GetCode)
        Next

        '高齢者医療確保加算
        Me.icmb_KoreishaKasan.Clear()
        Dim list5 As IList = controller.GetAddition()
        For Each value9 As Business.ControlMaster.TO.CodeName In list5
            number = Me.icmb_KoreishaKasan.Items.Add(value9.GetName)
            Me.icmb_KoreishaKasan.SubItems.Add(number, value9.GetCode)
        Next

        Me.icmb_Shyokibo.Clear()
        Dim list6 As IList = controller.GetAddition()
        For Each value10 As Business.ControlMaster.TO.CodeName In list6
            number = Me.icmb_Shyokibo.Items.Add(value10.GetName)
            Me.icmb_Shyokibo.SubItems.Add(number, value10.GetCode)
        Next

        '委託連携加算
        Me.icmb_ItakuRen.Clear()
        Dim list7 As IList = controller.GetAddition()
        For Each value11 As Business.ControlMaster.TO.CodeName In list7
            number = Me.icmb_ItakuRen.Items.Add(value11.GetName)
            Me.icmb_ItakuRen.SubItems.Add(number, value11.GetCode)
        Next

        '中山間地域等居住加算
        Me.icmb_Nakayama.Clear()
        Dim list8 As IList = controller.GetAddition()
        For Each value12 As Business.ControlMaster.TO.CodeName In list8
            number = Me.icmb_Nakayama.Items.Add(value12.GetName)
            Me.icmb_Nakayama.SubItems.Add(number, value12.GetCode)
        Next

        '在宅移行加算
        Me.icmb_Zaitaku.Clear()
        Dim list9 As IList = controller.GetAddition()
        For Each value13 As Business.ControlMaster.TO.CodeName In list9
            number = Me.icmb_Zaitaku.Items.Add(value13.GetName)
            Me.icmb_Zaitaku.SubItems.Add(number, value13.GetCode)
        Next

        '複合型サービス職員連携加算
        Me.icmb_Fukugo.Clear()
        Dim list10 As IList = controller.GetAddition()
        For Each value14 As Business.ControlMaster.TO.CodeName In list10
            number = Me.icmb_Fukugo.Items.Add(value14.GetName)
            Me.icmb_Fukugo.SubItems.Add(number, value14.GetCode)
        Next

        Me.icmb_Tercare.Clear()
        Dim list11 As IList = controller.GetAddition()
        For Each value15 As Business.ControlMaster.TO.CodeName In list11
            number = Me.icmb_Tercare.Items.Add(value15.GetName)
            Me.icmb_Tercare.SubItems.Add(number, value15.GetCode)
        Next

        '通院時情報連携加算
        Me.icmb_TuuinRen.Clear()
        Dim list12 As IList = controller.GetAddition()
        For Each value16 As Business.ControlMaster.TO.CodeName In list12
            number = Me.icmb_TuuinRen.Items.Add(value16.GetName)
            Me.icmb_TuuinRen.SubItems.Add(number, value16.GetCode)
        Next


        ' icmb_Smbuild is the third combo filled from GetSubtraction.
        Me.icmb_Smbuild.Clear()
        Dim list13 As IList = controller.GetSubtraction()
        For Each value17 As Business.ControlMaster.TO.CodeName In list13
            number = Me.icmb_Smbuild.Items.Add(value17.GetName)
            Me.icmb_Smbuild.SubItems.Add(number, value17.GetCode)
        Next

    End Sub

    ''' <summary>
    ''' 請求月間での請求情報未作成の人数セット
    ''' </summary>
    Private Sub SetDataToBeforeUserCount(ByVal count As Integer)
        ' Counts the rows whose first-column cell is ticked. The cell value is used directly as
        ' the If condition, so it must convert to Boolean.
        Dim checkedCount As Integer = 0

        '利用者数のセット
        For intRowIndex As Integer = 0 To count - 1
            If Me.spr_BeforeInvoiceSeven.Rows(intRowIndex).Cells(0).Value Then
                checkedCount = checkedCount + 1
            End If
        Next

        ' Example: 3 of 12 rows ticked gives "3／12 名", six characters, which PadLeft(11)
        ' right-aligns with five leading spaces. The "##0" format still prints 0 for an empty
        ' grid.
        Dim userCount As String = checkedCount.ToString & "／" & count.ToString("##0") & " 名"
        Me.lbl_BeforeUserCount.Text = userCount.PadLeft(11)
    End Sub


    ''' <summary>
    ''' 請求月間での請求情報作成済の件数セット
    ''' </summary>
    Private Sub SetDataToAfterUserCount(ByVal count As Integer)
        ' "##0" keeps a zero count visible as "0 件" rather than leaving the number blank.
        Me.lbl_AfterUserCount.Text = count.ToString("##0") & " 件"
    End Sub


    ''' <summary>
    ''' 請求月間での請求情報未作成一覧データセット
    ''' </summary>
    Private Sub SetDataToBeforeInvoceSevenList()

        Dim intLoopCount As Integer
        Dim serviceMonth As String = Util.DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.JapaneseDate)
        Dim controller As New Controller.Benefit.InvoiceSevenController()
        Dim list As IList = Nothing
        Dim invoiceSeven As Business.Benefit.TO.InvoiceSevenCreationUser

        ' The list is fetched for the chosen month, the controller's own code and the form's
        ' serviceKindCode. The grid's row count is set from it in one step before the rows are
        ' filled by index.
        list = controller.GetCreationUserList2(serviceMonth, controller.GetCode(), serviceKindCode)

        Me.spr_BeforeInvoiceSeven.RowCount = list.Count

        For intLoopCount = 0 To list.Count - 1
            invoiceSeven = DirectCast(list(intLoopCount), Business.Benefit.TO.InvoiceSevenCreationUser)
            ' Every row starts unticked, so right after this method the count label reads 0 over
            ' the row total.
            Me.spr_BeforeInvoiceSeven.Rows(intLoopCount).Cells(0).Value = False
            Me.spr_BeforeInvoiceSeven.Rows(intLoopCount).Cells(1).Value = invoiceSeven.GetName()
            Me.spr_BeforeInvoiceSeven.Rows(intLoopCount).Cells(2).Value = invoiceSeven.GetInsuredNo()
            ' The insurance number is shown from its third character onward, so it must be at
            ' least two characters long.
            Me.spr_BeforeInvoiceSeven.Rows(intLoopCount).Cells(3).Value = invoiceSeven.GetUser().GetInsuranceNo().Substring(2)
            '2013/01/23 給付管理情報（請求期間）追加
            If offerService.GetOffer = Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.InvoiceSeven Then
                ' Column 4 is filled only for the InvoiceSeven offer. The MonthTabler offer fills
                ' column 5 alone, and any other offer leaves both columns empty.
                Me.spr_BeforeInvoiceSeven.Rows(intLoopCount).Cells(4).Value = invoiceSeven.GetCareStateKaindName(1)
                Me.spr_BeforeInvoiceSeven.Rows(intLoopCount).Cells(5).Value = invoiceSeven.GetChargeCareManagerNumber
            ElseIf offerService.GetOffer = Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.MonthTabler Then
                Me.spr_BeforeInvoiceSeven.Rows(intLoopCount).Cells(5).Value = invoiceSeven.GetChargeCareManagerNumber
            End If
            Me.spr_BeforeInvoiceSeven.Rows(intLoopCount).Cells(6).Value = Util.DateUtil.ToJapaneseDate(invoiceSeven.GetUser().GetUserService().GetContractDate())
            ' Column 7 holds the record object itself rather than a display value.
            Me.spr_BeforeInvoiceSeven.Rows(intLoopCount).Cells(7).Value = invoiceSeven
            Me.spr_BeforeInvoiceSeven.Rows(intLoopCount).Cells(8).Value = invoiceSeven.GetUser.GetHurigana()
        Next

        SetDataToBeforeUserCount(Me.spr_BeforeInvoiceSeven.RowCount)
        ' A disabled grid has its selection cleared so that no row shows as selected while the
        ' grid cannot be used.
        If Me.spr_BeforeInvoiceSeven.Enabled = False Then
            Me.spr_BeforeInvoiceSeven.ClearSelection()
        End If

    End Sub

    ''' <summary>
    ''' 請求月間での請求情報作成済一覧データセット（Ver2.1）
    ''' </summary>
    Private Sub SetDataToAfterInvoceSevenList2(ByVal invoiceSevenInfoList As IList)

        Dim intLoopCount As Integer
        Dim invoiceSevenInfoBasic As Business.Benefit.TO.InvoiceSevenBasicInfo2
        Dim careService As CareService = Nothing

        Dim isPrintFlag As Boolean
        Dim lastInsuredNoInsuranceNo As String = String.Empty

        ' With Nothing, the count label is set to zero and the method returns before the grid is
        ' touched, so any existing rows stay as they were.
        If invoiceSevenInfoList Is Nothing Then
            Call Me.SetDataToAfterUserCount(0)
            Exit Sub
        Else
            Me.spr_AfterInvoiceSeven.RowCount = 0
        End If

        Dim stringBuilder As New StringBuilder()

        Dim hyojiValue As String = ""
        ' An empty list disables the display-order combo and leaves hyojiValue empty. None of the
        ' sort branches then run, the ordered list stays empty, and the grid keeps the zero rows
        ' set above.
        If invoiceSevenInfoList.Count = 0 Then
            Me.icmb_Hyoji.Enabled = False
        Else
            hyojiValue = hyojiSelected
        End If

        Dim invoiceSevenInfoListOrdered As IList = New ArrayList

        Dim invoiceSevenInfoListOrdered_1 As IList = New ArrayList
        Dim invoiceSevenInfoListOrdered_3 As IList = New ArrayList

        ' Order "1" sorts records with a non-empty GetHurigana value by that value, then insured
        ' number, then insurance number. Records with an empty value are appended after them in
        ' insured and insurance number order, so the blank ones never come first.
        If hyojiValue.Equals("1") Then
            invoiceSevenInfoListOrdered_1 =
                        (From obj As Business.Benefit.TO.InvoiceSevenBasicInfo2 In invoiceSevenInfoList
                        Where Not obj.GetUser.GetHurigana.Equals(String.Empty)
                        Order By obj.GetUser.GetHurigana, obj.GetInsuredNo, obj.GetInsuranceNo).ToList

            invoiceSevenInfoListOrdered_3 =
                        (From obj As Business.Benefit.TO.InvoiceSevenBasicInfo2 In invoiceSevenInfoList
                        Where obj.GetUser.GetHurigana.Equals(String.Empty)
                        Order By obj.GetUser.GetHurigana, obj.GetInsuredNo, obj.GetInsuranceNo).ToList

            For Each obj3 As Business.Benefit.TO.InvoiceSevenBasicInfo2 In invoiceSevenInfoListOrdered_3
                invoiceSevenInfoListOrdered_1.Add(obj3)
            Next
            invoiceSevenInfoListOrdered = invoiceSevenInfoListOrdered_1

        ElseIf hyojiValue.Equals("2") Then

            ' Order "2" sorts by the user's insured number and then insurance number, and order
            ' "3" swaps the two keys. Any other value leaves the ordered list empty, so no rows
            ' are shown.
            invoiceSevenInfoListOrdered =
                        (From obj As Business.Benefit.TO.InvoiceSevenBasicInfo2 In invoiceSevenInfoList
                        Order By obj.GetUser.GetInsuredNo, obj.GetUser.GetInsuranceNo).ToList

        ElseIf hyojiValue.Equals("3") Then

            invoiceSevenInfoListOrdered =
                        (From obj As Business.Benefit.TO.InvoiceSevenBasicInfo2 In invoiceSevenInfoList
                        Order By obj.GetUser.GetInsuranceNo, obj.GetUser.GetInsuredNo).ToList

        End If

        For intLoopCount = 0 To invoiceSevenInfoListOrdered.Count - 1

            invoiceSevenInfoBasic = DirectCast(invoiceSevenInfoListOrdered(intLoopCount), Business.Benefit.TO.InvoiceSevenBasicInfo2)
            ' The care service is looked up first with the fourth argument False and, if that
            ' finds nothing, again with True. It can still be Nothing, and that only skips the
            ' service code column below.
            careService = DirectCast(ServiceMaster.GetInstance.GetCareService(
                                 invoiceSevenInfoBasic.GetServiceKindCode,
                                 invoiceSevenInfoBasic.GetServiceItemCode,
                                 invoiceSevenInfoBasic.GetServiceMonth, False, True), CareService)

            If careService Is Nothing Then
                careService = DirectCast(ServiceMaster.GetInstance.GetCareService(
                                     invoiceSevenInfoBasic.GetServiceKindCode,
                                     invoiceSevenInfoBasic.GetServiceItemCode,
                                     invoiceSevenInfoBasic.GetServiceMonth, True, True), CareService)
            End If

            ' The builder is cleared and refilled on each pass to form the grouping key: the
            ' user's insured number followed by the user's insurance number.
            stringBuilder.Remove(0, stringBuilder.Length)
            stringBuilder.Append(invoiceSevenInfoBasic.GetUser.GetInsuredNo)
            stringBuilder.Append(invoiceSevenInfoBasic.GetUser.GetInsuranceNo)

            ' A new grid row starts only when the key differs from the previous record's key, so
            ' records share a row only when they are adjacent in the ordered list. Example: keys
            ' A, A, B give two rows, and A, B, A give three.
            If Not lastInsuredNoInsuranceNo.Equals(stringBuilder.ToString) Then
                Me.spr_AfterInvoiceSeven.RowCount += 1
                isPrintFlag = True
                lastInsuredNoInsuranceNo = stringBuilder.ToString
            End If

            ' isPrintFlagが"True"の場合は、条件に一致するサービス項目コードを表示します。
            If isPrintFlag AndAlso careService IsNot Nothing AndAlso (careService.GetCombType.Equals("1") Or careService.GetCombType.Equals("2")) Then
                ' Only the first record in a row whose care service has comb type "1" or "2"
                ' writes its hyphenated service code into column 3. Clearing the flag stops later
                ' records in the same row from overwriting it.
                Me.spr_AfterInvoiceSeven.Rows(Me.spr_AfterInvoiceSeven.RowCount - 1).Cells(3).Value = invoiceSevenInfoBasic.GetServiceCodeHyphen()
                isPrintFlag = False
            End If

            ' Only a record with service number "99" fills the name, numbers, unit total, care
            ' manager number and record object columns. A row whose records lack "99" shows at
            ' most the service code.
            If invoiceSevenInfoBasic.GetServiceNo.Equals("99") Then
                Me.spr_AfterInvoiceSeven.Rows(Me.spr_AfterInvoiceSeven.RowCount - 1).Cells(0).Value = invoiceSevenInfoBasic.GetName()
                Me.spr_AfterInvoiceSeven.Rows(Me.spr_AfterInvoiceSeven.RowCount - 1).Cells(1).Value = invoiceSevenInfoBasic.GetInsuredNo()
                ' Six characters of the insurance number are shown, starting at the third, so the
                ' value must be at least eight characters long.
                Me.spr_AfterInvoiceSeven.Rows(Me.spr_AfterInvoiceSeven.RowCount - 1).Cells(2).Value = invoiceSevenInfoBasic.GetInsuranceNo().Substring(2, 6)
                Me.spr_AfterInvoiceSeven.Rows(Me.spr_AfterInvoiceSeven.RowCount - 1).Cells(4).Value = invoiceSevenInfoBasic.GetServiceUnitageTotal()
                Me.spr_AfterInvoiceSeven.Rows(Me.spr_AfterInvoiceSeven.RowCount - 1).Cells(5).Value = invoiceSevenInfoBasic.GetChargeCareManagerNumber
                Me.spr_AfterInvoiceSeven.Rows(Me.spr_AfterInvoiceSeven.RowCount - 1).Cells(6).Value = invoiceSevenInfoBasic
            End If
        Next
        ' The label counts rows, one per run of adjacent records with the same key, not the number
        ' of records.
        Call Me.SetDataToAfterUserCount(Me.spr_AfterInvoiceSeven.RowCount)
    End Sub


    ''' <summary>
    ''' 請求情報未作成請求年度月データを用いて請求月間での請求情報作成済一覧データセット（Ver2.1）
    ''' </summary>
    Private Sub SetUntransmissonInvoiceSevenInfoDataToAfterInvoceSevenList()

        Dim serviceMonth As String = Util.DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.JapaneseDate)
        Dim controoler As New Controller.Benefit.InvoiceSevenController()

        ' Nothing comes back when the month has no untransmitted claim year. In that case, or when
        ' the offer is neither InvoiceSeven nor MonthTabler, the created-list grid and its count
        ' are left unchanged.
        Dim claimYear As Business.Sender.TO.ClaimYear = controoler.GetUntransmissionClaimYear(serviceMonth)
        If claimYear IsNot Nothing AndAlso (offerService.GetOffer = Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.InvoiceSeven _
        Or offerService.GetOffer = Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.MonthTabler) Then
            Call Me.SetDataToAfterInvoceSevenList2(controoler.GetInvoiceSevenInfoList2(claimYear, serviceKindCode))
        End If
    End Sub

    ''' <summary>
    ''' 入院時情報連携加算文字列セット
    ''' </summary>
    Private Sub SetILyouKasanText(ByVal flg As Short)

        ' Only flag 0 sets the label text; any other value leaves the label as it is.
        Select Case flg
            Case 0
                Me.lbl_ILyouKasan.Text = "入院時情報連携加算"
        End Select

        Exit Sub

    End Sub

    ''' <summary>
    ''' Reloads everything that depends on the chosen service month.
    ''' </summary>
    Private Sub DoSetServiceMonth()

        Dim serviceMonth As String = Util.DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.JapaneseDate)

        '検索中の表示を行う
        Call Me.SetControlToServiceMonthGroup(1)

        ' offerService is rebuilt for the new month before SetDataToUserSearchGroup runs, because
        ' that method and the grid fills read its offer type. Reversing the order would fill the
        ' combos against the previous offer.
        offerService = New Business.Benefit.TO.InvoiceSevenOfferService(serviceMonth, serviceKindCode)

        ' グループ内各項目のデータセット
        Call Me.SetDataToOfficeSearchGroup()
        Call Me.SetControlToOfficeSearchGroup(0)
        Call Me.SetDataToUserSearchGroup()
        Call Me.SetControlToToolbar(1)

        ' Receives the same month string computed from the date control at the top of this method.
        Call SetSyoguKiazenKasanGroup(serviceMonth)

    End Sub

    ''' <summary>
    ''' Returns every group, list, tab and button to its initial state.
    ''' </summary>
    Private Sub DoReset()

        ' グループ内各項目を初期表示状態にする
        Call Me.SetControlToServiceMonthGroup(0)
        Call Me.SetControlToOfficeSearchGroup(2)
        Call Me.SetControlToUserSearchGroup(2)
        Call Me.SetControlToBeforeInvoiceSevenList(0)
        Call Me.SetControlToAfterInvoiceSevenList(0)
        Call Me.SetControlToToolbar(0)

        Call Me.SetControlToInputBtn(False)
        Call Me.SetControlToReferenceBtn(False)
        Call Me.SetControlToCommitBtn(False)

        ' resultInvoiceSeven is set back to True before SetDataToCountTitle runs.
        resultInvoiceSeven = True

        Call SetDataToCountTitle()

        ' 入院時情報連携加算文字列セット
        Call SetILyouKasanText(0)

        Call Me.SetControlToTabInvoceSevenBefore(True)

        ' 一覧を初期表示状態にする
        Call Me.tab_InvoiceSevenSelected(0)

        ' The month is read from the date control after the resets above, so
        ' SetSyoguKiazenKasanGroup gets whatever month the control holds at that point.
        Dim serviceMonth As String = Util.DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.JapaneseDate)

        Call SetSyoguKiazenKasanGroup(serviceMonth)

    End Sub

    ''' <summary>
    ''' After an office is chosen, the office group and the user search group switch to new display
    ''' states; no list data is loaded here.
    ''' </summary>
    Private Sub DoSetOffice()

        Call Me.SetControlToOfficeSearchGroup(0)
        Call Me.SetControlToUserSearchGroup(1)

    End Sub

#End Region


End Class
End Namespace
