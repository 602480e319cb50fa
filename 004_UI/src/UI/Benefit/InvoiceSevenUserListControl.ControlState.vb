' Sets the enabled and disabled state of the invoice-seven user list form. This covers the
' search-condition combos, the before and after ledger grids, the SetUser, Input, Commit and
' Reference buttons, and the before tab. Most methods take a mode and write control properties
' directly. SetDataToOfficeSearchGroup fills the office combos from DataController lists chosen by
' the service month. The month's DominicalDate, the offer kind from offerService and selections in
' those office combos decide the combo states, so all three must be in place before
' SetControlToUserSearchGroup reads them. The button methods build on each other: Commit reads
' btn_SetUser, and Input, Commit and Reference read grid row counts and selections.
Imports Business.Benefit.TO
Imports Business.ControlMaster.TO
Imports UI.Common
Imports Util

Namespace UI.Benefit
Partial Public Class InvoiceSevenUserListControl
    Inherits System.Windows.Forms.Form
    Implements IMenuClosingHandler

    '---------------------------
    ' フィールド定義
    '---------------------------
    '<summary>提供サービス</summary>
    '<summary>結果モード</summary>
    '<summary>タブ使用可能状況</summary>
    '<summary>過去ユーザー台帳のアクティブ行のインデックス</summary>

    '---------------------------
    ' 検索グループ制御
    '---------------------------
    '<summary>検索グループ初期化処理</summary>
    Private Sub SetControlToUserSearchGroup(ByVal mode As Short)

        '[イベント定義] - 台帳作成用初期化処理
        RemoveHandler icmb_ManagementStandard.SelectedIndexChanged, AddressOf icmb_ManagementStandard_SelectedIndexChanged
        ' These four handlers, like the ManagementStandard one above, stay detached until the end
        ' of the method. Any SelectedIndexChanged raised while SetControlToComboBox and
        ' SetTaiinKasanType adjust the combos therefore does not run them. They are reattached
        ' after the Select for every mode, including unknown ones.
        RemoveHandler icmb_FirstTime.SelectedIndexChanged, AddressOf icmb_FirstTime_SelectedIndexChanged
        RemoveHandler icmb_EachKind.SelectedIndexChanged, AddressOf icmb_EachKind_SelectedIndexChanged
        RemoveHandler icmb_TaiinKasan.SelectedIndexChanged, AddressOf icmb_TaiinKasan_SelectedIndexChanged

        '検索用コンディション
        DateUtil.ToDominicalMonth(idt_ServiceMonth.JapaneseDate)

        ' Mode 0, 1 or 2 picks the layout, and any other mode changes no control. The second
        ' argument to SetControlToComboBox is a state code (0, 1 or 3 here) whose effect lives in
        ' that method.
        Select Case mode
            ' Mode 0 puts every listed combo and the TaiinKasan type into state 0 and disables
            ' SetUser.
            Case 0
                SetControlToComboBox(Me.icmb_ManagementStandard, 0)
                SetControlToComboBox(Me.icmb_FirstTime, 0)
                SetControlToComboBox(Me.icmb_Concentration, 0)
                SetControlToComboBox(Me.icmb_EachKind, 0)
                SetControlToComboBox(Me.icmb_ItakuRen, 0)
                SetControlToComboBox(Me.icmb_ILyouKasan, 0)
                SetTaiinKasanType(0)
                SetControlToComboBox(Me.icmb_NintiKasan, 0)
                SetControlToComboBox(Me.icmb_KoreishaKasan, 0)
                SetControlToComboBox(Me.icmb_Shyokibo, 0)
                SetControlToComboBox(Me.icmb_Nakayama, 0)
                SetControlToComboBox(Me.icmb_Zaitaku, 0)
                SetControlToComboBox(Me.icmb_Fukugo, 0)
                SetControlToComboBox(Me.icmb_Tercare, 0)
                SetControlToComboBox(Me.icmb_TuuinRen, 0)
                SetControlToComboBox(Me.icmb_Smbuild, 0)
                Me.btn_SetUser.Enabled = False
            Case 1
                ' Mode 1 depends on the offer kind from offerService. A value matching neither
                ' IsSeven nor Others leaves all combos and btn_SetUser unchanged.
                Dim invoiceOffer As InvoiceSevenOfferService.InvoiceSevenService = offerService.GetOffer()

                Select Case invoiceOffer
                    Case InvoiceSevenOfferService.InvoiceSevenService.IsSeven
                        ' Selected codes "1" to "4" in icmb_TtjgskytType123 give Concentration
                        ' state 3 and ManagementStandard a month-dependent state. Any other code,
                        ' including no selection, gives state 1 to all three combos.
                        If (Me.GetSelectedValue(Me.icmb_TtjgskytType123) = "1") _
                                      OrElse (Me.GetSelectedValue(Me.icmb_TtjgskytType123) = "2") _
                                      OrElse (Me.GetSelectedValue(Me.icmb_TtjgskytType123) = "3") _
                                      OrElse (Me.GetSelectedValue(Me.icmb_TtjgskytType123) = "4") Then

                            ' Year-month values compare in time order, so 202403 takes state 3
                            ' here and 202404 takes state 1.
                            If (idt_ServiceMonth.DominicalDate <= "202403") Then
                                SetControlToComboBox(Me.icmb_ManagementStandard, 3)
                            Else
                                SetControlToComboBox(Me.icmb_ManagementStandard, 1)
                            End If

                            SetControlToComboBox(Me.icmb_FirstTime, 1)
                            SetControlToComboBox(Me.icmb_Concentration, 3)

                        Else
                            SetControlToComboBox(Me.icmb_ManagementStandard, 1)
                            SetControlToComboBox(Me.icmb_FirstTime, 1)
                            SetControlToComboBox(Me.icmb_Concentration, 1)
                        End If
                        ' From here on the IsSeven branch depends only on the service month.
                        ' icmb_ItakuRen is not touched in this branch and keeps its earlier state.
                        SetControlToComboBox(Me.icmb_EachKind, 3)
                        SetControlToComboBox(Me.icmb_ILyouKasan, 1)
                        SetTaiinKasanType(1)
                        SetControlToComboBox(Me.icmb_NintiKasan, 3)
                        SetControlToComboBox(Me.icmb_KoreishaKasan, 3)
                        ' Shyokibo and Fukugo move to state 3 from 202104 onward: 202103 gives 1
                        ' and 202104 gives 3.
                        If (idt_ServiceMonth.DominicalDate > "202103") Then
                            SetControlToComboBox(Me.icmb_Shyokibo, 3)
                        Else
                            SetControlToComboBox(Me.icmb_Shyokibo, 1)
                        End If
                        SetControlToComboBox(Me.icmb_Nakayama, 1)
                        SetControlToComboBox(Me.icmb_Zaitaku, 1)
                        If (idt_ServiceMonth.DominicalDate > "202103") Then
                            SetControlToComboBox(Me.icmb_Fukugo, 3)
                        Else
                            SetControlToComboBox(Me.icmb_Fukugo, 1)
                        End If

                        ' Tercare, TuuinRen and Smbuild take state 3 up to their cutoff months
                        ' (201803, 202103 and 202403) and state 1 after them. This is the reverse
                        ' direction of Shyokibo and Fukugo.
                        If (idt_ServiceMonth.DominicalDate <= "201803") Then
                            SetControlToComboBox(Me.icmb_Tercare, 3)
                        Else
                            SetControlToComboBox(Me.icmb_Tercare, 1)
                        End If
                        If (idt_ServiceMonth.DominicalDate <= "202103") Then
                            SetControlToComboBox(Me.icmb_TuuinRen, 3)
                        Else
                            SetControlToComboBox(Me.icmb_TuuinRen, 1)
                        End If
                        If (idt_ServiceMonth.DominicalDate <= "202403") Then
                            SetControlToComboBox(Me.icmb_Smbuild, 3)
                        Else
                            SetControlToComboBox(Me.icmb_Smbuild, 1)
                        End If
                        ' Enabling SetUser here later keeps SetControlToCommitBtn from enabling
                        ' Commit.
                        Me.btn_SetUser.Enabled = True

                    ' The Others offer sets only FirstTime, Shyokibo, ItakuRen, Smbuild and
                    ' Nakayama. Every other combo keeps whatever state an earlier call gave it.
                    Case InvoiceSevenOfferService.InvoiceSevenService.Others

                        SetControlToComboBox(Me.icmb_FirstTime, 1)

                        ' For year-month values, >= "202104" is the same boundary as the >
                        ' "202103" used for Shyokibo in the IsSeven branch.
                        If idt_ServiceMonth.DominicalDate >= "202104" Then
                            SetControlToComboBox(Me.icmb_Shyokibo, 3)
                        Else
                            SetControlToComboBox(Me.icmb_Shyokibo, 1)
                        End If

                        If idt_ServiceMonth.DominicalDate <= "202103" Then
                            SetControlToComboBox(Me.icmb_ItakuRen, 3)
                        Else
                            SetControlToComboBox(Me.icmb_ItakuRen, 1)
                        End If

                        If idt_ServiceMonth.DominicalDate <= "202403" Then
                            SetControlToComboBox(Me.icmb_Smbuild, 3)
                        Else
                            SetControlToComboBox(Me.icmb_Smbuild, 1)
                        End If

                        ' Nakayama stays in state 3 through 202403. From 202404 it is 3 only when
                        ' icmb_NursingPreventionSupportExpense has code "1" selected, and 1
                        ' otherwise. That combo's list also switches at 202403 in
                        ' SetDataToOfficeSearchGroup.
                        If idt_ServiceMonth.DominicalDate <= "202403" Then
                            SetControlToComboBox(Me.icmb_Nakayama, 3)

                        ElseIf Me.GetSelectedValue(Me.icmb_NursingPreventionSupportExpense) = "1" Then
                            SetControlToComboBox(Me.icmb_Nakayama, 3)

                        Else
                            SetControlToComboBox(Me.icmb_Nakayama, 1)
                        End If

                        Me.btn_SetUser.Enabled = True

                End Select

            ' Mode 2 covers the same combos as mode 0 but puts every one into state 3, and it also
            ' disables SetUser.
            Case 2
                SetControlToComboBox(Me.icmb_ManagementStandard, 3)
                SetControlToComboBox(Me.icmb_FirstTime, 3)
                SetControlToComboBox(Me.icmb_Concentration, 3)
                SetControlToComboBox(Me.icmb_EachKind, 3)
                SetControlToComboBox(Me.icmb_ItakuRen, 3)

                Me.btn_SetUser.Enabled = False

                SetControlToComboBox(Me.icmb_ILyouKasan, 3)
                SetTaiinKasanType(3)
                SetControlToComboBox(Me.icmb_NintiKasan, 3)
                SetControlToComboBox(Me.icmb_KoreishaKasan, 3)
                SetControlToComboBox(Me.icmb_Shyokibo, 3)
                SetControlToComboBox(Me.icmb_Nakayama, 3)
                SetControlToComboBox(Me.icmb_Zaitaku, 3)
                SetControlToComboBox(Me.icmb_Fukugo, 3)
                SetControlToComboBox(Me.icmb_Tercare, 3)
                SetControlToComboBox(Me.icmb_TuuinRen, 3)
                SetControlToComboBox(Me.icmb_Smbuild, 3)

        End Select
        '[イベント定義] - 台帳作成用アイテム変更時イベント
        AddHandler icmb_ManagementStandard.SelectedIndexChanged, AddressOf icmb_ManagementStandard_SelectedIndexChanged
        AddHandler icmb_FirstTime.SelectedIndexChanged, AddressOf icmb_FirstTime_SelectedIndexChanged
        AddHandler icmb_EachKind.SelectedIndexChanged, AddressOf icmb_EachKind_SelectedIndexChanged
        AddHandler icmb_TaiinKasan.SelectedIndexChanged, AddressOf icmb_TaiinKasan_SelectedIndexChanged
    End Sub

    '<summary>過去ユーザー台帳初期化処理</summary>
    Private Sub SetControlToBeforeInvoiceSevenList(ByVal mode As Short)
        ' Mode 0 empties and disables the before grid, while mode 1 only re-enables it and keeps
        ' its rows. Other modes change neither, but the colours and count below are refreshed
        ' anyway.
        Select Case mode
            Case 0
                Me.spr_BeforeInvoiceSeven.Enabled = False
                Me.spr_BeforeInvoiceSeven.RowCount = 0
            Case 1
                Me.spr_BeforeInvoiceSeven.Enabled = True
        End Select
        'ForeColor設定(無効グレー/有効黒)
        SetForeColorToBeforeInvoiceSevenList()
        ' RowCount is read after the mode step, so mode 0 always shows a count of 0.
        SetDataToBeforeUserCount(Me.spr_BeforeInvoiceSeven.RowCount)
    End Sub

    '<summary>過去修正表示指定処理</summary>
    Private Sub SetControlToAfterInvoiceSevenList(ByVal mode As Short)
        ' Mode 0 empties and disables the after grid and clears and disables the Hyoji combo. Mode
        ' 1 re-enables the grid with its rows kept.
        Select Case mode
            Case 0
                Me.spr_AfterInvoiceSeven.Enabled = False
                Me.spr_AfterInvoiceSeven.RowCount = 0
                Me.icmb_Hyoji.SelectedIndex = -1
                Me.icmb_Hyoji.Enabled = False
            Case 1
                Me.spr_AfterInvoiceSeven.Enabled = True
                ' Hyoji is enabled only when the after grid has rows. With none, it is set to no
                ' selection and SetSelectedHyojiToControls is skipped.
                If Me.spr_AfterInvoiceSeven.RowCount = 0 Then
                    Me.icmb_Hyoji.Enabled = False
                    Me.icmb_Hyoji.SelectedIndex = -1
                Else
                    Me.icmb_Hyoji.Enabled = True
                    SetSelectedHyojiToControls()
                End If
        End Select
        '台帳件数表示設定
        SetDataToAfterUserCount(Me.spr_AfterInvoiceSeven.RowCount)
    End Sub

    '<summary>入力ボタン使用可能状況設定</summary>
    Private Sub SetControlToInputBtn(ByVal mode As Boolean)

        '検索用コンディション
        DateUtil.ToDominicalMonth(idt_ServiceMonth.JapaneseDate)

        ' btn_Input needs mode True, an enabled before grid and at least one selected row. An
        ' enabled grid with 5 rows and nothing selected leaves it disabled.
        Select Case mode
            Case False
                Me.btn_Input.Enabled = False
            Case True
                If Me.spr_BeforeInvoiceSeven.Enabled = False Then
                    Me.btn_Input.Enabled = False
                Else
                    If (Me.spr_BeforeInvoiceSeven.SelectedRows.Count > 0) AndAlso
                       (Me.spr_BeforeInvoiceSeven.RowCount <> 0) Then
                        Me.btn_Input.Enabled = True
                    Else
                        Me.btn_Input.Enabled = False
                    End If
                End If
        End Select
    End Sub

    '<summary>確定ボタン使用可能状況設定</summary>
    Private Sub SetControlToCommitBtn(ByVal mode As Boolean)
        ' Commit follows the same grid rules as Input and adds a check on btn_SetUser.
        Select Case mode
            Case False
                Me.btn_Commit.Enabled = False
            Case True
                If Me.spr_BeforeInvoiceSeven.Enabled = False Then
                    Me.btn_Commit.Enabled = False
                Else
                    If (Me.spr_BeforeInvoiceSeven.SelectedRows.Count > 0) AndAlso
                       (Me.spr_BeforeInvoiceSeven.RowCount <> 0) Then
                        ' Commit also requires SetUser to be disabled, so this has to run after
                        ' SetControlToUserSearchGroup has set SetUser for the current mode. Modes
                        ' 0 and 2 allow Commit, while mode 1 with an IsSeven or Others offer
                        ' blocks it.
                        If Me.btn_SetUser.Enabled = False Then
                            Me.btn_Commit.Enabled = True
                        Else
                            Me.btn_Commit.Enabled = False
                        End If
                    Else
                        Me.btn_Commit.Enabled = False
                    End If
                End If
        End Select
    End Sub

    '<summary>参照ボタン使用可能状況設定</summary>
    Private Sub SetControlToReferenceBtn(ByVal mode As Boolean)
        Select Case mode
            Case False
                Me.btn_Reference.Enabled = False
            Case True
                ' Reference depends only on the after grid: a selected row in a non-empty grid
                ' enables it.
                If (Me.spr_AfterInvoiceSeven.RowCount <> 0) AndAlso (Me.spr_AfterInvoiceSeven.SelectedRows.Count > 0) Then
                    Me.btn_Reference.Enabled = True
                Else
                    Me.btn_Reference.Enabled = False
                End If
        End Select
    End Sub

    '<summary>過去の台帳タブ制御</summary>
    Private Sub SetControlToTabInvoceSevenBefore(ByVal mode As Boolean)
        ' tabBeforeDispMode is kept in step with tab_Before.Enabled and with its black or grey
        ' text.
        Select Case mode
            Case True
                Me.tab_Before.ForeColor = Color.Black
                Me.tab_Before.Enabled = True
                Me.tabBeforeDispMode = True
            Case False
                Me.tab_Before.ForeColor = Color.Gray
                Me.tab_Before.Enabled = False
                Me.tabBeforeDispMode = False
        End Select
    End Sub

    '<summary>過去の台帳の背景色(チェックON)設定</summary>
    Private Sub SetCheckBackColorToBeforeInvoiceSevenList(ByVal row As Integer)
        Dim isChecked As Boolean = False
        Dim checkColor As Color
        ' Column 0 holds the check state, and a Nothing cell value converts to False, meaning
        ' unchecked.
        If CType(Me.spr_BeforeInvoiceSeven.Rows(row).Cells(0).Value, Boolean) Then
            isChecked = True
        End If
        '選択行の場合は変更なし
        If Me.spr_BeforeInvoiceSeven.Rows(row).DefaultCellStyle.BackColor.GetHashCode = Color.FromArgb(255, 199, 60).GetHashCode Then
            ' A row painted in the selection orange (255,199,60) keeps that colour.
            ' SetSelectBackColorToBeforeInvoiceSevenList applies its check colour once it stops
            ' being the active row.
            Exit Sub
        End If
        'チェックON
        If isChecked Then
            '偶数行/奇数行
            If (row Mod 2) = 0 Then
                ' Checked rows alternate by zero-based index. Even rows such as 0 or 2 get the
                ' lighter blue (220,230,255), and odd rows such as 1 or 3 get the darker blue
                ' (180,200,255).
                checkColor = Color.FromArgb(220, 230, 255)
            Else
                checkColor = Color.FromArgb(180, 200, 255)
            End If
            Me.spr_BeforeInvoiceSeven.Rows(row).DefaultCellStyle.BackColor = checkColor
            'チェックOFF
        Else
            ' Nothing sets an empty Color, so the row falls back to the grid's own background.
            Me.spr_BeforeInvoiceSeven.Rows(row).DefaultCellStyle.BackColor = Nothing
        End If
    End Sub

    '<summary>過去の台帳の背景色(選択)設定</summary>
    Private Sub SetSelectBackColorToBeforeInvoiceSevenList(ByVal row As Integer)
        Dim isChecked As Boolean = False
        Dim checkColor As Color
        ' Nothing is painted when the grid is empty or disabled, which matches mode 0 of
        ' SetControlToBeforeInvoiceSevenList.
        If Me.spr_BeforeInvoiceSeven.RowCount > 0 AndAlso Me.spr_BeforeInvoiceSeven.Enabled Then
            '新しい行
            '選択行背景色
            checkColor = Color.FromArgb(255, 199, 60)
            ' The new row is painted orange before the old row is restored. When both are the same
            ' row the restore is skipped, so the row stays orange.
            Me.spr_BeforeInvoiceSeven.Rows(row).DefaultCellStyle.BackColor = checkColor
            '古い行
            If Me.beforeInvoiceSevenActiveRow <> row AndAlso Me.beforeInvoiceSevenActiveRow <= Me.spr_BeforeInvoiceSeven.RowCount - 1 Then
                If CType(Me.spr_BeforeInvoiceSeven.Rows(Me.beforeInvoiceSevenActiveRow).Cells(0).Value, Boolean) Then
                    isChecked = True
                End If
                'チェックON
                If isChecked Then
                    '偶数行/奇数行
                    If (Me.beforeInvoiceSevenActiveRow Mod 2) = 0 Then
                        checkColor = Color.FromArgb(220, 230, 255)
                    Else
                        checkColor = Color.FromArgb(180, 200, 255)
                    End If
                    Me.spr_BeforeInvoiceSeven.Rows(Me.beforeInvoiceSevenActiveRow).DefaultCellStyle.BackColor = checkColor
                    'チェックOFF
                Else
                    Me.spr_BeforeInvoiceSeven.Rows(Me.beforeInvoiceSevenActiveRow).DefaultCellStyle.BackColor = Nothing
                End If
            End If
        End If
    End Sub

    '<summary>過去処理台帳ForeColor設定</summary>
    Private Sub SetForeColorToBeforeInvoiceSevenList(ByVal creationUsers As System.Collections.IList)
        ' An empty list does nothing, not even the count refresh at the end.
        If creationUsers.Count > 0 Then

            For i As Integer = 0 To Me.spr_BeforeInvoiceSeven.RowCount - 1
                ' Column 7 holds each row's InvoiceSevenCreationUser. A row matches a list entry
                ' only when the insured number and the insurance number are both equal.
                Dim EditStateCell = CType(Me.spr_BeforeInvoiceSeven.Rows(i).Cells(7).Value, InvoiceSevenCreationUser)

                For Each creationUser As InvoiceSevenCreationUser In creationUsers
                    If creationUser.GetInsuredNo().Equals(EditStateCell.GetInsuredNo) AndAlso
                       creationUser.GetInsuranceNo().Equals(EditStateCell.GetInsuranceNo) Then
                        ' On a match, columns 1 to 6 turn red at cell level and column 0 keeps its
                        ' colour. Every row is compared with every list entry, so the work grows
                        ' with rows times entries.
                        For j As Integer = 1 To 6
                            Me.spr_BeforeInvoiceSeven.Rows(i).Cells(j).Style.ForeColor = Color.Red
                        Next j
                    End If
                Next creationUser
            Next i
            SetDataToBeforeUserCount(Me.spr_BeforeInvoiceSeven.RowCount)
        End If
    End Sub

    '<summary>過去処理台帳ForeColor設定</summary>
    Private Sub SetForeColorToBeforeInvoiceSevenList()
        ' Only the column defaults for columns 0 to 6 are set, black when the grid is enabled and
        ' grey when it is not. Cell-level colours, such as the red from the other overload, are
        ' not reset here.
        Dim beforeCellColor As Color = Nothing
        If Me.spr_BeforeInvoiceSeven.Enabled Then
            beforeCellColor = Color.Black
        Else
            beforeCellColor = Color.Gray
        End If
        Me.spr_BeforeInvoiceSeven.Columns(0).DefaultCellStyle.ForeColor = beforeCellColor
        Me.spr_BeforeInvoiceSeven.Columns(1).DefaultCellStyle.ForeColor = beforeCellColor
        Me.spr_BeforeInvoiceSeven.Columns(2).DefaultCellStyle.ForeColor = beforeCellColor
        Me.spr_BeforeInvoiceSeven.Columns(3).DefaultCellStyle.ForeColor = beforeCellColor
        Me.spr_BeforeInvoiceSeven.Columns(4).DefaultCellStyle.ForeColor = beforeCellColor
        Me.spr_BeforeInvoiceSeven.Columns(5).DefaultCellStyle.ForeColor = beforeCellColor
        Me.spr_BeforeInvoiceSeven.Columns(6).DefaultCellStyle.ForeColor = beforeCellColor
    End Sub

    '<summary>台帳件数タイトル設定</summary>
    Private Sub SetDataToCountTitle()
        Dim userCountTitle As String
        ' resultInvoiceSeven picks the count label: True gives the statement-created title and
        ' False the sent-file title.
        If resultInvoiceSeven Then
            userCountTitle = "明細書作成済件数："
        Else
            userCountTitle = "送付ファイル作成済件数："
        End If
        Me.lbl_Kensu.Text = userCountTitle
    End Sub

    '<summary>年月検索コントロール制御</summary>
    Private Sub SetDataToServiceMonthGroup()
        ' SetDataToOfficeSearchGroup and SetControlToUserSearchGroup read this control's
        ' DominicalDate. Their lists and states therefore follow whatever month it holds when they
        ' run.
        UIDateUtil.SetOfferMonth(Me.idt_ServiceMonth)
    End Sub

    '<summary>事業所検索グループコンボボックス初期化処理</summary>
    Private Sub SetDataToOfficeSearchGroup()

        ' Each combo below is cleared and refilled from a DataController list. Items.Add returns
        ' the new item's index and the code goes into SubItems under that same index, so name and
        ' code stay paired by position.
        Dim _dataController As New Controller.Benefit.DataController()

        '在宅復帰率加算
        Me.icmb_HomeNursingSupportExpense.Clear()
        Dim ssCommon As System.Collections.IList = Nothing
        ' The month chooses between two lists for three combos. HomeNursingSupportExpense and
        ' TtjgskytType123 switch after 202103, and NursingPreventionSupportExpense switches after
        ' 202403. For example, 202104 gets the 4 and R0304 lists but still the before-202403
        ' support list.
        If idt_ServiceMonth.DominicalDate <= "202103" Then
            ssCommon = _dataController.GetHomeNursingSupportExpense3
        Else
            ssCommon = _dataController.GetHomeNursingSupportExpense4
        End If

        For Each wCodeName As Business.ControlMaster.TO.CodeName In ssCommon
            Dim addCount = icmb_HomeNursingSupportExpense.Items.Add(wCodeName.GetName)
            icmb_HomeNursingSupportExpense.SubItems.Add(addCount, wCodeName.GetCode)
        Next

        '特別地域加算
        Me.icmb_SpecialRegionValue.Clear()
        ' SpecialRegionValue, SyokiboOfficeType and TtjgskytType are each filled from a separate
        ' GetAddition call.
        Dim specialArealist As System.Collections.IList = _dataController.GetAddition

        For Each wCodeName As Business.ControlMaster.TO.CodeName In specialArealist
            Dim addCount = icmb_SpecialRegionValue.Items.Add(wCodeName.GetName)
            icmb_SpecialRegionValue.SubItems.Add(addCount, wCodeName.GetCode)
        Next

        Me.icmb_SyokiboOfficeType.Clear()
        Dim syokiBOfficeTypeList As System.Collections.IList = _dataController.GetAddition
        For Each wCodeName As Business.ControlMaster.TO.CodeName In syokiBOfficeTypeList
            Dim addCount = icmb_SyokiboOfficeType.Items.Add(wCodeName.GetName)
            icmb_SyokiboOfficeType.SubItems.Add(addCount, wCodeName.GetCode)
        Next

        '地域区分
        Me.icmb_TtjgskytType.Clear()

        Dim physicalRestraintList_5 As System.Collections.IList = _dataController.GetAddition

        For Each wCodeName As Business.ControlMaster.TO.CodeName In physicalRestraintList_5

            Dim addCount = icmb_TtjgskytType.Items.Add(wCodeName.GetName)
            icmb_TtjgskytType.SubItems.Add(addCount, wCodeName.GetCode)

        Next wCodeName

        Me.icmb_TtjgskytType123.Clear()
        Dim tokuteiCodeList As System.Collections.IList

        If idt_ServiceMonth.DominicalDate <= "202103" Then
            tokuteiCodeList = _dataController.GetTokuteiCode_R0303
        Else
            tokuteiCodeList = _dataController.GetTokuteiCode_R0304
        End If

        ' The selection in this combo is what SetControlToUserSearchGroup tests against "1" to "4"
        ' in its IsSeven branch.
        For Each wCodeName As Business.ControlMaster.TO.CodeName In tokuteiCodeList
            Dim addCount = icmb_TtjgskytType123.Items.Add(wCodeName.GetName)
            icmb_TtjgskytType123.SubItems.Add(addCount, wCodeName.GetCode)
        Next

        Me.icmb_EldabuNotadmini.Clear()
        ' EldabuNotadmini and WorkNotPlan are both filled from GetSubtraction, each with its own
        ' call.
        Dim eldabuList As System.Collections.IList = _dataController.GetSubtraction
        For Each wCodeName As Business.ControlMaster.TO.CodeName In eldabuList
            Dim addCount = icmb_EldabuNotadmini.Items.Add(wCodeName.GetName)
            icmb_EldabuNotadmini.SubItems.Add(addCount, wCodeName.GetCode)
        Next

        Me.icmb_WorkNotPlan.Clear()
        Dim notPjobList As System.Collections.IList = _dataController.GetSubtraction
        For Each wCodeName As Business.ControlMaster.TO.CodeName In notPjobList
            Dim addCount = icmb_WorkNotPlan.Items.Add(wCodeName.GetName)
            icmb_WorkNotPlan.SubItems.Add(addCount, wCodeName.GetCode)
        Next

        Me.icmb_NursingPreventionSupportExpense.Clear()
        Dim npSupportExpenseList As System.Collections.IList

        If idt_ServiceMonth.DominicalDate <= "202403" Then
            npSupportExpenseList = _dataController.GetNPSupportExpenseCodeBeFor202403
        Else
            npSupportExpenseList = _dataController.GetNPSupportExpenseCodeAft202403
        End If

        ' The selection here feeds the Nakayama rule in the Others branch of
        ' SetControlToUserSearchGroup, which tests for "1".
        For Each wCodeName As Business.ControlMaster.TO.CodeName In npSupportExpenseList
            Dim addCount = icmb_NursingPreventionSupportExpense.Items.Add(wCodeName.GetName)
            icmb_NursingPreventionSupportExpense.SubItems.Add(addCount, wCodeName.GetCode)
        Next
    End Sub

End Class
End Namespace
