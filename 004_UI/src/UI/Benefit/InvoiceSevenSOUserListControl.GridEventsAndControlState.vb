' Handles grid, tab and key events for the screen's condition, before and after lists, and sets
' the enabled state, colours, counts and rows of its controls. A click or mouse-down on the
' condition or before list first recolours the row by its tick in column 0. It then paints the row
' in the selection colour and restores the previously active row, whose index is kept in the
' shared active-row fields. Those fields are written only after the repaint, because the restore
' step reads the old value. Ticking a before-list row commits the edit at once, so
' CellValueChanged rechecks the row against the area price master through InvoiceSevenSOController
' and recounts ticked users. The SetControlTo routines switch buttons, tabs and lists by a mode
' argument, and the SetDataTo routines fill the lists for the month in idt_ServiceMonth.
Imports Business.Benefit.TO
Imports Controller.Benefit

Namespace UI.Benefit
Partial Public Class InvoiceSevenSOUserListControl
    Inherits System.Windows.Forms.Form
    Implements IMenuClosingHandler

#Region "Declaration"

    '一覧のアクティブ行を表す変数（キーダウン、ボタンダウンの振る舞いを変えるため）

    ''帳票共通

#End Region

#Region "スプレッドイベント"
    '----------------------------------------------------------------
    'スプレッドイベント
    '----------------------------------------------------------------

    Private Sub spr_BeforeInvoiceSevenSO_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_BeforeInvoiceSevenSO.CellClick

        ' Header clicks report RowIndex -1 and are ignored; any other click selects the clicked
        ' row's first cell before the remaining checks.
        If e.RowIndex = -1 Then
            Return
        Else
            spr_BeforeInvoiceSevenSO.Rows(e.RowIndex).Cells(0).Selected = True
        End If

        '行なし

        If spr_BeforeInvoiceSevenSO.RowCount = 0 Then

            Return

        End If

        ' Only clicks in the checkbox column go on to recolour and highlight; clicks in other
        ' columns stop after the first-cell selection.
        If e.ColumnIndex <> 0 Then
            Return
        End If


        Dim row As Integer = e.RowIndex

        '-----------------------------------------------
        'マウスクリック ①
        '選択チェック時、色を付けるAction 
        '-----------------------------------------------
        Call SetCheckBackColorToBeforeInvoiceSevenSOList(e.RowIndex)


        '-----------------------------------------------
        'マウスクリック ②
        '選択状態に色を付けるAction
        '-----------------------------------------------
        Call SetSelectBackColorToBeforeInvoiceSevenSOList(e.RowIndex)

        ' Stored only after SetSelectBackColorToBeforeInvoiceSevenSOList has run, because that
        ' routine compares this field with the new row to find the old highlighted row and restore
        ' its colour.
        beforeInvoiceSevenSOActiveRow = e.RowIndex


    End Sub

    ''' <summary>
    ''' A checkbox cell stays dirty until focus leaves it; committing on every change makes
    ''' CellValueChanged fire straight away, so a tick is validated and counted as soon as it is
    ''' clicked.
    ''' </summary>
    Private Sub spr_BeforeInvoiceSevenSO_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles spr_BeforeInvoiceSevenSO.CurrentCellDirtyStateChanged

        If Me.spr_BeforeInvoiceSevenSO.IsCurrentCellDirty = True Then
            Me.spr_BeforeInvoiceSevenSO.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If

    End Sub

    ''' <summary>
    ''' Runs after each committed change. For column 0 it revalidates the tick and recolours the
    ''' row, then recounts ticked rows across the whole list.
    ''' </summary>
    Private Sub spr_BeforeInvoiceSevenSO_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_BeforeInvoiceSevenSO.CellValueChanged


        '行なし
        If spr_BeforeInvoiceSevenSO.RowCount = 0 Then

            Return

        End If

        'ヘッダー
        If e.RowIndex = -1 Then

            Return

        End If

        If e.ColumnIndex <> 0 Then

            Return

        End If

        Dim row As Integer = e.RowIndex

        '-----------------------------------------------
        '選択チェック時、色を付けるAction 
        '-----------------------------------------------
        Call SetCheckBackColorToBeforeInvoiceSevenSOList(e.RowIndex)

        '選択ユーザー数
        Call SetDataToBeforeUserCount(spr_BeforeInvoiceSevenSO.RowCount)

    End Sub

    ''' <summary>
    ''' Repeats the recolour-and-highlight sequence on mouse-down for any column of a data row.
    ''' Right-button presses leave the highlight and the active row unchanged.
    ''' </summary>
    Private Sub spr_BeforeInvoiceSevenSO_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles spr_BeforeInvoiceSevenSO.CellMouseDown

        If e.RowIndex = -1 Then
            Return
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Return
        End If

        '行なし
        If spr_BeforeInvoiceSevenSO.RowCount = 0 Then

            Return

        End If

        '-----------------------------------------------
        'マウスクリック ①
        '選択チェック時、色を付けるAction 
        '-----------------------------------------------
        Call SetCheckBackColorToBeforeInvoiceSevenSOList(e.RowIndex)

        '-----------------------------------------------
        'マウスクリック ②
        '選択状態に色を付けるAction
        '-----------------------------------------------
        Call SetSelectBackColorToBeforeInvoiceSevenSOList(e.RowIndex)

        beforeInvoiceSevenSOActiveRow = e.RowIndex


    End Sub

    ''' <summary>
    ''' Any key-down whose key code is V is marked handled, regardless of modifiers, which includes
    ''' Ctrl+V.
    ''' </summary>
    Private Sub spr_BeforeInvoiceSevenSO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles spr_BeforeInvoiceSevenSO.KeyDown

        'CTRL+V　－－＞　キャンセル

        If e.KeyCode = Keys.V Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Double-clicking a data cell starts input for the row only while btn_Input is enabled, so the
    ''' rules that enable the button also govern the double-click.
    ''' </summary>
    Private Sub spr_BeforeInvoiceSevenSO_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_BeforeInvoiceSevenSO.CellDoubleClick

        If e.RowIndex = -1 Then
            Return
        Else
            spr_BeforeInvoiceSevenSO.Rows(e.RowIndex).Cells(0).Selected = True
        End If

        ' Column 0 belongs to the checkbox toggle and -1 is the row header, so neither starts
        ' input.
        If e.ColumnIndex = 0 Or e.ColumnIndex = -1 Then

            Return

        Else

            If btn_Input.Enabled Then
                '入力
                Call DoInput()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Keyboard navigation moves the selected row without a click event, so the highlight and
    ''' active row follow the first selected row here. The tick colour is not rechecked on this
    ''' path.
    ''' </summary>
    Private Sub spr_BeforeInvoiceSevenSO_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles spr_BeforeInvoiceSevenSO.KeyUp

        If spr_BeforeInvoiceSevenSO.SelectedRows.Count > 0 Then

            Dim row As Integer = spr_BeforeInvoiceSevenSO.SelectedRows(0).Index

            '-----------------------------------------------
            '選択状態に色を付けるAction 
            '-----------------------------------------------
            Call SetSelectBackColorToBeforeInvoiceSevenSOList(row)

            beforeInvoiceSevenSOActiveRow = row

        End If

    End Sub


    ''' <summary>
    ''' Any data row of the after list opens the reference view on double-click when btn_Reference
    ''' is enabled, with no column filter.
    ''' </summary>
    Private Sub spr_AfterInvoiceSevenSO_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_AfterInvoiceSevenSO.CellDoubleClick

        If e.RowIndex = -1 Then
            Return
        Else
            spr_AfterInvoiceSevenSO.Rows(e.RowIndex).Cells(0).Selected = True
        End If

        If btn_Reference.Enabled Then
            '表示
            Call DoReference()
        End If

    End Sub


    Private Sub tab_InvoiceSeven_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tab_InvoiceSevenSO.SelectedIndexChanged
        ' Runs the tab-switch logic, then reloads both grids' scroll bars on every tab change.
        DoInvoiceSevenSOTabSelectedIndexChanged()

        'タブを選択する度に再描画
        spr_BeforeInvoiceSevenSO_ScrollBar_Load(spr_BeforeInvoiceSevenSO)
        spr_AfterInvoiceSevenSO_ScrollBar_Load(spr_AfterInvoiceSevenSO)

    End Sub

    Private Sub tab_InvoiceSeven_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tab_InvoiceSevenSO.Selecting

        ' While tabBeforeDispMode is False, moving to page index 0 is cancelled; every other
        ' index, or any index when the flag is True, is allowed.
        ' SetControlToTabInvoceSevenSOBefore sets the flag together with tab_Before's Enabled
        ' state.
        If tabBeforeDispMode = False Then

            If (e.TabPageIndex = 0) Then

                e.Cancel = True

            Else

                e.Cancel = False

            End If

        Else

            e.Cancel = False

        End If


    End Sub

    Private Sub spr_ConditionInvoiceSevenSO_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_ConditionInvoiceSevenSO.CellClick

        If e.RowIndex = -1 Then
            Return
        Else
            spr_ConditionInvoiceSevenSO.Rows(e.RowIndex).Cells(0).Selected = True
        End If

        If spr_ConditionInvoiceSevenSO.RowCount = 0 Then
            Return
        End If


        ' A click in column 0 recolours the row by its tick, highlights it and records it as the
        ' active row. Clicks in other columns only get the first-cell selection.
        If e.ColumnIndex = 0 Then

            '-----------------------------------------------
            'マウスクリック ②　 BackColor処理
            '選択状態に色を付けるAction
            '-----------------------------------------------
            Call SetCheckBackColorToConditionInvoiceSevenSOList(e.RowIndex)
            Call SetSelectBackColorToConditionInvoiceSevenSOList(e.RowIndex)

            conditionInvoiceSevenSOActiveRow = e.RowIndex

        End If

    End Sub

    Private Sub spr_ConditionInvoiceSevenSO_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles spr_ConditionInvoiceSevenSO.CellMouseDown

        ' Mouse-down in any column of a data row repeats the recolour-and-highlight sequence;
        ' header rows and the right button are skipped.
        If e.RowIndex = -1 Then

            Return
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

            Return
        End If

        If spr_ConditionInvoiceSevenSO.RowCount = 0 Then
            Return
        End If


        '-----------------------------------------------
        'マウスクリック ②　 BackColor処理
        '選択状態に色を付けるAction
        '-----------------------------------------------
        Call SetCheckBackColorToConditionInvoiceSevenSOList(e.RowIndex)
        Call SetSelectBackColorToConditionInvoiceSevenSOList(e.RowIndex)

        conditionInvoiceSevenSOActiveRow = e.RowIndex


    End Sub

    Private Sub spr_ConditionInvoiceSevenSO_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles spr_ConditionInvoiceSevenSO.CurrentCellDirtyStateChanged

        ' Commits the checkbox edit at once so CellValueChanged is raised without waiting for
        ' focus to leave the cell.
        If Me.spr_ConditionInvoiceSevenSO.IsCurrentCellDirty = True Then
            Me.spr_ConditionInvoiceSevenSO.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If

    End Sub

    Private Sub spr_ConditionInvoiceSevenSO_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_ConditionInvoiceSevenSO.CellValueChanged

        ' For this list, tick colouring comes from the click and mouse-down handlers. A column 0
        ' change here runs no recolour or count.
        If spr_ConditionInvoiceSevenSO.RowCount = 0 Then

            Return

        ElseIf e.RowIndex = -1 Then

            Return

        End If

        If e.ColumnIndex = 0 Then
        End If

    End Sub

    Private Sub spr_ConditionInvoiceSevenSO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles spr_ConditionInvoiceSevenSO.KeyDown

        ' Any V key press is marked handled whatever the modifiers, which covers Ctrl+V.
        If e.KeyCode = Keys.V Then

            e.Handled = True

        End If

    End Sub

    Private Sub spr_ConditionInvoiceSevenSO_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles spr_ConditionInvoiceSevenSO.KeyUp

        ' Moves the highlight and the active row to the first selected row after keyboard
        ' navigation.
        If spr_ConditionInvoiceSevenSO.SelectedRows.Count > 0 Then

            '-----------------------------------------------
            'キーダウン　 BackColor処理
            '選択状態に色を付けるAction
            '-----------------------------------------------
            Call SetSelectBackColorToConditionInvoiceSevenSOList(spr_ConditionInvoiceSevenSO.SelectedRows(0).Index)

            conditionInvoiceSevenSOActiveRow = spr_ConditionInvoiceSevenSO.SelectedRows(0).Index

        End If

    End Sub

#End Region

#Region "コントロール制御"
    '----------------------------------------------------------------
    'スプレットコントロール制御サブルーチン
    '----------------------------------------------------------------

    Private Sub SetControlToToolbar(ByVal mode As Short)

        ' Mode 0 disables all five toolbar buttons; mode 1 enables only New and Open. Any other
        ' value leaves the buttons as they are.
        Select Case mode
            Case 0
                tlb_btn_New.Enabled = False
                tlb_btn_Open.Enabled = False
                tlb_btn_Delete.Enabled = False
                tlb_btn_Print.Enabled = False
                tlb_btn_BatchPrint.Enabled = False

            Case 1
                tlb_btn_New.Enabled = True
                tlb_btn_Open.Enabled = True
                tlb_btn_Delete.Enabled = False
                tlb_btn_Print.Enabled = False
                tlb_btn_BatchPrint.Enabled = False
        End Select

    End Sub

    Private Sub SetControlToToolbarBySpreadActiveRow()
        ' With no selected row in the after list the toolbar falls back to mode 1. Otherwise Print
        ' and BatchPrint are enabled and Delete follows resultInvoiceSevenSO, while New and Open
        ' keep their current state.
        If spr_AfterInvoiceSevenSO.SelectedRows.Count <= 0 Then

            '取得データなし
            Call SetControlToToolbar(1)

            Exit Sub
        End If

        If spr_AfterInvoiceSevenSO.RowCount > 0 Then

            If spr_AfterInvoiceSevenSO.SelectedRows.Count > 0 Then


                If resultInvoiceSevenSO Then

                    tlb_btn_Delete.Enabled = True
                    tlb_btn_Print.Enabled = True
                    tlb_btn_BatchPrint.Enabled = True

                Else

                    tlb_btn_Delete.Enabled = False
                    tlb_btn_Print.Enabled = True
                    tlb_btn_BatchPrint.Enabled = True

                End If

            End If

        End If
        Return
    End Sub


    Private Sub SetControlToServiceMonthGroup(ByVal mode As Short)
        ' Mode 0 unlocks the month entry and its set button, hides reset and focuses the month
        ' field. Mode 1 locks the month and shows reset instead. SetControlToSetServiceCodeBtn
        ' reads btn_SetServiceMonth.Enabled, so the service code button can only be enabled after
        ' mode 1. Label colours are refreshed for either mode.
        Select Case mode
            Case 0

                idt_ServiceMonth.Enabled = True
                btn_SetServiceMonth.Visible = True
                btn_SetServiceMonth.Enabled = True

                btn_Reset.Visible = False
                btn_Reset.Enabled = False

                idt_ServiceMonth.Focus()

            Case 1

                idt_ServiceMonth.Enabled = False
                btn_SetServiceMonth.Visible = False
                btn_SetServiceMonth.Enabled = False

                btn_Reset.Visible = True
                btn_Reset.Enabled = True

        End Select

        SetLabelColor()

    End Sub

    Private Sub SetControlToConditionInvoiceSevenSOList(ByVal mode As Short)
        ' Mode 0 disables the list and drops every row; mode 1 only re-enables it and keeps the
        ' rows it has. Column text colours then follow the Enabled state.
        Select Case mode
            Case 0
                spr_ConditionInvoiceSevenSO.Enabled = False
                spr_ConditionInvoiceSevenSO.RowCount = 0

            Case 1
                spr_ConditionInvoiceSevenSO.Enabled = True
        End Select

        'スプレットヘッダーの色制御
        Call SetForeColorToConditionInvoiceSevenSOList()

    End Sub

    Private Sub SetControlToBeforeInvoiceSevenSOList(ByVal mode As Short)

        ' Same as the condition list, with the ticked-user label recounted at the end. After mode
        ' 0 the count is 0, so the label reads 0／0 名 padded to 11 characters.
        Select Case mode
            Case 0
                spr_BeforeInvoiceSevenSO.Enabled = False
                spr_BeforeInvoiceSevenSO.RowCount = 0

            Case 1
                spr_BeforeInvoiceSevenSO.Enabled = True


        End Select


        'スプレットヘッダーの色制御
        Call SetForeColorToBeforeInvoiceSevenSOList()

        Call SetDataToBeforeUserCount(spr_BeforeInvoiceSevenSO.RowCount)

    End Sub


    Private Sub SetControlToAfterInvoiceSevenSOList(ByVal mode As Short)

        ' Mode 0 empties the after list and clears and disables the display combo. Mode 1 enables
        ' the list; the combo is enabled with its first entry selected only when rows exist,
        ' otherwise it stays cleared and disabled. The count label is refreshed for either mode.
        Select Case mode
            Case 0
                spr_AfterInvoiceSevenSO.Enabled = False

                spr_AfterInvoiceSevenSO.RowCount = 0


                icmb_Hyoji.SelectedIndex = -1

                icmb_Hyoji.Enabled = False

            Case 1
                spr_AfterInvoiceSevenSO.Enabled = True


                If spr_AfterInvoiceSevenSO.RowCount = 0 Then

                    icmb_Hyoji.SelectedIndex = -1

                    icmb_Hyoji.Enabled = False
                Else


                    icmb_Hyoji.SelectedIndex = 0

                    icmb_Hyoji.Enabled = True

                End If

        End Select


        Call SetDataToAfterUserCount(spr_AfterInvoiceSevenSO.RowCount)

    End Sub

    Private Sub SetControlToSetServiceCodeBtn(ByVal mode As Boolean)

        ' True stands for the enabling mode; Case Else covers False.
        Const TORIATSUKAI_U As Boolean = True

        ' True enables btn_SetServiceCode only when the condition list is enabled, has rows and a
        ' selected row, and the month has been fixed so btn_SetServiceMonth is disabled. False
        ' disables both the list and the button.
        Select Case mode
            Case TORIATSUKAI_U

                If spr_ConditionInvoiceSevenSO.Enabled = False Then
                    btn_SetServiceCode.Enabled = False

                    Exit Sub
                End If

                'サービスコード一覧行選択
                If spr_ConditionInvoiceSevenSO.SelectedRows.Count > 0 AndAlso spr_ConditionInvoiceSevenSO.RowCount <> 0 Then

                    If btn_SetServiceMonth.Enabled = False Then
                        btn_SetServiceCode.Enabled = True
                    Else
                        btn_SetServiceCode.Enabled = False
                    End If

                Else

                    btn_SetServiceCode.Enabled = False

                End If

            Case Else

                spr_ConditionInvoiceSevenSO.Enabled = False
                btn_SetServiceCode.Enabled = False

        End Select

    End Sub

    Private Sub SetControlToInputBtn(ByVal mode As Boolean)

        Const TORIATSUKAI_U As Boolean = True

        Dim serviceMonth As String = Util.DateUtil.ToDominicalMonth(idt_ServiceMonth.JapaneseDate)

        ' True enables btn_Input only for an enabled, non-empty before list that has a selected
        ' row; False disables the button.
        Select Case mode
            Case TORIATSUKAI_U
                If spr_BeforeInvoiceSevenSO.Enabled = False Then

                    btn_Input.Enabled = False

                    Exit Sub
                End If

                '請求書情報一覧行選択
                If spr_BeforeInvoiceSevenSO.RowCount <> 0 AndAlso spr_BeforeInvoiceSevenSO.SelectedRows.Count > 0 Then

                    btn_Input.Enabled = True

                Else

                    btn_Input.Enabled = False

                End If

            Case Else
                btn_Input.Enabled = False

        End Select

    End Sub

    Private Sub SetControlToCommitBtn(ByVal mode As Boolean)

        Const TORIATSUKAI_U As Boolean = True

        ' True enables btn_Commit for an enabled, non-empty before list with a selected row, but
        ' only while btn_SetServiceCode is disabled. SetControlToSetServiceCodeBtn must therefore
        ' run first for the result to match the current state. False disables both the before list
        ' and the button.
        Select Case mode
            Case TORIATSUKAI_U

                If spr_BeforeInvoiceSevenSO.Enabled = False Then
                    btn_Commit.Enabled = False

                    Exit Sub
                End If

                '行選択制御
                If spr_BeforeInvoiceSevenSO.RowCount <> 0 AndAlso spr_BeforeInvoiceSevenSO.SelectedRows.Count > 0 Then

                    If btn_SetServiceCode.Enabled = False Then
                        btn_Commit.Enabled = True
                    Else
                        btn_Commit.Enabled = False
                    End If


                Else

                    btn_Commit.Enabled = False

                End If

            Case Else

                spr_BeforeInvoiceSevenSO.Enabled = False
                btn_Commit.Enabled = False

        End Select

    End Sub

    Private Sub SetControlToReferenceBtn(ByVal mode As Boolean)

        Const TORIATSUKAI_U As Boolean = True

        ' True enables btn_Reference only when the after list has rows and a selected row; False
        ' disables it.
        Select Case mode
            Case TORIATSUKAI_U

                '行選択制御
                If spr_AfterInvoiceSevenSO.RowCount <> 0 AndAlso spr_AfterInvoiceSevenSO.SelectedRows.Count > 0 Then
                    btn_Reference.Enabled = True
                Else
                    btn_Reference.Enabled = False
                End If

            Case Else
                btn_Reference.Enabled = False

        End Select

    End Sub

    Private Sub SetControlToTabInvoceSevenSOBefore(ByVal mode As Boolean)

        Const TORIATSUKAI_U As Boolean = True

        ' The first tab's colour, Enabled state and tabBeforeDispMode change together. The
        ' Selecting handler reads that flag to block entry to page 0.
        Select Case mode

            Case TORIATSUKAI_U
                tab_Before.ForeColor = Color.Black
                tab_Before.Enabled = True
                tabBeforeDispMode = True

            Case Else
                tab_Before.ForeColor = Color.Gray
                tab_Before.Enabled = False
                tabBeforeDispMode = False

        End Select

    End Sub

    ''' <summary>
    ''' Gives a condition row its tick colour. Ticked rows alternate by index, with even rows
    ''' (220,230,255) and odd rows (180,200,255); unticked rows get an empty Color, so the grid's
    ''' default applies. Example: ticking row 3 gives 3 Mod 2 = 1, the darker (180,200,255).
    ''' </summary>
    Private Sub SetCheckBackColorToConditionInvoiceSevenSOList(ByVal row As Integer)

        '-----------------------------------------------
        'マウスクリック ①
        '選択チェック時、色を付けるAction 
        '------------------------------------------------

        Dim CheckFlg As Boolean = False

        ' An unset checkbox value converts to False through CBool, so a row that was never touched
        ' counts as unticked.
        If CBool(spr_ConditionInvoiceSevenSO.Rows(row).Cells(0).Value) = True Then

            '請求情報作成済
            '背景色をクリアして選択状態をセットする
            CheckFlg = True

        End If


        ' A row already in the selection colour keeps it, so changing a tick does not remove the
        ' highlight. SetSelectBackColorToConditionInvoiceSevenSOList applies the tick colour once
        ' another row becomes active.
        If spr_ConditionInvoiceSevenSO.Rows(row).DefaultCellStyle.BackColor.GetHashCode = Color.FromArgb(255, 199, 60).GetHashCode Then
            Exit Sub
        End If


        If CheckFlg = True Then
            If row Mod 2 = 0 Then
                spr_ConditionInvoiceSevenSO.Rows(row).DefaultCellStyle.BackColor = Color.FromArgb(220, 230, 255)
            Else
                spr_ConditionInvoiceSevenSO.Rows(row).DefaultCellStyle.BackColor = Color.FromArgb(180, 200, 255)
            End If

        Else
            spr_ConditionInvoiceSevenSO.Rows(row).DefaultCellStyle.BackColor = New Color
        End If

        Return


    End Sub

    ''' <summary>
    ''' Colours before-list rows the same way, but a tick is validated first. The row's
    ''' InvoiceSevenSOCreationUser is checked against the area price master for the chosen month; a
    ''' Nothing result unticks the row and raises WKN175. Both that code and business exceptions
    ''' from the controller are caught here and shown as dialogs, so callers carry on after a
    ''' rejected tick.
    ''' </summary>
    Private Sub SetCheckBackColorToBeforeInvoiceSevenSOList(ByVal row As Integer)

        '-----------------------------------------------
        'マウスクリック ①
        '選択チェック時、色を付けるAction 
        '-----------------------------------------------
        Try
            Dim CheckFlg As Boolean = False
            Dim serviceMonth As String = Util.DateUtil.ToDominicalMonth(idt_ServiceMonth.JapaneseDate)

            If CBool(spr_BeforeInvoiceSevenSO.Rows(row).Cells(0).Value) = True Then

                '背景色をクリアして選択状態をセットする
                CheckFlg = True

                '帳票 明細書情報作成時 かつ 対象サービス年月にエリア単価マスタが存在しない場合、エラー
                If Not CStr(spr_BeforeInvoiceSevenSO.Rows(row).Cells(5).Value).Equals(HOKENSYAFUKUSU) Then

                    Dim Controller As New InvoiceSevenSOController

                    Dim InvoiceSevenSOCreationUser As InvoiceSevenSOCreationUser
                    ' Column 6 holds the transfer object stored by
                    ' SetDataToBeforeInvoceSevenSOList, which this assignment relies on.
                    InvoiceSevenSOCreationUser = spr_BeforeInvoiceSevenSO.Rows(row).Cells(6).Value

                    If Controller.checkAreaPriceMaster(InvoiceSevenSOCreationUser.GetInsuranceNo(), InvoiceSevenSOCreationUser.GetHokensyaNo(), "AF", serviceMonth) Is Nothing Then
                        ' CancelEdit comes first so the open checkbox edit is closed, without being
                        ' committed again, before the tick is forced back to False. Setting the
                        ' value raises CellValueChanged again, which repaints the row as unticked
                        ' and recounts the label before the throw.
                        spr_BeforeInvoiceSevenSO.CancelEdit()
                        spr_BeforeInvoiceSevenSO.Rows(row).Cells(0).Value = False
                        ' The throw jumps past the colouring below straight to the Catch.
                        Throw New InvalidDataException("WKN175")
                    End If
                End If
            End If

            If spr_BeforeInvoiceSevenSO.Rows(row).DefaultCellStyle.BackColor.GetHashCode = Color.FromArgb(255, 199, 60).GetHashCode Then
                Exit Sub
            End If

            If CheckFlg = True Then
                If row Mod 2 = 0 Then
                    spr_BeforeInvoiceSevenSO.Rows(row).DefaultCellStyle.BackColor = Color.FromArgb(220, 230, 255)
                Else
                    spr_BeforeInvoiceSevenSO.Rows(row).DefaultCellStyle.BackColor = Color.FromArgb(180, 200, 255)
                End If
            Else
                spr_BeforeInvoiceSevenSO.Rows(row).DefaultCellStyle.BackColor = New Color
            End If

        Catch ex As InvalidDataException
            ' The dialog is chosen by the exception code, and focus moves only when the exception
            ' carries a control.
            MessageBoxViewer.ShowDialog(ex.GetCode)
            If ex.GetControl IsNot Nothing Then
                ex.GetControl.Focus()
            End If

        Catch ex As Business.BusinessException
            MessageBoxViewer.ShowErrorDialog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Paints the given row in the selection colour (255,199,60). If a different row was active,
    ''' that row gets its tick colour or the default back. The active-row field is not updated here,
    ''' so callers store the new row afterwards. Example: row 2 active and ticked, then row 5 is
    ''' clicked: row 5 is highlighted and row 2 becomes (220,230,255), since 2 Mod 2 = 0.
    ''' </summary>
    Private Sub SetSelectBackColorToConditionInvoiceSevenSOList(ByVal row As Integer)

        '-----------------------------------------------
        'マウスクリック ②　 BackColor処理
        '選択状態に色を付けるAction
        '-----------------------------------------------

        Dim CheckFlg As Boolean = False

        If spr_ConditionInvoiceSevenSO.RowCount > 0 Then


            '背景色をクリアして選択状態をセットする

            spr_ConditionInvoiceSevenSO.Rows(row).DefaultCellStyle.BackColor = Color.FromArgb(255, 199, 60)

            If conditionInvoiceSevenSOActiveRow <> row Then

                ' Skips the restore when the old active index no longer exists in the list.
                If conditionInvoiceSevenSOActiveRow <= spr_ConditionInvoiceSevenSO.RowCount - 1 Then

                    If CBool(spr_ConditionInvoiceSevenSO.Rows(conditionInvoiceSevenSOActiveRow).Cells(0).Value) = True Then

                        CheckFlg = True

                    End If

                    If CheckFlg = True Then

                        If conditionInvoiceSevenSOActiveRow Mod 2 = 0 Then
                            spr_ConditionInvoiceSevenSO.Rows(conditionInvoiceSevenSOActiveRow).DefaultCellStyle.BackColor = Color.FromArgb(220, 230, 255)
                        Else
                            spr_ConditionInvoiceSevenSO.Rows(conditionInvoiceSevenSOActiveRow).DefaultCellStyle.BackColor = Color.FromArgb(180, 200, 255)
                        End If
                    Else
                        spr_ConditionInvoiceSevenSO.Rows(conditionInvoiceSevenSOActiveRow).DefaultCellStyle.BackColor = New Color
                    End If

                End If

            End If


        End If


    End Sub

    ''' <summary>
    ''' Same highlight-and-restore logic for the before list, using beforeInvoiceSevenSOActiveRow as
    ''' the previous row.
    ''' </summary>
    Private Sub SetSelectBackColorToBeforeInvoiceSevenSOList(ByVal row As Integer)

        '-----------------------------------------------
        'マウスクリック ②　 BackColor処理
        '選択状態に色を付けるAction
        '-----------------------------------------------

        Dim CheckFlg As Boolean = False

        If spr_BeforeInvoiceSevenSO.RowCount > 0 Then


            '背景色をクリアして選択状態をセットする

            spr_BeforeInvoiceSevenSO.Rows(row).DefaultCellStyle.BackColor = Color.FromArgb(255, 199, 60)

            If beforeInvoiceSevenSOActiveRow <> row Then

                If beforeInvoiceSevenSOActiveRow <= spr_BeforeInvoiceSevenSO.RowCount - 1 Then

                    If CBool(spr_BeforeInvoiceSevenSO.Rows(beforeInvoiceSevenSOActiveRow).Cells(0).Value) = True Then

                        CheckFlg = True

                    End If

                    If CheckFlg = True Then

                        If beforeInvoiceSevenSOActiveRow Mod 2 = 0 Then
                            spr_BeforeInvoiceSevenSO.Rows(beforeInvoiceSevenSOActiveRow).DefaultCellStyle.BackColor = Color.FromArgb(220, 230, 255)
                        Else
                            spr_BeforeInvoiceSevenSO.Rows(beforeInvoiceSevenSOActiveRow).DefaultCellStyle.BackColor = Color.FromArgb(180, 200, 255)
                        End If
                    Else
                        spr_BeforeInvoiceSevenSO.Rows(beforeInvoiceSevenSOActiveRow).DefaultCellStyle.BackColor = New Color
                    End If

                End If

            End If


        End If


    End Sub

    ''' <summary>
    ''' Uses black text while the list is enabled and grey while it is disabled. Columns 0 to 4 are
    ''' the columns filled by SetDataToConditionInvoiceSevenSOList.
    ''' </summary>
    Private Sub SetForeColorToConditionInvoiceSevenSOList()

        Dim colorStatus As Color = New Color

        If spr_ConditionInvoiceSevenSO.Enabled = True Then

            colorStatus = Color.Black

        Else

            colorStatus = Color.Gray

        End If

        'スプレットのヘッダの色制御
        spr_ConditionInvoiceSevenSO.Columns(0).DefaultCellStyle.ForeColor = colorStatus '選択
        spr_ConditionInvoiceSevenSO.Columns(1).DefaultCellStyle.ForeColor = colorStatus
        spr_ConditionInvoiceSevenSO.Columns(2).DefaultCellStyle.ForeColor = colorStatus
        spr_ConditionInvoiceSevenSO.Columns(3).DefaultCellStyle.ForeColor = colorStatus
        spr_ConditionInvoiceSevenSO.Columns(4).DefaultCellStyle.ForeColor = colorStatus

    End Sub

    ''' <summary>
    ''' Same rule for the before list, applied to columns 0 to 6; column 7 is not recoloured.
    ''' </summary>
    Private Sub SetForeColorToBeforeInvoiceSevenSOList()

        Dim colorStatus As Color = New Color

        If spr_BeforeInvoiceSevenSO.Enabled = True Then

            colorStatus = Color.Black

        Else

            colorStatus = Color.Gray

        End If

        'スプレットのヘッダの色制御
        spr_BeforeInvoiceSevenSO.Columns(0).DefaultCellStyle.ForeColor = colorStatus '選択
        spr_BeforeInvoiceSevenSO.Columns(1).DefaultCellStyle.ForeColor = colorStatus
        spr_BeforeInvoiceSevenSO.Columns(2).DefaultCellStyle.ForeColor = colorStatus
        spr_BeforeInvoiceSevenSO.Columns(3).DefaultCellStyle.ForeColor = colorStatus '保険者番号
        spr_BeforeInvoiceSevenSO.Columns(4).DefaultCellStyle.ForeColor = colorStatus
        spr_BeforeInvoiceSevenSO.Columns(5).DefaultCellStyle.ForeColor = colorStatus
        spr_BeforeInvoiceSevenSO.Columns(6).DefaultCellStyle.ForeColor = colorStatus

    End Sub

#End Region

#Region "画面設定"
    '----------------------------------------------------------------
    '画面セット
    '----------------------------------------------------------------

    Private Sub SetDataToCountTitle()

        Dim label As String

        ' The title follows resultInvoiceSevenSO, the same flag that decides whether Delete is
        ' enabled in the toolbar.
        If resultInvoiceSevenSO = True Then

            label = "明細書作成済件数："
        Else
            label = "送付ファイル作成済件数："
        End If

        lbl_Kensu.Text = label
    End Sub

    Private Sub SetDataToServiceMonthGroup()
        Call UIDateUtil.SetOfferMonth(idt_ServiceMonth)
    End Sub

    ''' <summary>
    ''' Counts ticked rows among the first count rows and shows ticked／total. Callers pass the
    ''' grid's RowCount, so count must not exceed it. Example: 3 of 12 ticked gives "3／12 名", padded
    ''' on the left with five spaces to 11 characters.
    ''' </summary>
    Private Sub SetDataToBeforeUserCount(ByVal count As Integer)
        Dim checkCount As Integer = 0

        For row As Integer = 0 To count - 1
            If CBool(spr_BeforeInvoiceSevenSO.Rows(row).Cells(0).Value) Then
                checkCount += 1
            End If
        Next

        Dim lblCount As String = checkCount.ToString + "／" + count.ToString("###0") + " 名"
        lbl_BeforeUserCount.Text = lblCount.PadLeft(11)
    End Sub

    Private Sub SetDataToAfterUserCount(ByVal count As Integer)

        ' The ###0 format prints 0 for an empty list rather than an empty string.
        lbl_AfterUserCount.Text = count.ToString("###0") & " 件"

    End Sub

    ''' <summary>
    ''' Loads the conditions for the month in idt_ServiceMonth. Every row starts unticked, and
    ''' column 4 holds the InvoiceSevenSOConditions object itself.
    ''' </summary>
    Private Sub SetDataToConditionInvoiceSevenSOList()

        'サービスコード条件一覧
        Dim SeiKyusyoYM As String = Util.DateUtil.ToDominicalMonth(idt_ServiceMonth.JapaneseDate)
        Dim Controller As New InvoiceSevenSOController
        Dim list As IList = Nothing

        list = Controller.GetConditionsList(SeiKyusyoYM)

        ' RowCount is set before the loop so that each Rows(i) exists when it is written.
        spr_ConditionInvoiceSevenSO.RowCount = list.Count

        For i As Integer = 0 To list.Count - 1

            Dim InvoiceSevenSOConditions As InvoiceSevenSOConditions = list(i)
            spr_ConditionInvoiceSevenSO.Rows(i).Cells(0).Value = False '選択
            spr_ConditionInvoiceSevenSO.Rows(i).Cells(1).Value = InvoiceSevenSOConditions.GetInsuranceNo()  '保険者番号
            spr_ConditionInvoiceSevenSO.Rows(i).Cells(2).Value = InvoiceSevenSOConditions.GetServiceCode()
            spr_ConditionInvoiceSevenSO.Rows(i).Cells(3).Value = InvoiceSevenSOConditions.GetServiceName()
            spr_ConditionInvoiceSevenSO.Rows(i).Cells(4).Value = InvoiceSevenSOConditions

        Next

    End Sub

    ''' <summary>
    ''' Fills the before list for the chosen month. Column 6 holds the creation-user object that the
    ''' tick validation reads back. The displayed insurer number drops its first two characters,
    ''' while the full value stays available through column 6.
    ''' </summary>
    Private Sub SetDataToBeforeInvoceSevenSOList()
        Dim seiKyusyoYM As String = Util.DateUtil.ToDominicalMonth(idt_ServiceMonth.JapaneseDate)

        Dim Controller As New InvoiceSevenSOController
        Dim list As IList = Nothing

        list = Controller.GetCreationUserList(seiKyusyoYM)

        spr_BeforeInvoiceSevenSO.RowCount = list.Count

        Dim alTemp As New ArrayList()

        For row As Integer = 0 To list.Count - 1

            Dim InvoiceSevenSOCreationUser As InvoiceSevenSOCreationUser = list(row)

            spr_BeforeInvoiceSevenSO.Rows(row).Cells(0).Value = False  '選択チェック
            spr_BeforeInvoiceSevenSO.Rows(row).Cells(1).Value = InvoiceSevenSOCreationUser.GetName()  '利用者氏名
            spr_BeforeInvoiceSevenSO.Rows(row).Cells(2).Value = InvoiceSevenSOCreationUser.GetInsuredNo()  '被保険者番号
            spr_BeforeInvoiceSevenSO.Rows(row).Cells(3).Value = InvoiceSevenSOCreationUser.GetInsuranceNo().Substring(2)  '保険者番号
            spr_BeforeInvoiceSevenSO.Rows(row).Cells(4).Value = InvoiceSevenSOCreationUser.GetCareStateKaindName()  '要介護状態区分
            ' When more than one of the user's address entries has kbn "1", column 5 shows
            ' HOKENSYAFUKUSU instead of the hokensya number, and the tick validation skips that
            ' row.
            If (From c In InvoiceSevenSOCreationUser.GetUser().GetUserJusyochiInfos() Where CType(c, UserJusyochiInfo).GetJusyochiKbn() = "1").ToList().Count > 1 Then
                spr_BeforeInvoiceSevenSO.Rows(row).Cells(5).Value = HOKENSYAFUKUSU  '保険者名
            Else
                spr_BeforeInvoiceSevenSO.Rows(row).Cells(5).Value = InvoiceSevenSOCreationUser.GetHokensyaNo()  '保険者名
            End If
            spr_BeforeInvoiceSevenSO.Rows(row).Cells(6).Value = InvoiceSevenSOCreationUser  'TO
            spr_BeforeInvoiceSevenSO.Rows(row).Cells(7).Value = InvoiceSevenSOCreationUser.GetUser().GetHurigana()

        Next

        ' The count label is refreshed after filling. A disabled list also loses its default
        ' selection, so the selection-based button checks find no selected row.
        Call SetDataToBeforeUserCount(spr_BeforeInvoiceSevenSO.RowCount)
        If spr_BeforeInvoiceSevenSO.Enabled = False Then
            spr_BeforeInvoiceSevenSO.ClearSelection()
        End If
    End Sub

#End Region

End Class
End Namespace
