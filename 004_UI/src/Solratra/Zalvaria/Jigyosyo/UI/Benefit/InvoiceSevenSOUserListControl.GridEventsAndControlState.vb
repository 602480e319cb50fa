' Drives three spread lists on this user control (a condition list, a list of users before
' creation and a list of created items), plus a tab, a toolbar and several buttons. Click, key and
' sort events repaint row backgrounds: the active row gets a highlight color, checked rows get
' alternating blue shades, and other rows are cleared. The fields conditionInvoiceSevenSOActiveRow
' and beforeInvoiceSevenSOActiveRow remember the previously active row so its color can be
' restored. The SetControlTo methods enable or disable controls from mode flags and from each
' other's Enabled state, so their call order matters. Checking a row in the before list looks up
' an area price master through InvoiceSevenSOController, and the SetData methods fill the
' condition list and the count labels.
Option Strict Off
Imports Solratra.Zalvaria.Jigyosyo.Business
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Master.TO
Imports Solratra.Zalvaria.Jigyosyo.Controller
Imports Solratra.Zalvaria.Jigyosyo.Controller.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Util

Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
    Partial Public Class InvoiceSevenSOUserListControl
        Inherits System.Windows.Forms.UserControl
        Implements IMenuClosingHandler

#Region "イベント"
        '************************************************************
        '　処理名：作成前一覧(スプレッド)クリック.
        '　関　数：spr_BeforeInvoiceSeven_CellClick
        '　引　数：Object, CellClickEventArgs
        '　戻り値：
        '　処理説明：クリックを行う.
        '************************************************************
        Private Sub spr_BeforeInvoiceSeven_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr_BeforeInvoiceSevenSO.CellClick
            ' defaultColor is never assigned, so it keeps the default (empty) Color value;
            ' assigning it as BackColor is how this handler clears coloring on cells.
            Dim defaultColor As Color
            Dim shxNumber As Integer
            Dim shyNumber As Integer
            Dim setColor As Color
            Dim rowNumber As Integer
            Dim defaultColor2 As Color
            Dim insertCheck As Boolean
            Dim listSheet As FarPoint.Win.Spread.SheetView
            ' A click on the row header is cancelled and nothing is repainted, so row headers
            ' never move the highlight.
            If e.RowHeader = True Then
                e.Cancel = True
                Exit Sub
            End If
            '一覧にデータがない場合
            If spr_BeforeInvoiceSevenSO_Sheet1.RowCount = 0 Then
                ' Returning here on an empty list also keeps the later Cells(0, 0, RowCount - 1,
                ' ...) ranges from ending at index -1.
                Exit Sub
            End If
            ' A column header click sorts, repaints the whole sheet and then leaves through the
            ' Exit Sub after the loop, so the body-click path at the end of the method only runs
            ' for cell clicks.
            If e.ColumnHeader = True Then
                ' The header of column 0, the check box column, does nothing here: no sort and no
                ' repaint.
                If e.Column = 0 Then
                    Exit Sub
                End If
                ' beforeSortColumn holds the last sorted column as a string, and beforeSortFlag is
                ' True when that column was last sorted descending. Trace: the first click on
                ' header 3 sorts ascending and sets the flag to False, a second click sorts
                ' descending and sets it to True, and a third click sorts ascending again.
                ' Clicking a different header always restarts at ascending.
                listSheet = spr_BeforeInvoiceSevenSO.ActiveSheet
                'ソート
                If Not beforeSortColumn.Equals(e.Column.ToString()) Then
                    ' The header of column 1 sorts by column 6 instead of column 1. Every other
                    ' header sorts by its own column. The same mapping is repeated in all three
                    ' branches below.
                    If e.Column = 1 Then
                        listSheet.SortRows(6, True, False)
                    Else
                        listSheet.SortRows(e.Column, True, False)
                    End If
                    ' Storing the column index as text is what lets the next click on the same
                    ' header fall into the toggle branches.
                    beforeSortColumn = e.Column.ToString()
                    beforeSortFlag = False
                ElseIf beforeSortFlag = True Then
                    ' The last sort was descending, so this click sorts ascending and clears the
                    ' flag.
                    If e.Column = 1 Then
                        listSheet.SortRows(6, True, False)
                    Else
                        listSheet.SortRows(e.Column, True, False)
                    End If
                    beforeSortFlag = False
                ElseIf beforeSortFlag = False Then
                    ' The last sort was ascending, so this click sorts descending and sets the
                    ' flag.
                    If e.Column = 1 Then
                        listSheet.SortRows(6, False, False)
                    Else
                        listSheet.SortRows(e.Column, False, False)
                    End If
                    beforeSortFlag = True
                End If

                '選択色を消す
                spr_BeforeInvoiceSevenSO_Sheet1.Cells(0, 0, _
                                  spr_BeforeInvoiceSevenSO_Sheet1.RowCount - 1, _
                                  spr_BeforeInvoiceSevenSO_Sheet1.ColumnCount - 1).BackColor = defaultColor

                'アクティブ行の色を付ける
                SetSelectBackColorToBeforeInvoiceSevenSOList(spr_BeforeInvoiceSevenSO_Sheet1.ActiveRowIndex)

                ' Columns 0 through ColumnCount - 1 span the full row, so each repaint below
                ' colors the whole row rather than one cell.
                shxNumber = 0
                shyNumber = spr_BeforeInvoiceSevenSO_Sheet1.ColumnCount - 1

                ' Sorting moves rows to new indexes, so every row is recolored from its current
                ' position and its column 0 check value.
                For rowNumber = 0 To spr_BeforeInvoiceSevenSO_Sheet1.RowCount - 1
                    ' insertCheck is reset for each row. The count label call that follows
                    ' recomputes the checked/total figure from column 0 of every row.
                    insertCheck = False
                    'カウント数のセット
                    SetDataToBeforeUserCount(spr_BeforeInvoiceSevenSO_Sheet1.RowCount)
                    'チェック有り無しの判定
                    If CBool(spr_BeforeInvoiceSevenSO_Sheet1.Cells(rowNumber, 0).Value) Then
                        insertCheck = True
                    End If

                    ' Color 255,199,60 is the highlight that
                    ' SetSelectBackColorToBeforeInvoiceSevenSOList paints on the active row. Rows
                    ' whose first cell already carries it are skipped, so the highlight just
                    ' applied survives the loop.
                    setColor = Color.FromArgb(255, 199, 60)
                    ' The colors are compared through their GetHashCode values rather than
                    ' directly.
                    If spr_BeforeInvoiceSevenSO_Sheet1.Cells(rowNumber, 0).BackColor.GetHashCode <> setColor.GetHashCode Then
                        If insertCheck = True Then
                            ' Checked rows alternate by index: even rows get 220,230,255 and odd
                            ' rows get 180,200,255. For example, a checked row 4 gets the first
                            ' shade and a checked row 5 the second.
                            If rowNumber Mod 2 = 0 Then
                                defaultColor2 = Color.FromArgb(220, 230, 255)
                            Else
                                defaultColor2 = Color.FromArgb(180, 200, 255)
                            End If
                            spr_BeforeInvoiceSevenSO_Sheet1. _
                            Cells(rowNumber, shxNumber, rowNumber, shyNumber).BackColor = defaultColor2
                        Else
                            ' An unchecked row that is not highlighted is cleared to the default
                            ' color.
                            spr_BeforeInvoiceSevenSO_Sheet1. _
                            Cells(rowNumber, shxNumber, rowNumber, shyNumber).BackColor = defaultColor
                        End If
                    End If
                Next
                Exit Sub
            End If
            'アクティブ行の色を付ける
            SetSelectBackColorToBeforeInvoiceSevenSOList(e.Row)
            ' The field is updated only after painting, because
            ' SetSelectBackColorToBeforeInvoiceSevenSOList reads its old value to find and restore
            ' the previously active row.
            beforeInvoiceSevenSOActiveRow = e.Row

        End Sub

        '************************************************************
        '　処理名：作成前一覧(スプレッド)キーダウン.
        '　関　数：spr_BeforeInvoiceSeven_KeyDown
        '　引　数：Object, KeyEventArgs
        '　戻り値：
        '　処理説明：キーダウンを行う.
        '************************************************************
        Private Sub spr_BeforeInvoiceSeven_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles spr_BeforeInvoiceSevenSO.KeyDown
            '※キー操作対象外
            If e.KeyCode = Keys.V Then
                ' KeyCode leaves out modifier keys, so both a plain V and Ctrl+V (the spread's
                ' paste shortcut) are swallowed, and nothing can be pasted into this list from the
                ' keyboard.
                e.Handled = True
            End If
        End Sub

        '************************************************************
        '　処理名：作成前一覧(スプレッド)ダブルクリック.
        '　関　数：spr_BeforeInvoiceSeven_CellDoubleClick()
        '　引　数：
        '　戻り値：
        '　処理説明：ダブルクリックを行う.
        '************************************************************
        Private Sub spr_BeforeInvoiceSeven_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr_BeforeInvoiceSevenSO.CellDoubleClick
            ' Double-clicks on column headers and row headers are ignored so they cannot start an
            ' input.
            If e.ColumnHeader = True Then
                Exit Sub
            End If
            If e.RowHeader = True Then
                Exit Sub
            End If
            '入力ボタンが非活性なら何もしない
            If btn_Input.Enabled = False Then
                Exit Sub
            End If
            ' This runs the same action as the input button and is gated on that button's Enabled
            ' state, so a double-click follows the rules in SetControlToInputBtn.
            DoInput()
            ' Cancelling stops the spread from also acting on the double-click itself, for example
            ' by entering cell edit.
            e.Cancel = True
        End Sub

        '************************************************************
        '　処理名：作成前一覧(スプレッド)KeyUp.
        '　関　数：spr_BeforeInvoiceSeven_KeyUp
        '　引　数：Object, KeyEventArgs
        '　戻り値：
        '　処理説明：KeyUpを行う.
        '************************************************************
        Private Sub spr_BeforeInvoiceSeven_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles spr_BeforeInvoiceSevenSO.KeyUp
            'アクティブ行の色を付ける
            Dim rowIndex As Integer = spr_BeforeInvoiceSevenSO.ActiveSheet.ActiveRowIndex
            ' Arrow and paging keys move the active row without a click, so the highlight is
            ' repainted on KeyUp. The field is updated after painting so the previous row can be
            ' restored.
            SetSelectBackColorToBeforeInvoiceSevenSOList(rowIndex)
            beforeInvoiceSevenSOActiveRow = rowIndex
        End Sub

        '************************************************************
        '　処理名：作成済一覧(スプレッド)ダブルクリック.
        '　関　数：spr_AfterInvoiceSeven_CellDoubleClick()
        '　引　数：
        '　戻り値：
        '　処理説明：作成済一覧(スプレッド)ダブルクリックを行う.
        '************************************************************
        Private Sub spr_AfterInvoiceSeven_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr_AfterInvoiceSevenSO.CellDoubleClick
            ' Only column headers are filtered out here. A row header double-click still reaches
            ' DoReference when the reference button is enabled.
            If e.ColumnHeader = True Then
                Exit Sub
            End If
            '呼出ボタンがdisabledなら何もしない
            If btn_Reference.Enabled = False Then
                Exit Sub
            End If
            ' This mirrors the reference button, gated on its Enabled state as set by
            ' SetControlToReferenceBtn.
            DoReference()
            e.Cancel = True
        End Sub

        '************************************************************
        '　処理名：タブ選択変更.
        '　関　数：tab_InvoiceSeven_SelectedIndexChanged()
        '　引　数：System.Object, System.EventArgs
        '　戻り値：
        '　処理説明：タブ選択変更時の処理を行う.
        '************************************************************
        Private Sub tab_InvoiceSeven_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tab_InvoiceSevenSO.SelectedIndexChanged
            ' All tab-change work is delegated to DoInvoiceSevenSOTabSelectedIndexChanged.
            DoInvoiceSevenSOTabSelectedIndexChanged()
        End Sub

        '************************************************************
        '　処理名: タブのロック判定.
        '  戻り値：
        '　関　数：tab_InvoiceSeven_Selecting()
        '　引　数：System.Object, TabControlCancelEventArgs
        '　処理説明：タブのロック判定を行う.
        '************************************************************
        Private Sub tab_InvoiceSeven_Selecting(ByVal sender As System.Object, ByVal e As GrapeCity.Win.Containers.TabControlCancelEventArgs) Handles tab_InvoiceSevenSO.Selecting
            ' Switching to tab page 0 is refused while tabBeforeDispMode is False. That flag is
            ' set by SetControlToTabInvoceSevenSOBefore, and every other page can always be
            ' selected.
            If Me.tabBeforeDispMode = False AndAlso e.TabPageIndex = 0 Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End Sub

        '************************************************************
        '　処理名：作成前一覧(スプレッド)AutoSortedColumn.
        '　関　数：spr_BeforeInvoiceSeven_AutoSortedColumn
        '　引　数：sender, e
        '　戻り値：
        '　処理説明：AutoSortedColumnを行う.
        '************************************************************
        Private Sub spr_BeforeInvoiceSeven_AutoSortedColumn(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AutoSortedColumnEventArgs) Handles spr_BeforeInvoiceSevenSO.AutoSortedColumn
            ' This runs after the spread's own automatic column sort. It clears every cell's
            ' background and re-highlights whichever row is now active, without recoloring checked
            ' rows.
            Dim defaultColor As Color
            '選択色を消す
            spr_BeforeInvoiceSevenSO_Sheet1.Cells(0, 0, _
                                  e.Sheet.RowCount - 1, _
                                  e.Sheet.ColumnCount - 1).BackColor = defaultColor
            'アクティブ行の色を付ける
            SetSelectBackColorToBeforeInvoiceSevenSOList(e.Sheet.ActiveRowIndex)
            ' The new active row is recorded so the next highlight change can restore it.
            beforeInvoiceSevenSOActiveRow = e.Sheet.ActiveRowIndex

        End Sub

#Region "条件一覧(スプレッド)イベント"

        '************************************************************
        '　処理名：条件一覧(スプレッド)AutoSortedColumn.
        '　関　数：spr_ConditionInvoiceSevenSO_AutoSortedColumn
        '　引　数：sender, e
        '　戻り値：
        '　処理説明：AutoSortedColumnを行う.
        '************************************************************
        Private Sub spr_ConditionInvoiceSevenSO_AutoSortedColumn(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AutoSortedColumnEventArgs) Handles spr_ConditionInvoiceSevenSO.AutoSortedColumn
            ' This is the condition-list counterpart of the handler above, using the condition
            ' list's active-row field.
            Dim defaultColor As Color
            '選択色を消す
            spr_ConditionInvoiceSevenSO_Sheet1.Cells(0, 0, _
                                  e.Sheet.RowCount - 1, _
                                  e.Sheet.ColumnCount - 1).BackColor = defaultColor
            'アクティブ行の色を付ける
            SetSelectBackColorToConditionInvoiceSevenSOList(e.Sheet.ActiveRowIndex)
            ' The new active row is recorded so the next highlight change can restore it.
            conditionInvoiceSevenSOActiveRow = e.Sheet.ActiveRowIndex

        End Sub

        '************************************************************
        '　処理名：条件一覧(スプレッド)クリック.
        '　関　数：spr_ConditionInvoiceSevenSO_CellClick()
        '　引　数：Object, CellClickEventArgs
        '　戻り値：
        '　処理説明：条件一覧(スプレッド)クリックを行う.
        '************************************************************
        Private Sub spr_ConditionInvoiceSevenSO_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr_ConditionInvoiceSevenSO.CellClick
            ' This works like the before-list click handler, except that a column header click
            ' here only repaints and never sorts, and no count label is updated.
            Dim defaultColor As Color
            Dim shxNumber As Integer
            Dim shyNumber As Integer
            Dim setColor As Color
            Dim rowNumber As Integer
            Dim defaultColor2 As Color
            Dim insertCheck As Boolean
            Dim listSheet As FarPoint.Win.Spread.SheetView
            ' A row header click is cancelled without repainting.
            If e.RowHeader = True Then
                e.Cancel = True
                Exit Sub
            End If
            '一覧にデータがない場合
            If spr_ConditionInvoiceSevenSO_Sheet1.RowCount = 0 Then
                ' Returning here on an empty list keeps the later full-sheet ranges from ending at
                ' index -1.
                Exit Sub
            End If
            If e.ColumnHeader = True Then
                ' Clicking the header of check box column 0 does nothing.
                If e.Column = 0 Then
                    Exit Sub
                End If
                listSheet = spr_ConditionInvoiceSevenSO.ActiveSheet
                '選択色を消す
                spr_ConditionInvoiceSevenSO_Sheet1.Cells(0, 0, _
                                  spr_ConditionInvoiceSevenSO_Sheet1.RowCount - 1, _
                                  spr_ConditionInvoiceSevenSO_Sheet1.ColumnCount - 1).BackColor = defaultColor

                'アクティブ行の色を付ける
                SetSelectBackColorToConditionInvoiceSevenSOList(spr_ConditionInvoiceSevenSO_Sheet1.ActiveRowIndex)

                ' The repaint covers columns 0 through the last column of each row.
                shxNumber = 0
                shyNumber = spr_ConditionInvoiceSevenSO_Sheet1.ColumnCount - 1

                ' Each row not already carrying the highlight gets a blue shade when checked (even
                ' rows lighter, odd rows darker) and is cleared otherwise.
                For rowNumber = 0 To spr_ConditionInvoiceSevenSO_Sheet1.RowCount - 1
                    insertCheck = False
                    'チェック有り無しの判定
                    If CBool(spr_ConditionInvoiceSevenSO_Sheet1.Cells(rowNumber, 0).Value) Then
                        insertCheck = True
                    End If

                    setColor = Color.FromArgb(255, 199, 60)
                    ' Rows already highlighted with 255,199,60 are left alone, compared by hash
                    ' code.
                    If spr_ConditionInvoiceSevenSO_Sheet1.Cells(rowNumber, 0).BackColor.GetHashCode <> setColor.GetHashCode Then
                        If insertCheck = True Then
                            If rowNumber Mod 2 = 0 Then
                                defaultColor2 = Color.FromArgb(220, 230, 255)
                            Else
                                defaultColor2 = Color.FromArgb(180, 200, 255)
                            End If
                            spr_ConditionInvoiceSevenSO_Sheet1. _
                            Cells(rowNumber, shxNumber, rowNumber, shyNumber).BackColor = defaultColor2
                        Else
                            spr_ConditionInvoiceSevenSO_Sheet1. _
                            Cells(rowNumber, shxNumber, rowNumber, shyNumber).BackColor = defaultColor
                        End If
                    End If
                Next
                Exit Sub
            End If
            'アクティブ行の色を付ける
            SetSelectBackColorToConditionInvoiceSevenSOList(e.Row)
            ' Recorded after painting so SetSelectBackColorToConditionInvoiceSevenSOList could
            ' restore the previous row first.
            conditionInvoiceSevenSOActiveRow = e.Row
        End Sub

        '************************************************************
        '　処理名：条件一覧(スプレッド)ダブルクリック.
        '　関　数：spr_ConditionInvoiceSevenSO_CellDoubleClick()
        '　引　数：Object, CellClickEventArgs
        '　戻り値：
        '　処理説明：条件一覧(スプレッド)ダブルクリックを行う.
        '************************************************************
        Private Sub spr_ConditionInvoiceSevenSO_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr_ConditionInvoiceSevenSO.CellDoubleClick
            ' Double-clicks on column headers and row headers are ignored.
            If e.ColumnHeader = True Then
                Exit Sub
            End If
            If e.RowHeader = True Then
                Exit Sub
            End If
            '反映ボタンがdisabledなら何もしない
            If btn_SetServiceCode.Enabled = False Then
                Exit Sub
            End If
            ' When the reflect button is enabled, this only cancels the spread's own double-click
            ' handling. No action is started from here.
            e.Cancel = True
        End Sub

        '************************************************************
        '　処理名：条件一覧(スプレッド)セルエディットオフ.
        '　関　数：spr_ConditionInvoiceSevenSO_EditModeOff()
        '　引　数：
        '　戻り値：
        '　処理説明：条件一覧(スプレッド)セルエディットオフを行う.
        '************************************************************
        Private Sub spr_ConditionInvoiceSevenSO_EditModeOff(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spr_ConditionInvoiceSevenSO.EditModeOff
            Dim iRow As Integer
            Dim iCol As Integer
            Dim cb As FarPoint.Win.FpCheckBox

            ' The active cell is the one that just left edit mode, so it decides whether a check
            ' box editor was in use.
            iRow = spr_ConditionInvoiceSevenSO.ActiveSheet.ActiveRowIndex
            iCol = spr_ConditionInvoiceSevenSO.ActiveSheet.ActiveColumnIndex

            ' The handler is only detached for check box cells, matching the cells where
            ' EditModeOn attached it.
            If TypeOf (spr_ConditionInvoiceSevenSO.ActiveSheet.GetCellType(iRow, iCol)) Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then
                ' With Option Strict Off, EditingControl is narrowed to FpCheckBox without an
                ' explicit cast.
                cb = spr_ConditionInvoiceSevenSO.EditingControl
                ' Removing the handler when editing ends pairs with the AddHandler in EditModeOn.
                ' Without it, each new edit session would stack another handler and the row would
                ' be recolored several times per toggle.
                RemoveHandler cb.CheckChanged, AddressOf SetCheckBackColorToConditionInvoiceSevenSOList
            End If
        End Sub


        '************************************************************
        '　処理名：条件一覧(スプレッド)セルエディットオン.
        '　関　数：spr_ConditionInvoiceSevenSO_EditModeOn()
        '　引　数：
        '　戻り値：
        '　処理説明：条件一覧(スプレッド)セルエディットオンを行う.
        '************************************************************
        Private Sub spr_ConditionInvoiceSevenSO_EditModeOn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spr_ConditionInvoiceSevenSO.EditModeOn
            Dim iRow As Integer
            Dim iCol As Integer
            Dim cb As FarPoint.Win.FpCheckBox

            ' The active cell is the one now entering edit mode.
            iRow = spr_ConditionInvoiceSevenSO.ActiveSheet.ActiveRowIndex
            iCol = spr_ConditionInvoiceSevenSO.ActiveSheet.ActiveColumnIndex

            If TypeOf (spr_ConditionInvoiceSevenSO.ActiveSheet.GetCellType(iRow, iCol)) Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then
                cb = spr_ConditionInvoiceSevenSO.EditingControl
                ' The handler is attached to the live editor so each check toggle recolors the row
                ' at once, instead of waiting until the cell leaves edit mode.
                AddHandler cb.CheckChanged, AddressOf SetCheckBackColorToConditionInvoiceSevenSOList
            End If

        End Sub

        '************************************************************
        '　処理名：条件一覧(スプレッド)セルキーダウン.
        '　関　数：spr_ConditionInvoiceSevenSO_KeyDown()
        '　引　数：Object, KeyEventArgs
        '　戻り値：
        '　処理説明：条件一覧(スプレッド)セルキーダウンを行う.
        '************************************************************
        Private Sub spr_ConditionInvoiceSevenSO_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles spr_ConditionInvoiceSevenSO.KeyDown
            If e.KeyCode = Keys.V Then
                ' KeyCode leaves out modifiers, so V and Ctrl+V are both blocked in the condition
                ' list as well.
                e.Handled = True
            End If
        End Sub

        '************************************************************
        '　処理名：条件一覧(スプレッド)セルキーアップ.
        '　関　数：spr_ConditionInvoiceSevenSO_KeyUp()
        '　引　数：Object, KeyEventArgs
        '　戻り値：
        '　処理説明：条件一覧(スプレッド)セルキーアップを行う.
        '************************************************************
        Private Sub spr_ConditionInvoiceSevenSO_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles spr_ConditionInvoiceSevenSO.KeyUp
            'アクティブ行の色を付ける
            Dim rowIndex As Integer = spr_ConditionInvoiceSevenSO.ActiveSheet.ActiveRowIndex
            ' Keyboard navigation repaints the highlight, then records the row so the next move
            ' can restore it.
            SetSelectBackColorToConditionInvoiceSevenSOList(rowIndex)
            conditionInvoiceSevenSOActiveRow = rowIndex
        End Sub

#End Region

#End Region

#Region "sub"

        '************************************************************
        '　処理名：ツールバー_コントロールセット.
        '　関　数：SetControlToToolbar()
        '　引　数：mode:変更モード    0:すべて無効
        '                             1:新規・開くのみ有効
        '　戻り値：
        '　処理説明：ツールバーボタンの有効無効を設定する.
        '************************************************************
        Private Sub SetControlToToolbar(ByVal mode As Short)

            ' Mode 0 disables all five toolbar buttons. Mode 1 enables New and Open and disables
            ' the rest. Any other value changes nothing.
            Select Case mode
                Case 0
                    'すべてのボタンを無効にする
                    tlb_btn_New.Enabled = False
                    tlb_btn_Open.Enabled = False
                    tlb_btn_Delete.Enabled = False
                    tlb_btn_Print.Enabled = False
                    tlb_btn_BatchPrint.Enabled = False
                Case 1
                    '新規・開く以外のボタンを無効にする
                    tlb_btn_New.Enabled = True
                    tlb_btn_Open.Enabled = True
                    tlb_btn_Delete.Enabled = False
                    tlb_btn_Print.Enabled = False
                    tlb_btn_BatchPrint.Enabled = False
            End Select

        End Sub

        '************************************************************
        '　処理名：ツールバー_行アクティブイベント
        '　関　数：SetControlToToolbarBySpreadActiveRow()
        '　引　数：
        '　戻り値：
        '　処理説明：削除印刷ボタンの有効無効を一覧から判定してセットする
        '************************************************************
        Private Sub SetControlToToolbarBySpreadActiveRow()

            '作成済一覧が空の場合
            If Me.spr_AfterInvoiceSevenSO.ActiveSheet.RowCount <= 0 Then
                ' An empty created list means there is nothing to delete or print, so only New and
                ' Open stay usable.
                SetControlToToolbar(1)
                Return
            End If

            '一覧にデータがあり、かつ選択行がある場合
            If spr_AfterInvoiceSevenSO_Sheet1.RowCount > 0 AndAlso _
               spr_AfterInvoiceSevenSO_Sheet1.ActiveRowIndex >= 0 Then


                ' When a row is selected, Print and BatchPrint are enabled, and Delete is enabled
                ' only when resultInvoiceSevenSO is True. New and Open are not touched on this
                ' path. If the list has rows but ActiveRowIndex is negative, no button changes.
                If resultInvoiceSevenSO = True Then

                    tlb_btn_Delete.Enabled = True
                    tlb_btn_Print.Enabled = True
                    tlb_btn_BatchPrint.Enabled = True

                Else

                    tlb_btn_Delete.Enabled = False
                    tlb_btn_Print.Enabled = True
                    tlb_btn_BatchPrint.Enabled = True

                End If

            End If


        End Sub

        '************************************************************
        '　処理名：期間指定_コントロールセット.
        '　関　数：SetControlToServiceMonthGroup()
        '　引　数：mode:変更モード    0:初期表示および再設定完了時
        '                             1:設定処理中
        '　戻り値：
        '　処理説明：期間指定のコントロールセットを行う.
        '************************************************************
        Private Sub SetControlToServiceMonthGroup(ByVal mode As Short)

            ' Mode 0 lets the user pick a month: the month input and set button are enabled, reset
            ' is disabled, and focus moves to the month. Mode 1 reverses this to lock the month.
            ' SetControlToSetServiceCodeBtn reads btn_SetServiceMonth.Enabled = False as meaning
            ' the month is locked.
            Select Case mode
                Case 0
                    idt_ServiceMonth.Enabled = True
                    btn_SetServiceMonth.Enabled = True
                    btn_Reset.Enabled = False
                    idt_ServiceMonth.Focus()
                Case 1
                    idt_ServiceMonth.Enabled = False
                    btn_SetServiceMonth.Enabled = False
                    btn_Reset.Enabled = True
            End Select

        End Sub

        '************************************************************
        '　処理名：条件一覧(スプレッド)_コントロールセット.
        '　関　数：SetControlToConditionInvoiceSevenSOList()
        '　引　数：mode:変更モード    0:一覧にデータがないまたはクリア時
        '                             1:一覧を表示
        '　戻り値：
        '　処理説明：条件一覧(スプレッド)のコントロールセットを行う.
        '************************************************************
        Private Sub SetControlToConditionInvoiceSevenSOList(ByVal mode As Short)

            Dim sheetModel As FarPoint.Win.Spread.Model.ISheetDataModel

            ' Working through the data model means setting RowCount to 0 drops every row of the
            ' condition list.
            sheetModel = spr_ConditionInvoiceSevenSO_Sheet1.Models.Data

            ' Mode 0 disables the list and empties it. Mode 1 only enables it. Other values leave
            ' Enabled as it is.
            Select Case mode
                Case 0
                    spr_ConditionInvoiceSevenSO.Enabled = False
                    sheetModel.RowCount = 0

                Case 1
                    spr_ConditionInvoiceSevenSO.Enabled = True

            End Select

            '必須表示スタイル解除
            SetForeColorToConditionInvoiceSevenSOList()


        End Sub

        '************************************************************
        '　処理名：作成前一覧(スプレッド)_コントロールセット.
        '　関　数：SetControlToBeforeInvoiceSevenSOList()
        '　引　数：mode:変更モード    0:一覧にデータがないまたはクリア時
        '                             1:一覧を表示
        '　戻り値：
        '　処理説明：作成前一覧(スプレッド)のコントロールセットを行う.
        '************************************************************
        Private Sub SetControlToBeforeInvoiceSevenSOList(ByVal mode As Short)

            Dim sheetModel As FarPoint.Win.Spread.Model.ISheetDataModel

            ' Working through the data model means setting RowCount to 0 drops every row of the
            ' before list.
            sheetModel = spr_BeforeInvoiceSevenSO_Sheet1.Models.Data

            Select Case mode
                Case 0
                    spr_BeforeInvoiceSevenSO.Enabled = False
                    ' After clearing, the count call at the end shows "0／0 名", because the count
                    ' loop runs zero times.
                    sheetModel.RowCount = 0

                Case 1
                    ' Enabling comes before the foreground color call, which chooses its color
                    ' from this Enabled value.
                    spr_BeforeInvoiceSevenSO.Enabled = True

            End Select

            '必須表示スタイル解除
            SetForeColorToBeforeInvoiceSevenSOList()

            '件数セット
            SetDataToBeforeUserCount(sheetModel.RowCount)

        End Sub

        '************************************************************
        '　処理名：作成済一覧(スプレッド)_コントロールセット.
        '　関　数：SetControlToAfterInvoiceSevenSOList()
        '　引　数：mode:変更モード    0:一覧にデータがないまたはクリア時
        '                             1:一覧を表示
        '　戻り値：
        '　処理説明：作成済一覧(スプレッド)のコントロールセットを行う.
        '************************************************************
        Private Sub SetControlToAfterInvoiceSevenSOList(ByVal mode As Short)

            Dim sheetModel As FarPoint.Win.Spread.Model.ISheetDataModel

            ' Mode 0 disables and empties the created list. Mode 1 enables it. The count label is
            ' refreshed from the model's row count either way.
            sheetModel = spr_AfterInvoiceSevenSO_Sheet1.Models.Data

            Select Case mode
                Case 0
                    spr_AfterInvoiceSevenSO.Enabled = False
                    sheetModel.RowCount = 0

                Case 1
                    spr_AfterInvoiceSevenSO.Enabled = True

            End Select

            '件数セット
            SetDataToAfterUserCount(sheetModel.RowCount)
        End Sub

        '************************************************************
        '　処理名：反映ボタン_コントロールセット.
        '　関　数：SetControlToSetServiceCodeBtn()
        '　引　数：mode:変更モード    0:一覧にデータがないまたはクリア時
        '                             1:一覧を表示
        '　戻り値：
        '　処理説明：条件一覧の反映ボタンの制御.
        '************************************************************
        Private Sub SetControlToSetServiceCodeBtn(ByVal mode As Boolean)
            '一覧にデータがないまたはクリア時非活性.
            '一覧データがある場合、一覧未選択時非活性.
            '一覧データがある場合、一覧選択時活性.
            Dim VAL_ZERO As Boolean = True

            ' mode is Boolean. Case 0 matches False because False converts to 0, and VAL_ZERO
            ' holds True despite its name, so it matches True. A caller passing 0 lands in the
            ' first case and a caller passing 1 in the second.
            Select Case mode
                '一覧にデータがないまたはクリア時非活性.
                Case 0
                    ' The False case disables the condition list itself as well as the button.
                    spr_ConditionInvoiceSevenSO.Enabled = False
                    btn_SetServiceCode.Enabled = False

                Case VAL_ZERO

                    ' A disabled list always leaves the reflect button disabled, whatever rows it
                    ' holds.
                    If spr_ConditionInvoiceSevenSO.Enabled = False Then
                        btn_SetServiceCode.Enabled = False
                    ElseIf (spr_ConditionInvoiceSevenSO_Sheet1.ActiveRowIndex >= 0 And _
                            spr_ConditionInvoiceSevenSO_Sheet1.RowCount() <> 0) Then

                        ' With a row selected, the reflect button is enabled only while the month
                        ' is locked, which is shown by btn_SetServiceMonth being disabled (mode 1
                        ' of SetControlToServiceMonthGroup).
                        If btn_SetServiceMonth.Enabled = False Then
                            btn_SetServiceCode.Enabled = True
                        Else
                            btn_SetServiceCode.Enabled = False
                        End If
                    Else
                        btn_SetServiceCode.Enabled = False
                    End If

            End Select
        End Sub

        '************************************************************
        '　処理名：入力ボタン_コントロールセット.
        '　関　数：SetControlToInputBtn()
        '　引　数：mode:変更モード    0:一覧にデータがないまたはクリア時
        '                             1:一覧を表示
        '　戻り値：
        '　処理説明：作成前一覧の入力ボタンの制御.
        '************************************************************
        Private Sub SetControlToInputBtn(ByVal mode As Boolean)
            Dim VAL_ZERO As Boolean = True

            Dim serviceMonth As String = DateUtil.ToDominicalMonth(idt_ServiceMonth.Text)

            ' As in the other button setters, Case 0 catches False and VAL_ZERO catches True.
            Select Case mode
                Case 0
                    '初期表示
                    btn_Input.Enabled = False

                Case VAL_ZERO

                    ' The input button needs an enabled before list, a selected row and at least
                    ' one row. Any other state disables it.
                    If spr_BeforeInvoiceSevenSO.Enabled = False Then
                        '一覧にデータがないまたはクリア時
                        btn_Input.Enabled = False
                    ElseIf (spr_BeforeInvoiceSevenSO_Sheet1.ActiveRowIndex >= 0 And _
                            spr_BeforeInvoiceSevenSO_Sheet1.RowCount() <> 0) Then
                        '一覧を表示
                        btn_Input.Enabled = True
                    Else
                        btn_Input.Enabled = False
                    End If

            End Select
        End Sub

        '************************************************************
        '　処理名：送付ファイル作成ボタン_コントロールセット.
        '　関　数：SetControlToCommitBtn()
        '　引　数：mode:変更モード    0:一覧にデータがないまたはクリア時
        '                             1:一覧を表示
        '　戻り値：
        '　処理説明：作成前一覧の送付ファイル作成ボタンの制御.
        '************************************************************
        Private Sub SetControlToCommitBtn(ByVal mode As Boolean)
            '一覧にデータがない場合非活性.
            '一覧データがある場合、一覧未選択時非活性.
            '一覧データがある場合、一覧選択時活性.
            Dim VAL_ZERO As Boolean = True

            ' Case 0 (False) disables the before list as well as the commit button.
            Select Case mode
                Case 0
                    spr_BeforeInvoiceSevenSO.Enabled = False
                    btn_Commit.Enabled = False

                Case VAL_ZERO

                    ' A disabled before list always disables the commit button.
                    If spr_BeforeInvoiceSevenSO.Enabled = False Then
                        btn_Commit.Enabled = False
                    ElseIf (spr_BeforeInvoiceSevenSO_Sheet1.ActiveRowIndex >= 0 And _
                            spr_BeforeInvoiceSevenSO_Sheet1.RowCount() <> 0) Then

                        ' Commit is enabled only once the reflect button is disabled, so this must
                        ' run after SetControlToSetServiceCodeBtn to see that button's current
                        ' state.
                        If btn_SetServiceCode.Enabled = False Then
                            btn_Commit.Enabled = True
                        Else
                            btn_Commit.Enabled = False
                        End If
                    Else
                        btn_Commit.Enabled = False
                    End If

            End Select
        End Sub

        '************************************************************
        '　処理名：呼出ボタン_コントロールセット.
        '　関　数：SetControlToReferenceBtn()
        '　引　数：mode:変更モード    0:一覧にデータがないまたはクリア時
        '                             1:一覧を表示
        '　戻り値：
        '　処理説明：作成済一覧の呼出ボタンの制御.
        '************************************************************
        Private Sub SetControlToReferenceBtn(ByVal mode As Boolean)
            '一覧にデータがある場合、一覧未選択時参照ボタン非活性.
            '一覧データがある場合、一覧選択時活性.
            Dim VAL_ZERO As Boolean = True

            ' Case 0 catches False and VAL_ZERO catches True.
            Select Case mode
                Case 0
                    btn_Reference.Enabled = False

                Case VAL_ZERO

                    ' Unlike the other setters, this does not check whether the created list is
                    ' enabled. It needs only a selected row and a non-empty list.
                    If (spr_AfterInvoiceSevenSO_Sheet1.ActiveRowIndex >= 0 And _
                       spr_AfterInvoiceSevenSO_Sheet1.RowCount() <> 0) Then
                        btn_Reference.Enabled = True
                    Else
                        btn_Reference.Enabled = False
                    End If

            End Select
        End Sub

        '************************************************************
        '　処理名：タブの活性.
        '　関　数：SetControlToTabInvoceSevenSOBefore()
        '　引　数：mode:変更モード    0:一覧にデータがないまたはクリア時
        '                             1:一覧を表示
        '　戻り値：
        '　処理説明：作成前一覧タブの制御.
        '************************************************************
        Private Sub SetControlToTabInvoceSevenSOBefore(ByVal mode As Boolean)
            Dim VAL_ONE As Boolean = True

            ' False grays out and disables the before tab, and True restores it. Case 0 matches
            ' False, and VAL_ONE holds True.
            Select Case mode
                Case 0
                    tab_Before.ForeColor = Color.Gray
                    tab_Before.Enabled = False
                    ' tab_InvoiceSeven_Selecting reads this flag to refuse switching to tab page 0
                    ' while it is False.
                    tabBeforeDispMode = False
                Case VAL_ONE
                    tab_Before.ForeColor = Color.Black
                    tab_Before.Enabled = True
                    tabBeforeDispMode = True
            End Select
        End Sub

        '************************************************************
        '　処理名：条件一覧(スプレッド)チェックボタン背景色設定.
        '　関　数：SetCheckBackColorToConditionInvoiceSevenSOList()
        '　引　数：
        '　戻り値：
        '　処理説明：条件一覧(スプレッド)チェックボタン背景色設定を行う.
        '************************************************************
        Private Sub SetCheckBackColorToConditionInvoiceSevenSOList(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' This has the CheckChanged signature because EditModeOn attaches it to the check box
            ' editor of the condition list.
            Dim defaultColor As Color
            Dim shxNumber As Integer
            Dim shyNumber As Integer
            Dim setColor As Color
            Dim rowNumber As Integer
            Dim defaultColor2 As Color
            Dim insertCheck As Boolean

            shxNumber = 0
            shyNumber = spr_ConditionInvoiceSevenSO_Sheet1.ColumnCount - 1
            ' The row being edited is the active row, so that is the row recolored.
            rowNumber = spr_ConditionInvoiceSevenSO.ActiveSheet.ActiveRowIndex

            insertCheck = False
            'チェック有り無しの判定
            If CBool(spr_ConditionInvoiceSevenSO_Sheet1.Cells(rowNumber, 0).Value) Then
                insertCheck = True
            End If

            setColor = Color.FromArgb(255, 199, 60)
            ' A row carrying the highlight color is left as it is, so the highlight is not
            ' replaced by a check shade while the row is active.
            If spr_ConditionInvoiceSevenSO_Sheet1.Cells(rowNumber, 0).BackColor.GetHashCode = setColor.GetHashCode Then
                Exit Sub
            Else
                If insertCheck = True Then
                    ' Checked rows get 220,230,255 on even indexes and 180,200,255 on odd ones.
                    ' Unchecked rows are cleared to the default color.
                    If rowNumber Mod 2 = 0 Then
                        defaultColor2 = Color.FromArgb(220, 230, 255)
                    Else
                        defaultColor2 = Color.FromArgb(180, 200, 255)
                    End If
                    spr_ConditionInvoiceSevenSO_Sheet1. _
                    Cells(rowNumber, shxNumber, rowNumber, shyNumber).BackColor = defaultColor2
                Else
                    spr_ConditionInvoiceSevenSO_Sheet1. _
                    Cells(rowNumber, shxNumber, rowNumber, shyNumber).BackColor = defaultColor
                End If
            End If
        End Sub


        '************************************************************
        '　処理名：作成前一覧(スプレッド)チェックボタン背景色設定.
        '　関　数：SetCheckBackColorToBeforeInvoiceSevenSOList()
        '　引　数：
        '　戻り値：
        '　処理説明：作成前一覧(スプレッド)チェックボタン背景色設定を行う.
        '************************************************************
        Private Sub SetCheckBackColorToBeforeInvoiceSevenSOList(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Dim defaultColor As Color
            Dim shxNumber As Integer
            Dim shyNumber As Integer
            Dim rowNumber As Integer
            Dim lastoffermonth As String
            Dim setColor As Color
            Dim defaultColor2 As Color
            Dim insertCheck As Boolean
            Dim controller As InvoiceSevenSOController
            Dim areaPrice As AreaPriceMaster

            Try
                shxNumber = 0
                shyNumber = spr_BeforeInvoiceSevenSO_Sheet1.ColumnCount - 1
                ' The active row is the row whose check box was toggled.
                rowNumber = spr_BeforeInvoiceSevenSO.ActiveSheet.ActiveRowIndex
                insertCheck = False
                ' idt_ServiceMonth.Value is read through .Value, so a month must be set before a
                ' check is toggled here.
                lastoffermonth = DateUtil.ToDominicalMonth(idt_ServiceMonth.Value.Value)
                ' The checked/total label is refreshed from the check values as they stand at this
                ' point.
                SetDataToBeforeUserCount(spr_BeforeInvoiceSevenSO_Sheet1.RowCount)

                'チェック有り無しの判定
                If CBool(spr_BeforeInvoiceSevenSO_Sheet1.Cells(rowNumber, 0).Value) Then

                    ' Only a row that has just been checked is validated. Unchecking skips the
                    ' master lookup.
                    insertCheck = True

                    '単価マスタの確認
                    controller = New InvoiceSevenSOController

                    ' Column 5 of each before-list row holds the InvoiceSevenSOCreationUser
                    ' object, which supplies the insurance and insurer numbers for the lookup.
                    Dim targetUser As InvoiceSevenSOCreationUser = _
                    CType(spr_BeforeInvoiceSevenSO_Sheet1.Cells(rowNumber, 5).Value, InvoiceSevenSOCreationUser)

                    ' The controller is asked for an area price master entry for this user's
                    ' numbers, a fixed code string and the selected month. Nothing means no entry
                    ' matched.
                    areaPrice = controller.checkAreaPriceMaster(targetUser.GetInsuranceNo, targetUser.GetHokensyaNo, "AF", lastoffermonth)

                    If areaPrice Is Nothing Then
                        '単価マスタの不整合メッセージ
                        spr_BeforeInvoiceSevenSO_Sheet1.Cells(rowNumber, 0).Value = False
                        ' The row is unchecked before throwing so it does not stay selected
                        ' without a price entry. The throw jumps straight to the Catch below and
                        ' skips recoloring.
                        Throw New InvalidDataException("N175")
                    End If

                End If

                ' A highlighted row keeps its highlight. Otherwise the row gets a check shade by
                ' parity, or is cleared.
                setColor = Color.FromArgb(255, 199, 60)
                If spr_BeforeInvoiceSevenSO_Sheet1.Cells(rowNumber, 0).BackColor.GetHashCode = setColor.GetHashCode Then
                    Exit Sub
                Else
                    If insertCheck = True Then
                        If rowNumber Mod 2 = 0 Then
                            defaultColor2 = Color.FromArgb(220, 230, 255)
                        Else
                            defaultColor2 = Color.FromArgb(180, 200, 255)
                        End If
                        spr_BeforeInvoiceSevenSO_Sheet1. _
                        Cells(rowNumber, shxNumber, rowNumber, shyNumber).BackColor = defaultColor2
                    Else
                        spr_BeforeInvoiceSevenSO_Sheet1. _
                        Cells(rowNumber, shxNumber, rowNumber, shyNumber).BackColor = defaultColor
                    End If
                End If
            Catch ex As InvalidDataException
                ' The InvalidDataException carries a message code shown in a dialog. If it also
                ' carries a control, focus moves there.
                MessageBoxViewer.ShowDialog(ex.GetCode())
                If ex.GetControl IsNot Nothing Then
                    ex.GetControl.Focus()
                End If
            Catch ex As BusinessException
                ' Business errors raised by the controller lookup are reported through the shared
                ' error dialog.
                MessageBoxViewer.ShowErrorDialog(ex)
            End Try
        End Sub

        '************************************************************
        '　処理名：条件一覧(スプレッド)アクティブ行背景色設定.
        '　関　数：SetSelectBackColorToConditionInvoiceSevenSOList
        '　引　数：row 行番号
        '　戻り値：
        '　処理説明：条件一覧(スプレッド)アクティブ行背景色設定を行う.
        '************************************************************
        Private Sub SetSelectBackColorToConditionInvoiceSevenSOList(ByVal row As Integer)

            Dim shxNumber As Integer = 0
            Dim shyNumber As Integer = spr_ConditionInvoiceSevenSO_Sheet1.ColumnCount - 1
            Dim defaultColor As Color
            Dim insertCheck As Boolean = False
            Dim clearColor As Color

            ' Nothing is painted on an empty list, which also avoids indexing rows that do not
            ' exist.
            If spr_ConditionInvoiceSevenSO_Sheet1.RowCount <= 0 Then
                Exit Sub
            End If

            defaultColor = Color.FromArgb(255, 199, 60)
            ' The requested row always gets the highlight first, even when it is already the
            ' stored active row.
            spr_ConditionInvoiceSevenSO_Sheet1.Cells(row, shxNumber, row, shyNumber).BackColor = defaultColor

            ' When the stored row is the same as the new one, there is no previous row to restore.
            If conditionInvoiceSevenSOActiveRow = row Then Exit Sub
            ' A stored index past the last row, for example after the list was refilled with fewer
            ' rows, is skipped instead of being restored.
            If conditionInvoiceSevenSOActiveRow > spr_ConditionInvoiceSevenSO_Sheet1.RowCount() - 1 Then Exit Sub

            'チェック有り無しの判定
            If CBool(spr_ConditionInvoiceSevenSO_Sheet1.Cells(conditionInvoiceSevenSOActiveRow, 0).Value) Then
                insertCheck = True
            End If
            ' The previously active row gets its normal color back. For example, if row 3 was
            ' active and checked and the user clicks row 5, then row 5 turns 255,199,60 and row 3
            ' becomes 180,200,255 because 3 is odd. If row 3 is unchecked, it is cleared.
            If insertCheck = True Then
                If conditionInvoiceSevenSOActiveRow Mod 2 = 0 Then
                    defaultColor = Color.FromArgb(220, 230, 255)
                Else
                    defaultColor = Color.FromArgb(180, 200, 255)
                End If
                spr_ConditionInvoiceSevenSO_Sheet1.Cells(conditionInvoiceSevenSOActiveRow, _
                                  shxNumber, conditionInvoiceSevenSOActiveRow, _
                                  shyNumber).BackColor = defaultColor
            Else
                ' clearColor is never assigned, so it keeps the default Color value and clears the
                ' row.
                spr_ConditionInvoiceSevenSO_Sheet1.Cells(conditionInvoiceSevenSOActiveRow, _
                                  shxNumber, conditionInvoiceSevenSOActiveRow, _
                                  shyNumber).BackColor = clearColor
            End If


        End Sub

        '************************************************************
        '　処理名：作成前一覧(スプレッド)アクティブ行背景色設定.
        '　関　数：SetSelectBackColorToBeforeInvoiceSevenSOList
        '　引　数：row 行番号
        '　戻り値：
        '　処理説明：作成前一覧(スプレッド)アクティブ行背景色設定を行う.
        '************************************************************
        Private Sub SetSelectBackColorToBeforeInvoiceSevenSOList(ByVal row As Integer)

            Dim shxNumber As Integer = 0
            Dim shyNumber As Integer = spr_BeforeInvoiceSevenSO_Sheet1.ColumnCount - 1
            Dim defaultColor As Color
            Dim insertCheck As Boolean = False
            Dim clearColor As Color

            ' Nothing is painted on an empty list, which also avoids indexing rows that do not
            ' exist.
            If spr_BeforeInvoiceSevenSO_Sheet1.RowCount <= 0 Then
                Exit Sub
            End If

            defaultColor = Color.FromArgb(255, 199, 60)
            ' The new row is highlighted before the old one is restored. Callers update
            ' beforeInvoiceSevenSOActiveRow only after this returns.
            spr_BeforeInvoiceSevenSO_Sheet1.Cells(row, shxNumber, row, shyNumber).BackColor = defaultColor

            ' When the stored row is the same as the new one, there is no previous row to restore.
            If beforeInvoiceSevenSOActiveRow = row Then Exit Sub
            ' A stored index beyond the current last row is not restored.
            If beforeInvoiceSevenSOActiveRow > spr_BeforeInvoiceSevenSO_Sheet1.RowCount() - 1 Then Exit Sub

            'チェック有り無しの判定
            If CBool(spr_BeforeInvoiceSevenSO_Sheet1.Cells(beforeInvoiceSevenSOActiveRow, 0).Value) Then
                insertCheck = True
            End If
            ' A checked previous row gets its parity shade back (even rows 220,230,255, odd rows
            ' 180,200,255), and an unchecked one is cleared with the unassigned clearColor.
            If insertCheck = True Then
                If beforeInvoiceSevenSOActiveRow Mod 2 = 0 Then
                    defaultColor = Color.FromArgb(220, 230, 255)
                Else
                    defaultColor = Color.FromArgb(180, 200, 255)
                End If
                spr_BeforeInvoiceSevenSO_Sheet1.Cells(beforeInvoiceSevenSOActiveRow, _
                                  shxNumber, beforeInvoiceSevenSOActiveRow, _
                                  shyNumber).BackColor = defaultColor
            Else
                spr_BeforeInvoiceSevenSO_Sheet1.Cells(beforeInvoiceSevenSOActiveRow, _
                                  shxNumber, beforeInvoiceSevenSOActiveRow, _
                                  shyNumber).BackColor = clearColor
            End If


        End Sub

        '************************************************************
        '　処理名：条件一覧(スプレッド)必須項目フォーム色付け.
        '　関　数：SetForeColorToConditionInvoiceSevenSOList()
        '　引　数：
        '　戻り値：
        '　処理説明：条件一覧(スプレッド)必須項目フォーム色付けを行う.
        '************************************************************
        Private Sub SetForeColorToConditionInvoiceSevenSOList()
            Dim sheetModel As FarPoint.Win.Spread.Model.ISheetDataModel
            Dim listForeColor As Color

            sheetModel = spr_ConditionInvoiceSevenSO_Sheet1.Models.Data

            listForeColor = New Color

            '一覧の活性状態に合わせてカラーを変える。
            If spr_ConditionInvoiceSevenSO.Enabled = True Then
                listForeColor = Color.Black
            Else
                listForeColor = Color.Gray
            End If

            ' Columns(1, 3) is a range, so columns 1 through 3 take the new foreground color.
            spr_ConditionInvoiceSevenSO_Sheet1.Columns(1, 3).ForeColor = listForeColor

        End Sub

        '************************************************************
        '　処理名：作成前一覧(スプレッド)必須項目フォーム色付け.
        '　関　数：SetForeColorToBeforeInvoiceSevenSOList()
        '　引　数：
        '　戻り値：
        '　処理説明：作成前一覧(スプレッド)必須項目フォーム色付けを行う.
        '************************************************************
        Private Sub SetForeColorToBeforeInvoiceSevenSOList()
            Dim sheetModel As FarPoint.Win.Spread.Model.ISheetDataModel
            Dim listForeColor As Color

            sheetModel = spr_BeforeInvoiceSevenSO_Sheet1.Models.Data

            listForeColor = New Color

            '一覧の活性状態に合わせてカラーを変える。
            If spr_BeforeInvoiceSevenSO.Enabled = True Then
                listForeColor = Color.Black
            Else
                listForeColor = Color.Gray
            End If

            ' Columns 1 through 4 of the before list take the new foreground color.
            spr_BeforeInvoiceSevenSO_Sheet1.Columns(1, 4).ForeColor = listForeColor

        End Sub

        '************************************************************
        '　処理名：カウントのタイトル設定.
        '　関　数：SetDataToCountTitle()
        '　引　数：
        '　戻り値：
        '　処理説明：カウントのタイトル設定を行う.
        '************************************************************
        Private Sub SetDataToCountTitle()
            Dim title As String
            ' resultInvoiceSevenSO picks the caption: the count of statements created when True,
            ' and the count of send files created when False.
            If resultInvoiceSevenSO = True Then
                title = "明細書作成済件数："
            Else
                title = "送付ファイル作成済件数："
            End If
            lbl_Kensu.Text = title
        End Sub

        '************************************************************
        '　処理名：期間指定_データセット.
        '　関　数：SetDataToServiceMonthGroup()
        '　引　数：
        '　戻り値：
        '　処理説明：期間指定のデータセットを行う.
        '************************************************************
        Private Sub SetDataToServiceMonthGroup()
            ' Setting the initial offer month on the month input is delegated entirely to
            ' UIDateUtil.SetOfferMonth.
            UIDateUtil.SetOfferMonth(idt_ServiceMonth)
        End Sub

        '************************************************************
        '　処理名：作成前総数データセット.
        '　関　数：SetDataToBeforeUserCount()
        '　引　数：count 件数
        '　戻り値：
        '　処理説明：作成前総数のデータセットを行う.
        '************************************************************
        Private Sub SetDataToBeforeUserCount(ByVal count As Integer)
            Dim lcount As String
            Dim retcount As Integer
            Dim iPtr As Integer

            ' This counts rows 0 through count - 1 whose column 0 converts to True. When count is
            ' 0 the loop does not run and the result stays 0.
            retcount = 0
            For iPtr = 0 To count - 1
                If CBool(spr_BeforeInvoiceSevenSO_Sheet1.Cells(iPtr, 0).Value) Then
                    retcount = retcount + 1
                End If
            Next
            ' The format is checked／total followed by 名, with "###0" giving no digit grouping. For
            ' example, 3 checked out of 12 gives "3／12 名", which is 6 characters, so PadLeft(11)
            ' adds 5 leading spaces to right-align it.
            lcount = retcount.ToString() + "／" + count.ToString("###0") + " 名"
            lbl_BeforeUserCount.Text = lcount.PadLeft(11)

        End Sub

        '************************************************************
        '　処理名：作成済一覧(スプレッド)件数表示.
        '　関　数：SetDataToAfterUserCount()
        '　引　数：count 件数
        '　戻り値：
        '　処理説明：作成済一覧(スプレッド)件数表示を行う.
        '************************************************************
        Private Sub SetDataToAfterUserCount(ByVal count As Integer)

            ' The created-list count has no checked part. For example, 7 rows show "7 件", and 0
            ' rows show "0 件".
            lbl_AfterUserCount.Text = count.ToString("###0") + " 件"

        End Sub

        '************************************************************
        '　処理名：条件一覧(スプレッド)データセット.
        '　関　数：SetDataToConditionInvoiceSevenSOList()
        '　引　数：
        '　戻り値：
        '　処理説明：条件一覧(スプレッド)データセットを行う.
        '************************************************************
        Private Sub SetDataToConditionInvoiceSevenSOList()
            Dim conditionList As System.Collections.IList
            Dim conditionItem As InvoiceSevenSOConditions
            Dim lastoffermonth As String = DateUtil.ToDominicalMonth(idt_ServiceMonth.Text)
            Dim controller As New InvoiceSevenSOController
            ' 条件リストを取得.
            conditionList = Nothing
            ' The controller returns the list of conditions for that month.
            conditionList = controller.GetConditionsList(lastoffermonth)
            '行数設定
            Dim sheetModel As FarPoint.Win.Spread.Model.ISheetDataModel = spr_ConditionInvoiceSevenSO_Sheet1.Models.Data
            ' The row count is set before the loop so that each SetValue call below addresses a
            ' row that already exists. This also drops any rows from an earlier fill.
            sheetModel.RowCount = conditionList.Count
            ' Row layout: column 0 starts unchecked, columns 1 and 2 hold the service code and
            ' name, and column 3 keeps the whole InvoiceSevenSOConditions object for later use.
            For i As Integer = 0 To conditionList.Count - 1
                'DTOキャスト
                conditionItem = CType(conditionList(i), InvoiceSevenSOConditions)
                'データセット
                sheetModel.SetValue(i, 0, False)
                sheetModel.SetValue(i, 1, conditionItem.GetServiceCode)
                sheetModel.SetValue(i, 2, conditionItem.GetServiceName)
                sheetModel.SetValue(i, 3, conditionItem)
            Next
        End Sub
#End Region

    End Class
End Namespace
