' Lets the user pick either the unsent insurer-return claim year or one of the already-sent claim
' years for a given service month, and hands the choice back to the caller through the getter
' functions. ShowDialog loads all data from InvoiceSevenSOController before the form is shown,
' fills the grid with the sent years and sets the two option buttons. The Load event then applies
' the current option to the grid. Selecting a row or the unsent option ends in DoSelect, which
' stores the claim year, its result list and the selection flags, then closes the form.
Option Strict On
Option Explicit On 
Imports Business.Sender.TO
Imports Business.Benefit.TO

Namespace UI.Benefit
    Public Class InvoiceSevenSOHistoryForm

#Region "プロパティ"
        ''' <summary>
        ''' 保険者返戻の一覧
        ''' </summary>
        ''' <remarks></remarks>
        Private invoiceSevenSOInfoList As IList = Nothing

        ''' <summary>
        ''' 未送信の一覧
        ''' </summary>
        ''' <remarks></remarks>
        Private unTransmissonInvoiceSevenSOInfoList As IList = Nothing

        ''' <summary>
        ''' 選択請求年
        ''' </summary>
        ''' <remarks></remarks>
        Private objectClaimYear As ClaimYear = Nothing

        ''' <summary>
        ''' 未送信の請求年
        ''' </summary>
        ''' <remarks></remarks>
        Private unTransmissionClaimYear As ClaimYear = Nothing

        ''' <summary>
        ''' 送信済の請求年一覧
        ''' </summary>
        ''' <remarks></remarks>
        Private transmissionClaimYears As IList = Nothing

        ''' <summary>
        ''' サービス提供年月
        ''' </summary>
        ''' <remarks></remarks>
        Private serviceMonth As String = String.Empty

        ''' <summary>
        ''' 未送信選択OptionBtjの選択状態
        ''' </summary>
        ''' <remarks></remarks>
        Private unTransmissionInvoiceSevenSO As Boolean = False

        ''' <summary>
        ''' 選択状態チェック
        ''' </summary>
        ''' <remarks></remarks>
        Private selectedInvoiceSevenSO As Boolean = False

        ''' <summary>
        ''' フォームオープン状態
        ''' </summary>
        ''' <remarks></remarks>
        Private isLoad As Boolean = False

        ''' <summary>
        ''' データグリッドのスクロールバーオブジェクトを格納する
        ''' </summary>
        ''' <remarks></remarks>
        Private spr_HistoryList_VsBar As VScrollBar

#End Region


        

        ''' <summary>
        ''' 参照対象選択画面を開きます.
        ''' </summary>
        ''' <param name="owner">親ウィンドウ</param>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <returns>OKボタン押下の場合はTrue、それ以外はFalseを返します。</returns>
        ''' <remarks></remarks>
        Public Overloads Function ShowDialog(ByVal owner As IWin32Window, ByVal serviceMonth As String) As DialogResult

            ' フォームオープン (スクロールバー取得の為のフラグ)
            isLoad = True

            ' サービス提供年月を格納
            Me.serviceMonth = serviceMonth

            '作成中の保険者訂正のデータを取得する
            unTransmissionClaimYear = GetDataToUnTransmissionClaimYear(serviceMonth)

            ' 作成済の保険者訂正のデータを取得する
            transmissionClaimYears = GetDataToTransmissionClaimYears(serviceMonth)

            '未種川請求データに未送信の保険者訂正一覧を取得する
            unTransmissonInvoiceSevenSOInfoList = GetDataToInvoceSevenSOList(unTransmissionClaimYear)

            ' 作成中のデータが存在しない場合、未選択のOptionBtnを使用不能にする
            SetControlToUnTransmissionOptionBtn()

            ' 主キーのサービス提供年月をグループBOXに格納する
            SetDataToServiceMonth(serviceMonth)

            ' Every field used by the Load handler (both claim-year sources, the unsent list, the
            ' option button states and the grid rows) is filled above, so this call must stay
            ' last.
            Return MyBase.ShowDialog(owner)
        End Function

        ''' <summary>
        ''' 選択ボタン押下時処理を行う.
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub btn_Select_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Select.Click
            ' Whether the button is enabled is decided by SetControlToSelectBtn, so DoSelect is
            ' only reached from here when the unsent option is checked or the grid has a selected
            ' row.
            DoSelect()
        End Sub

        ''' <summary>
        ''' データグリッドダブルクリック時処理を行う.
        ''' </summary>
        Private Sub spr_HistoryList_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_HistoryList.CellDoubleClick
            ' Row index -1 is the column header row, so double-clicking a header does nothing.
            If e.RowIndex <> -1 Then
                ' Moves the current cell to column 0 of the clicked row before DoSelect reads
                ' SelectedRows(0).
                spr_HistoryList.Rows(e.RowIndex).Cells(0).Selected = True
                ' The enabled check reuses the button's rule, so a double-click cannot select
                ' anything the button itself would refuse.
                If btn_Select.Enabled Then
                    DoSelect()
                End If
            End If
        End Sub

        ''' <summary>
        ''' キャンセルボタン押下時処理を行う.
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub btn_Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Cancel.Click
            ' Clearing the flag is how the caller learns the dialog was cancelled; neither this
            ' handler nor DoSelect sets DialogResult, so IsSelectedInvoiceSevenSO reports the
            ' outcome.
            selectedInvoiceSevenSO = False
            Me.Close()
        End Sub

        ''' <summary>
        ''' OptionBtn ChangeValueイベント
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Private Sub rdo_UnTransmission_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdo_UnTransmission.CheckedChanged
            '未選択のOptionBtnを押下した場合
            DoOptionBtnSelect()
        End Sub


        ''' <summary>
        ''' 選択ボタン制御.
        ''' </summary>
        ''' <param name="mode"></param>
        ''' <remarks></remarks>
        Private Sub SetControlToSelectBtn(ByVal mode As Boolean)

            ' With mode True the unsent option always enables the button, because its data was
            ' checked when the option was enabled. The sent option enables it only when the grid
            ' has rows and a selected row. With mode False the button is always disabled.
            Select Case mode
                Case True
                    '未送信選択時の場合
                    If rdo_UnTransmission.Checked Then
                        btn_Select.Enabled = True
                    ElseIf spr_HistoryList.SelectedRows.Count > 0 And spr_HistoryList.RowCount <> 0 Then
                        btn_Select.Enabled = True
                    Else
                        btn_Select.Enabled = False
                    End If
                Case False
                    btn_Select.Enabled = False
            End Select
        End Sub

        ''' <summary>
        ''' 作成中のデータが存在しない場合、選択OptionBtnを使用不能にする
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub SetControlToUnTransmissionOptionBtn()
            '送信済情報を取得する
            RemoveHandler rdo_UnTransmission.CheckedChanged, AddressOf rdo_UnTransmission_CheckedChanged
            '送信済情報を格納する
            Dim transmissonHistoryList As SortedList = SetDataToTransmissionHistoryList()
            '送信済請求年が存在しないor、一覧が存在しない場合Falseを返す
            If transmissionClaimYears Is Nothing OrElse transmissionClaimYears.Count = 0 Then
                ' No sent claim years at all, so the sent option is disabled and unchecked.
                rdo_Transmission.Enabled = False
                rdo_Transmission.Checked = False
            ElseIf transmissonHistoryList Is Nothing OrElse transmissonHistoryList.Count = 0 Then
                '作成中請求年月＋送信済み一覧が存在しない場合、Falseを返す
                rdo_Transmission.Enabled = False
                rdo_Transmission.Checked = False
            Else
                ' The sent option is enabled only when the filtered grid list from
                ' SetDataToTransmissionHistoryList has at least one entry, not merely when sent
                ' claim years exist.
                rdo_Transmission.Enabled = True
                rdo_Transmission.Checked = True
            End If

            '作成中請求年が存在しない場合、falseを返す
            If unTransmissionClaimYear Is Nothing Then
                ' GetDataToInvoceSevenSOList returns Nothing when this claim year is Nothing, so
                ' both branches that disable the unsent option cover the no-data case.
                rdo_UnTransmission.Enabled = False
                rdo_UnTransmission.Checked = False
            ElseIf unTransmissonInvoiceSevenSOInfoList Is Nothing _
                    OrElse unTransmissonInvoiceSevenSOInfoList.Count = 0 Then
                '作成中請求データが存在しない場合、Falseを返す
                rdo_UnTransmission.Enabled = False
                rdo_UnTransmission.Checked = False
            Else
                ' The unsent option's state is applied after the sent option's, so when both have
                ' data it is checked last.
                rdo_UnTransmission.Enabled = True
                rdo_UnTransmission.Checked = True
            End If
            ' The handler was detached at the start so that setting Checked during setup does not
            ' run DoOptionBtnSelect before the form is loaded. The Load event runs it once
            ' instead.
            AddHandler rdo_UnTransmission.CheckedChanged, AddressOf rdo_UnTransmission_CheckedChanged
        End Sub

        ''' <summary>
        ''' TELBOに存在する作成中の保険者返戻データを取得する
        ''' </summary>
        ''' <param name="serviceMonth">提供年月</param>
        ''' <returns></returns>
        ''' <remarks>請求年単位で取得する</remarks>
        Private Function GetDataToUnTransmissionClaimYear(ByVal serviceMonth As String) As ClaimYear
            ' A new controller is created for each call. The result is Nothing when the controller
            ' finds no unsent claim year, which disables the unsent option.
            Dim invoiceConroller As New Controller.Benefit.InvoiceSevenSOController
            Dim claimMonth As ClaimYear = invoiceConroller.GetUntransmissionClaimYear(serviceMonth)
            Return claimMonth
        End Function

        ''' <summary>
        ''' TELBOに存在する送信済み保険者返戻データを取得する
        ''' </summary>
        ''' <param name="serviceMonth">提供年月</param>
        ''' <returns></returns>
        ''' <remarks>請求年単位で取得する</remarks>
        Private Function GetDataToTransmissionClaimYears(ByVal serviceMonth As String) As IList
            ' The list may be Nothing or empty; SetControlToUnTransmissionOptionBtn and
            ' SetDataToTransmissionHistoryList both treat either case as no sent years.
            Dim invoiceConroller As New Controller.Benefit.InvoiceSevenSOController
            Dim claimMonth As IList = invoiceConroller.GetTransmissionClaimYears(serviceMonth)
            Return claimMonth
        End Function

        ''' <summary>
        ''' 請求年に該当する保険者返戻一覧を返す
        ''' </summary>
        ''' <param name="claimYear"></param>
        ''' <returns></returns>
        Private Function GetDataToInvoceSevenSOList(ByVal claimYear As ClaimYear) As IList

            ' A Nothing claim year gives a Nothing list without calling the controller.
            If claimYear Is Nothing Then Return Nothing
            Dim invoiceSevenSOController As New Controller.Benefit.InvoiceSevenSOController
            Return invoiceSevenSOController.GetInvoiceSevenSOResult(claimYear)
        End Function

        ''' <summary>
        ''' サービス提供年月を和暦(SHOWA 53年3月)に変換をし、画面に表示する
        ''' </summary>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <remarks></remarks>
        Private Sub SetDataToServiceMonth(ByVal serviceMonth As String)
            '実行明細書作成年月に格納
            lbl_ServiceMonth.Text = Util.DateUtil.ToJapaneseMonth(serviceMonth)
        End Sub

        ''' <summary>
        ''' 送信済み保険者返戻一覧を操作する
        ''' </summary>
        ''' <remarks></remarks>
        Private Function SetDataToTransmissionHistoryList() As SortedList

            ' The grid is cleared before the early return, so with no sent years the grid stays
            ' empty and Nothing is returned.
            Dim invoiceSevenSOController As New Controller.Benefit.InvoiceSevenSOController
            ' データグリッドビュー行数再設定
            spr_HistoryList.RowCount = 0
            '送信済～末行まで
            If transmissionClaimYears Is Nothing OrElse transmissionClaimYears.Count = 0 Then Return Nothing
            Dim claimYear As ClaimYear = Nothing
            ' Rows are kept ordered by claim date through Util.DescendingComparer. SortedList.Add
            ' throws ArgumentException on a duplicate key, so two qualifying years with the same
            ' claim date raise an error here.
            Dim transmissionClaimYearList As New SortedList(New Util.DescendingComparer())
            For Each clYear As ClaimYear In transmissionClaimYears
                ' A year is kept only if its exchange info identification number equals "7113" and
                ' the controller returns at least one result for it. For example, with three years
                ' identified as "7113", "7113" and another value, where the second has zero
                ' results, only the first becomes a row. Each year costs one controller call.
                If clYear.GetExchangeInfoIdentificationNo.Equals("7113") _
                    AndAlso invoiceSevenSOController.GetInvoiceSevenSOResult(clYear).Count > 0 Then
                    transmissionClaimYearList.Add(clYear.GetClaimDate, clYear)
                End If
            Next
            For i As Integer = 0 To (transmissionClaimYearList.GetValueList().Count - 1)

                ' The grid grows one row at a time, so row i always exists before its cells are
                ' written.
                spr_HistoryList.RowCount += 1
                claimYear = DirectCast(transmissionClaimYearList.GetValueList().Item(i), ClaimYear)
                ' Column 0 shows the claim month and column 1 the claim date, both converted to
                ' Japanese display text.
                spr_HistoryList.Rows(i).Cells(0).Value = Util.DateUtil.ToJapaneseMonth(claimYear.GetClaimMonth())
                spr_HistoryList.Rows(i).Cells(1).Value = Util.DateUtil.ToJapaneseTime(claimYear.GetClaimDate())
                ' Column 2 keeps the ClaimYear object itself; DoSelect reads it back from here for
                ' the selected row.
                spr_HistoryList.Rows(i).Cells(2).Value = claimYear
            Next
            ' The return value is used only by SetControlToUnTransmissionOptionBtn to decide
            ' whether the sent option can be enabled.
            Return transmissionClaimYearList
        End Function

        ''' <summary>
        ''' 未送信データ件数を格納する
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub SetDataToUnTransmissionHistoryList()
            ' isLoad is set in ShowDialog and never cleared here, so once the dialog has been
            ' opened this always empties the grid.
            If isLoad Then
                spr_HistoryList.RowCount = 0
            Else
                Return
            End If

        End Sub

        ''' <summary>
        ''' 選択ボタン押下時処理を行う
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub DoSelect()
            '未送信選択時の場合
            If rdo_UnTransmission.Checked Then
                '選択した請求年を格納
                objectClaimYear = unTransmissionClaimYear
                '作成中選択とする
                unTransmissionInvoiceSevenSO = True
                '未送信の保険者返戻一覧を格納
                invoiceSevenSOInfoList = unTransmissonInvoiceSevenSOInfoList
            Else
                ' For the sent option, the claim year comes from column 2 of the first selected
                ' row. Its result list is fetched again from the controller rather than reused
                ' from the filter pass.
                Dim invoiceSevenSOController As New Controller.Benefit.InvoiceSevenSOController
                '選択した請求年を格納
                Dim selectedClaimYear As ClaimYear = DirectCast(spr_HistoryList. _
                            Rows(spr_HistoryList.SelectedRows(0).Index).Cells(2).Value, Business.Sender.TO.ClaimYear)
                objectClaimYear = selectedClaimYear
                '作成中選択でない
                unTransmissionInvoiceSevenSO = False
                '送信済の保険者返戻一覧を格納
                invoiceSevenSOInfoList = invoiceSevenSOController.GetInvoiceSevenSOResult(selectedClaimYear)
            End If
            ' This is the only place the selection flag becomes True, and it happens just before
            ' the form closes.
            selectedInvoiceSevenSO = True
            Close()
        End Sub

        ''' <summary>
        ''' OptionBtn変更時処理を行う
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub DoOptionBtnSelect()
            ' The unsent option hides and empties the grid, since that choice needs no row.
            If rdo_UnTransmission.Checked Then
                spr_HistoryList.Visible = False
                SetDataToUnTransmissionHistoryList()
            Else

                ' The sent option shows the grid, restores its scrollbar and rebuilds the rows
                ' from the stored sent claim years.
                spr_HistoryList.Visible = True
                '2014/03/19 datagridviewのバックカラーが戻る現象発生のため、セット項目に追加 CHANGE START----------
                spr_HistoryList_ScrollBar_Load(spr_HistoryList)
                '2014/03/19 datagridviewのバックカラーが戻る現象発生のため、セット項目に追加 CHANGE END------------
                SetDataToTransmissionHistoryList()
            End If
            ' The first row is selected before the button rule runs, so with at least one sent row
            ' the select button becomes enabled.
            SetSheetViewAddSelection(spr_HistoryList, 0)
            '選択ボタン制御
            SetControlToSelectBtn(True)
        End Sub

        ''' <summary>
        ''' 選択行勝手設定.
        ''' </summary>
        ''' <param name="spread"></param>
        ''' <param name="row"></param>
        ''' <remarks></remarks>
        Private Sub SetSheetViewAddSelection(ByVal spread As DataGridView, ByVal row As Integer)
            ' The call does nothing when the grid is empty or disabled. The row passed must be
            ' below RowCount; only 0 is passed.
            If spread.RowCount <> 0 AndAlso spread.Enabled Then
                spread.Rows(row).Selected = True
                spread.Rows(row).Cells(0).Selected = True
            End If
        End Sub

        ''' <summary>
        ''' Returns the result list stored by DoSelect, or Nothing if nothing was selected.
        ''' </summary>
        Public Function GetInvoiceSevenSOInfoList() As IList
            Return invoiceSevenSOInfoList
        End Function

        ''' <summary>
        ''' Returns the claim year stored by DoSelect: the unsent year or the one taken from the
        ''' grid.
        ''' </summary>
        Public Function GetObjectClaimYear() As ClaimYear
            Return objectClaimYear
        End Function

        ''' <summary>
        ''' True when the unsent claim year was chosen, False when a sent one was chosen or nothing
        ''' was.
        ''' </summary>
        Public Function IsUnTransmissionInvoiceSevenSO() As Boolean
            Return unTransmissionInvoiceSevenSO
        End Function

        ''' <summary>
        ''' True only after DoSelect ran, False after cancel or if nothing was chosen.
        ''' </summary>
        Public Function IsSelectedInvoiceSevenSO() As Boolean
            Return selectedInvoiceSevenSO
        End Function

        ''' <summary>
        ''' Applies the option state set in ShowDialog to the grid and select button, since that
        ''' setup ran with the change handler detached.
        ''' </summary>
        Private Sub InvoiceSevenHistoryForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

            DoOptionBtnSelect()
            ' Also runs when the unsent option is checked, where DoOptionBtnSelect skips the
            ' scrollbar step.
            spr_HistoryList_ScrollBar_Load(spr_HistoryList)
        End Sub


        ''' <summary>
        ''' データグリッドのスクロールバーオブジェクトを取得する処理をする
        ''' </summary>
        ''' <param name="datagrid"></param>
        ''' <remarks></remarks>
        Private Sub spr_HistoryList_ScrollBar_Load(ByVal datagrid As DataGridView)
            ' Mono の DataGridView は描画のたびにスクロールバーを隠すため、表示し直すと描画が終わらない。
            If Type.GetType("Mono.Runtime") IsNot Nothing Then Exit Sub


            ' Only the first vertical scrollbar among the grid's child controls is taken.
            For Each cntl As Control In datagrid.Controls
                If TypeOf cntl Is VScrollBar Then
                    spr_HistoryList_VsBar = CType(cntl, VScrollBar)
                    ' The handler is removed before it is added so that repeated calls never
                    ' attach it twice.
                    RemoveHandler spr_HistoryList_VsBar.VisibleChanged, AddressOf spr_HistoryList_VsBar_VisibleChanged
                    AddHandler spr_HistoryList_VsBar.VisibleChanged, AddressOf spr_HistoryList_VsBar_VisibleChanged
                    ' Forcing the bar visible fires VisibleChanged, whose handler only acts when
                    ' the bar becomes hidden.
                    spr_HistoryList_VsBar.Visible = True
                    Exit For
                End If
            Next cntl

        End Sub


        ''' <summary>
        ''' データグリッドのスクロールバーの可視状態が変更された場合の処理
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub spr_HistoryList_VsBar_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
            '暫定処置 CHANGE START----------
            RemoveHandler spr_HistoryList_VsBar.VisibleChanged, AddressOf spr_HistoryList_VsBar_VisibleChanged
            '暫定処置 CHANGE END------------

            If spr_HistoryList_VsBar.Visible = False Then
                '通常のスプレッドなら
                Dim lineOffset As Integer = 2
                ' The handler detaches itself first so that the Show call below does not re-enter
                ' it. The bar is pinned inside the grid's right edge with a 1-pixel inset. For a
                ' 300 by 200 client area and a bar 17 wide, it moves to (282, 1).
                spr_HistoryList_VsBar.Location = New Point(spr_HistoryList.ClientRectangle.Width - spr_HistoryList_VsBar.Width - 1, 1)
                ' Its height is the client height minus lineOffset; for the same 200-high area
                ' that is 198.
                spr_HistoryList_VsBar.Size = New Size(spr_HistoryList_VsBar.Width, spr_HistoryList.ClientRectangle.Height - lineOffset)
                ' After the bar is shown, the handler is attached again so the bar is restored
                ' each time the grid hides it.
                spr_HistoryList_VsBar.Show()
            End If

            '暫定処置 CHANGE START----------
            AddHandler spr_HistoryList_VsBar.VisibleChanged, AddressOf spr_HistoryList_VsBar_VisibleChanged
            '暫定処置 CHANGE END------------
        End Sub

        ''' <summary>
        ''' 選択対象のデータグリッドのCellをクリックした時の処理
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Private Sub spr_HistoryList_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_HistoryList.CellClick
            ' Header clicks (row -1) are ignored; any other click moves the current cell to column
            ' 0 of the clicked row.
            If e.RowIndex <> -1 Then
                spr_HistoryList.Rows(e.RowIndex).Cells(0).Selected = True
            End If
        End Sub
    End Class
End Namespace
