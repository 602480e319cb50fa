' Opens the ledger and service-master screens in reference mode, reloads the condition, before and
' after grids, keeps the grids' vertical scroll bars visible, draws row numbers and tidies up on
' close. The menu handlers share one CommonInfo in promotion and the child-screen fields.
' ReferenceModeClose disposes those fields before a new child screen is built and again when the
' form closes. DoCreation2 disables the controls, loads the three grids, then re-enables them in a
' set order. The scroll-bar routines keep each bar in a field and re-show it whenever the grid
' hides it.
Imports UI.Hlp
Imports Business
Imports Business.Common
Imports Business.Ledger.MUser.TO
Imports Util.Logger


Namespace UI.Benefit

    Partial Public Class InvoiceSevenSOUserListControl
        Inherits System.Windows.Forms.Form

#Region "メンバー変数"

        'オブザーバ情報

        '処理モード格納用

        '作成処理可否通知用

        '' 参照ファイル用

        '' 参照ファイル用

        '' 参照ファイル用

        ' 共通情報クラス

#End Region

#Region "デリゲート"

        ''' <summary>業務例外を通知するデリゲート</summary>
        ''' <param name="ex">業務例外</param>
        ''' <remarks>業務例外を通知する時に呼んでください。</remarks>
        Private Delegate Sub ThrowBusinessExceptionsDelegate(ByVal ex As BusinessException)

        ''' <summary>例外を通知するデリゲート</summary>
        ''' <param name="ex">例外</param>
        ''' <remarks>例外を通知する時に呼んでください。</remarks>
        Private Delegate Sub ThrowExceptionsDelegate(ByVal ex As Exception)

        ''' <summary>引数無し・戻り値無しの汎用デリゲート</summary>
        ''' <remarks></remarks>
        Private Delegate Sub VoidDelegate()

#End Region

#Region "イベントハンドラ"

        ''' <summary>
        ''' Opens the insurance ledger for reference. Any child screen from earlier is disposed
        ''' first. A fresh CommonInfo carries the user and insurer codes of the selected row on the
        ''' active tab. If that tab's grid is empty or has no selected row, the codes are left unset
        ''' and the screen opens without them.
        ''' </summary>
        Private Sub mnu_InsuranceLedgerForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_InsuranceLedgerForm.Click
            ReferenceModeClose()
            ToolStripMenuItem.DropDown.Close()
            insuranceLedgerControl = New UI.Ledger.InsuranceLedgerControl()
            promotion = New CommonInfo() ' 共通情報クラスインスタンス生成
            promotion.IsReference = True ' 参照モードセット

            ' Tab 0 shows the before grid. The two grids place the codes in different columns:
            ' cells 2 and 3 in the before grid, cells 1 and 2 in the after grid.
            If tab_InvoiceSevenSO.SelectedIndex = 0 Then
                If spr_BeforeInvoiceSevenSO.RowCount > 0 AndAlso spr_BeforeInvoiceSevenSO.SelectedRows.Count > 0 Then
                    promotion.RiyousyaCode = spr_BeforeInvoiceSevenSO.Rows(spr_BeforeInvoiceSevenSO.SelectedRows.Item(0).Index).Cells(2).Value.ToString 'パラメータ(利用者コード)セット
                    promotion.InsuranceCode = spr_BeforeInvoiceSevenSO.Rows(spr_BeforeInvoiceSevenSO.SelectedRows.Item(0).Index).Cells(3).Value.ToString 'パラメータ(保険者コード)セット
                End If
            Else
                If spr_AfterInvoiceSevenSO.RowCount > 0 AndAlso spr_AfterInvoiceSevenSO.SelectedRows.Count > 0 Then
                    promotion.RiyousyaCode = spr_AfterInvoiceSevenSO.Rows(spr_AfterInvoiceSevenSO.SelectedRows.Item(0).Index).Cells(1).Value.ToString 'パラメータ(利用者コード)セット
                    promotion.InsuranceCode = spr_AfterInvoiceSevenSO.Rows(spr_AfterInvoiceSevenSO.SelectedRows.Item(0).Index).Cells(2).Value.ToString 'パラメータ(保険者コード)セット
                End If
            End If

            ' Only this screen also gets a start month, taken from the service month picker's
            ' JapaneseDate converted to a string.
            promotion.KaisiNengetsu = CType(idt_ServiceMonth.JapaneseDate, String)

            ' Passing Me as the last argument hands this form to the child screen along with the
            ' owner and parameters.
            insuranceLedgerControl.Show(Me.Owner, promotion, Me)

        End Sub

        ''' <summary>
        ''' Same steps as the insurance ledger handler, but no start month is passed.
        ''' </summary>
        Private Sub mnu_UserLedgerForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_UserLedgerForm.Click
            ReferenceModeClose()
            ToolStripMenuItem.DropDown.Close()
            userLedgerControl = New UI.Ledger.UserLedgerControl()
            promotion = New CommonInfo() ' 共通情報クラスインスタンス生成
            promotion.IsReference = True ' 参照モードセット

            If tab_InvoiceSevenSO.SelectedIndex = 0 Then
                If spr_BeforeInvoiceSevenSO.RowCount > 0 AndAlso spr_BeforeInvoiceSevenSO.SelectedRows.Count > 0 Then
                    promotion.RiyousyaCode = spr_BeforeInvoiceSevenSO.Rows(spr_BeforeInvoiceSevenSO.SelectedRows.Item(0).Index).Cells(2).Value.ToString 'パラメータ(利用者コード)セット
                    promotion.InsuranceCode = spr_BeforeInvoiceSevenSO.Rows(spr_BeforeInvoiceSevenSO.SelectedRows.Item(0).Index).Cells(3).Value.ToString 'パラメータ(保険者コード)セット
                End If
            Else
                If spr_AfterInvoiceSevenSO.RowCount > 0 AndAlso spr_AfterInvoiceSevenSO.SelectedRows.Count > 0 Then
                    promotion.RiyousyaCode = spr_AfterInvoiceSevenSO.Rows(spr_AfterInvoiceSevenSO.SelectedRows.Item(0).Index).Cells(1).Value.ToString 'パラメータ(利用者コード)セット
                    promotion.InsuranceCode = spr_AfterInvoiceSevenSO.Rows(spr_AfterInvoiceSevenSO.SelectedRows.Item(0).Index).Cells(2).Value.ToString 'パラメータ(保険者コード)セット
                End If
            End If

            userLedgerControl.Show(Me.Owner, promotion, Me)

        End Sub

        ''' <summary>
        ''' The service master gets only the reference flag; no user or insurer code is read from
        ''' the grids.
        ''' </summary>
        Private Sub mnu_ServiceMasterControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_ServiceMasterControl.Click
            ReferenceModeClose()
            ToolStripMenuItem.DropDown.Close()
            serviceMasterControl = New UI.SCR.ServiceMasterControl()
            promotion = New CommonInfo() ' 共通情報クラスインスタンス生成
            promotion.IsReference = True ' 参照モードセット

            serviceMasterControl.Show(Me.Owner, promotion, Me)
        End Sub

#End Region

#Region "メソッド"

        ''' <summary>
        ''' データを確定件数分データをセットする
        ''' </summary>
        ''' <remarks /> 
        Private Sub DoCreation2()

            '処理モードの制御
            editting = True

            ' Controls are first disabled (arguments 0 and False) and the data is loaded. Only
            ' some controls are then re-enabled (arguments 1 and True). The before grid, input
            ' button and commit button are left in their disabled state here.
            Dim waitingDialog As New WaitingForm
            Try
                waitingDialog.Show()
                ' Lets the waiting dialog paint before the loading calls block the UI thread.
                Application.DoEvents()
                SetControlToConditionInvoiceSevenSOList(0)
                SetControlToSetServiceCodeBtn(False)
                SetControlToBeforeInvoiceSevenSOList(0)
                SetControlToAfterInvoiceSevenSOList(0)
                SetControlToInputBtn(False)
                SetControlToReferenceBtn(False)
                SetControlToCommitBtn(False)

                ' Set to True before any of the grids are loaded.
                resultInvoiceSevenSO = True
                SetDataToConditionInvoiceSevenSOList()
                SetDataToBeforeInvoceSevenSOList()
                SetUntransmissonInvoiceSevenSOInfoDataToAfterInvoceSevenSOList()

                SetControlToConditionInvoiceSevenSOList(1)
                SetSheetViewAddSelection(spr_ConditionInvoiceSevenSO, 0)
                SetControlToSetServiceCodeBtn(True)
                SetControlToAfterInvoiceSevenSOList(1)

                ' The display combo goes back to its first entry after every reload.
                icmb_Hyoji.SelectedIndex = 0

                SetDataToCountTitle()
                SetControlToTabInvoceSevenSOBefore(True)
                SetSheetViewAddSelection(spr_AfterInvoiceSevenSO, 0)
                SetControlToReferenceBtn(True)
                ' The first tab is selected after reloading.
                tab_InvoiceSevenSOSelected(0)

            Catch ex As Exception
                ' The exception is logged here because only its message is carried on in the
                ' BusinessException.
                Call LogUtil.WriteLog(ex, Nothing)
                Throw New BusinessException(ex.Message, Nothing)
            Finally
                ' Runs on success and on failure, so the waiting dialog never stays open.
                waitingDialog.Close()
            End Try

        End Sub

        ''' <summary>
        ''' Dispose
        ''' </summary>
        ''' <remarks />
        Private Sub ReferenceModeClose()
            ' Each child-screen field that is set is disposed. The fields keep their references
            ' afterwards, so a later call runs Dispose on the same objects again.
            If officeLedgerControl IsNot Nothing Then
                officeLedgerControl.Dispose()
            End If
            If insuranceLedgerControl IsNot Nothing Then
                insuranceLedgerControl.Dispose()
            End If
            If userLedgerControl IsNot Nothing Then
                userLedgerControl.Dispose()
            End If
            If serviceMasterControl IsNot Nothing Then
                serviceMasterControl.Dispose()
            End If
        End Sub

        ''' <summary>
        ''' shownイベント
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Private Sub InvoiceSevenSOUserListControl_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
            ' The form is brought to the front before the service month check runs.
            Me.BringToFront()
            ServiceMonth_check()
        End Sub

        ''' <summary>
        ''' The observer is notified first, then this form is disposed, then any child screens
        ''' opened from its menus.
        ''' </summary>
        Private Sub InvoiceSevenSOUserListControl_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
            'オブザーバに通知する
            observable.NotifyMenu()


            'コントロールのリソース等を破棄します。
            Me.Dispose()

            Call ReferenceModeClose()

        End Sub

#End Region 'メソッド

#Region "スプレッドスクロールバー"

        ''' <summary>
        ''' Looks through the grid's child controls for its vertical scroll bar. The first one found
        ''' is stored in a field and made visible, and the search stops there.
        ''' </summary>
        Private Sub spr_BeforeInvoiceSevenSO_ScrollBar_Load(ByVal datagrid As DataGridView)
            ' Mono の DataGridView は描画のたびにスクロールバーを隠すため、表示し直すと描画が終わらない。
            If Type.GetType("Mono.Runtime") IsNot Nothing Then Exit Sub


            'スクロールバーの設定

            For Each ctl As Control In datagrid.Controls
                If TypeOf ctl Is VScrollBar Then

                    Me.spr_BeforeInvoiceSevenSOVsBar = CType(ctl, VScrollBar)

                    ' Removing before adding keeps exactly one VisibleChanged subscription when
                    ' this routine runs more than once.
                    RemoveHandler spr_BeforeInvoiceSevenSOVsBar.VisibleChanged, AddressOf spr_BeforeInvoiceSevenSO_VsBar_VisibleChanged
                    AddHandler spr_BeforeInvoiceSevenSOVsBar.VisibleChanged, AddressOf spr_BeforeInvoiceSevenSO_VsBar_VisibleChanged

                    spr_BeforeInvoiceSevenSOVsBar.Visible = True
                    Exit For

                End If
            Next
        End Sub

        ''' <summary>
        ''' Whenever the grid hides its scroll bar, this handler puts it back along the right inner
        ''' edge and shows it again. The handler is detached while it works so that Show does not
        ''' re-enter it, and it is attached again at the end.
        ''' </summary>
        Private Sub spr_BeforeInvoiceSevenSO_VsBar_VisibleChanged(sender As System.Object, e As System.EventArgs)

            RemoveHandler spr_BeforeInvoiceSevenSOVsBar.VisibleChanged, AddressOf spr_BeforeInvoiceSevenSO_VsBar_VisibleChanged

            If spr_BeforeInvoiceSevenSOVsBar.Visible = False Then

                Dim gakusyo As Integer = 2

                ' Example: client width 500 and bar width 17 give x = 482 at y = 1. With client
                ' height 300, the bar height is 298, leaving one pixel top and bottom.
                spr_BeforeInvoiceSevenSOVsBar.Location = New Point(spr_BeforeInvoiceSevenSO.ClientRectangle.Width - spr_BeforeInvoiceSevenSOVsBar.Width - 1, 1)

                spr_BeforeInvoiceSevenSOVsBar.Size = New Size(spr_BeforeInvoiceSevenSOVsBar.Width, spr_BeforeInvoiceSevenSO.ClientRectangle.Height - gakusyo)

                spr_BeforeInvoiceSevenSOVsBar.Show()

            End If

            AddHandler spr_BeforeInvoiceSevenSOVsBar.VisibleChanged, AddressOf spr_BeforeInvoiceSevenSO_VsBar_VisibleChanged

        End Sub

        ''' <summary>
        ''' Same search as for the before grid. Here the bar is always shown, but it is enabled only
        ''' when the rows overflow the visible area.
        ''' </summary>
        Private Sub spr_AfterInvoiceSevenSO_ScrollBar_Load(ByVal datagrid As DataGridView)
            ' Mono の DataGridView は描画のたびにスクロールバーを隠すため、表示し直すと描画が終わらない。
            If Type.GetType("Mono.Runtime") IsNot Nothing Then Exit Sub


            'スクロールバーの設定

            For Each ctl As Control In datagrid.Controls
                If TypeOf ctl Is VScrollBar Then

                    Me.spr_AfterInvoiceSevenSOVsBar = CType(ctl, VScrollBar)

                    RemoveHandler spr_AfterInvoiceSevenSOVsBar.VisibleChanged, AddressOf spr_AfterInvoiceSevenSO_VsBar_VisibleChanged
                    AddHandler spr_AfterInvoiceSevenSOVsBar.VisibleChanged, AddressOf spr_AfterInvoiceSevenSO_VsBar_VisibleChanged

                    ' Visible rows are (grid height − header height) / first row height, rounded
                    ' down. Example: (300 − 30) / 24 gives 11, so 12 rows enable the bar and 11
                    ' leave it disabled. The RowCount > 0 test keeps Rows(0) from being read on an
                    ' empty grid.
                    If spr_AfterInvoiceSevenSO.RowCount > 0 AndAlso spr_AfterInvoiceSevenSO.RowCount > Int((spr_AfterInvoiceSevenSO.Height - spr_AfterInvoiceSevenSO.ColumnHeadersHeight) / spr_AfterInvoiceSevenSO.Rows(0).Height) Then
                        spr_AfterInvoiceSevenSOVsBar.Visible = True
                        spr_AfterInvoiceSevenSOVsBar.Enabled = True
                    Else
                        spr_AfterInvoiceSevenSOVsBar.Visible = True
                        spr_AfterInvoiceSevenSOVsBar.Enabled = False
                    End If
                    Exit For

                End If
            Next
        End Sub

        ''' <summary>
        ''' Same re-show mechanism as the before grid's handler, using the after grid's size.
        ''' </summary>
        Private Sub spr_AfterInvoiceSevenSO_VsBar_VisibleChanged(sender As System.Object, e As System.EventArgs)

            RemoveHandler spr_AfterInvoiceSevenSOVsBar.VisibleChanged, AddressOf spr_AfterInvoiceSevenSO_VsBar_VisibleChanged


            If spr_AfterInvoiceSevenSOVsBar.Visible = False Then

                Dim gakusyo As Integer = 2

                spr_AfterInvoiceSevenSOVsBar.Location = New Point(spr_AfterInvoiceSevenSO.ClientRectangle.Width - spr_AfterInvoiceSevenSOVsBar.Width - 1, 1)

                spr_AfterInvoiceSevenSOVsBar.Size = New Size(spr_AfterInvoiceSevenSOVsBar.Width, spr_AfterInvoiceSevenSO.ClientRectangle.Height - gakusyo)

                spr_AfterInvoiceSevenSOVsBar.Show()

            End If

            AddHandler spr_AfterInvoiceSevenSOVsBar.VisibleChanged, AddressOf spr_AfterInvoiceSevenSO_VsBar_VisibleChanged

        End Sub

#End Region

#Region "スプレッド2"

        ''' <summary>
        ''' Writes the 1-based row number right-aligned in the row header, 4 pixels below the row
        ''' top. The number is drawn in black while the grid is enabled and gray while it is
        ''' disabled.
        ''' </summary>
        Private Sub spr_BeforeInvoiceSevenSO_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles spr_BeforeInvoiceSevenSO.RowPostPaint

            Dim gazouRect As System.Drawing.Rectangle = _
                 New System.Drawing.Rectangle(e.RowBounds.Location.X, _
                  e.RowBounds.Location.Y + 4, _
                  Me.spr_BeforeInvoiceSevenSO.RowHeadersWidth, _
                  e.RowBounds.Height)

            Dim colorWmode As System.Drawing.Color
            If spr_BeforeInvoiceSevenSO.Enabled Then
                colorWmode = System.Drawing.Color.Black
            Else
                colorWmode = System.Drawing.Color.Gray
            End If

            'スプレッドの一番左の項目部分にも
            '行番号を表示するように指定
            System.Windows.Forms.TextRenderer.DrawText(e.Graphics, (e.RowIndex + 1).ToString(), _
            spr_BeforeInvoiceSevenSO.DefaultCellStyle.Font, gazouRect, colorWmode, _
                      System.Windows.Forms.TextFormatFlags.Right)
        End Sub

#End Region

#Region "条件スプレッド"

        ''' <summary>
        ''' A double-click on any cell selects column 0 of that row. Row index −1 is the column
        ''' header, which is ignored.
        ''' </summary>
        Private Sub spr_ConditionInvoiceSevenSO_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles spr_ConditionInvoiceSevenSO.CellDoubleClick
            If (e.RowIndex) <> -1 Then
                spr_ConditionInvoiceSevenSO.Rows(e.RowIndex).Cells(0).Selected = True
            End If

        End Sub
#End Region

#Region "処理内容スプレッド"
        ''' <summary>
        ''' A single click on any cell selects column 0 of that row. Header clicks (row −1) are
        ''' ignored.
        ''' </summary>
        Private Sub spr_AfterInvoiceSevenSO_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles spr_AfterInvoiceSevenSO.CellClick
            If (e.RowIndex) <> -1 Then
                spr_AfterInvoiceSevenSO.Rows(e.RowIndex).Cells(0).Selected = True
            End If
        End Sub
#End Region

        ''' <summary>
        ''' The manual submenu is rebuilt each time the menu drops down.
        ''' </summary>
        Private Sub ToolStripMenuItem_DropDownOpening(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem.DropDownOpening
            Call SetFormHelp.SetSubItem(Me.mnu_Manual)
        End Sub

        ''' <summary>
        ''' The provision label is lime and bold while the service month picker is enabled, and pale
        ''' cyan with a regular font otherwise.
        ''' </summary>
        Private Sub SetLabelColor()
            If idt_ServiceMonth.Enabled = True Then
                Me.lbl_Teikyo.BackColor = System.Drawing.Color.Lime
                Me.lbl_Teikyo.Font = New System.Drawing.Font( _
                        "ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold)
            Else
                Me.lbl_Teikyo.BackColor = Color.FromArgb(192, 255, 255)
                Me.lbl_Teikyo.Font = New System.Drawing.Font( _
                        "ＭＳ ゴシック", 9.75!)
            End If
        End Sub
    End Class
End Namespace
