' Lets the user pick which invoice-seven data for one service month and service kind code to work
' on: either the single untransmitted claim year or one of the transmitted claim years listed in a
' grid. The caller opens it through the ShowDialog overload, which loads every claim year and list
' through InvoiceSevenController, sets the radio buttons and fills the view before the dialog
' appears. Switching the radio button, clicking Select or double-clicking a row all end in
' DoSelect, which stores the chosen claim year and info list in fields and closes the form. After
' the dialog returns, the caller reads those fields through the four public getter functions.
Imports Business.Sender.TO
Imports Controller.Benefit

Namespace UI.Benefit
Public Class InvoiceSevenHistoryForm
#Region "フィールド"

    'データを保持するフィールド
    Private invoiceSevenInfoList As IList = Nothing
    ''' <summary>
    ''' Cached when the dialog opens so DoSelect can hand it over for the untransmitted choice
    ''' without asking the controller again.
    ''' </summary>
    Private unTransmissonInvoiceSevenInfoList As IList = Nothing
    ''' <summary>
    ''' Result fields read by the caller after the dialog closes; they are set only in DoSelect, or
    ''' in the Cancel handler for the selected flag.
    ''' </summary>
    Private objectClaimYear As ClaimYear = Nothing
    Private unTransmissionClaimYear As ClaimYear = Nothing
    Private transmissionClaimYears As IList = Nothing
    Private serviceMonth As String = String.Empty
    Private serviceKindCode As String = String.Empty

    '処理結果の状態を表すフラグ
    Private unTransmissionInvoiceSeven As Boolean = False

    ''' <summary>
    ''' True only after DoSelect runs; the Cancel button resets it to False.
    ''' </summary>
    Private selectedInvoiceSeven As Boolean = False

    'Showで再描画を行う
    Private isLoad As Boolean = False

#End Region


#Region "初期設定"

    '初期設定
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub

#End Region


#Region "処理"

    '実処理メソッド
    Public Overloads Function ShowDialog(ByVal owner As IWin32Window, ByVal serviceMonth As String, ByVal serviceKindCode As String) As DialogResult

        '再描画処理
        isLoad = True

        ' Stored before any loading because SetDataToTransmissionHistoryList and
        ' GetDataToInvoceSevenList read serviceKindCode from the field, not from a parameter.
        Me.serviceMonth = serviceMonth
        Me.serviceKindCode = serviceKindCode

        '未送信提供年月、送信済提供年月を取得する
        unTransmissionClaimYear = GetDataToUnTransmissionClaimYear(serviceMonth)
        ' The untransmitted info list in the next step depends on unTransmissionClaimYear, so
        ' these loads must come first.
        transmissionClaimYears = GetDataToTransmissionClaimYears(serviceMonth)

        'データの存在するインスタンスに処理を返す。
        unTransmissonInvoiceSevenInfoList = GetDataToInvoceSevenList(unTransmissionClaimYear)

        '選択対象ラジオボタンのコントロールを設定する
        SetControlToUnTransmissionOptionBtn()

        '作成状況のコントロールにデータを設定する
        SetDataToServiceMonth(serviceMonth)

        '選択対象ラジオボタンのチェック内容によって、以降の処理を行う
        DoOptionBtnSelect()

        ' Every control is filled before the modal loop starts; the form's Load event then runs
        ' the scroll bar fix once more.
        Return MyBase.ShowDialog(owner)

    End Function

    '選択ボタンクリック
    Private Sub btn_Select_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) _
                            Handles btn_Select.Click

        '選択時の処理
        DoSelect()

    End Sub

    '履歴一覧ダブルクリックイベント
    Private Sub spr_HistoryList_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_HistoryList.CellDoubleClick

        ' RowIndex is -1 for the column header, which has no data row to select.
        If e.RowIndex <> -1 Then
            'DataGridViewのスタイル変更
            spr_HistoryList.Rows(e.RowIndex).Cells(0).Selected = True

            'DataGridViewでダブルクリックされたとき選択時の処理発行
            If btn_Select.Enabled Then
                ' Select is allowed only when the Select button is enabled, so a double-click
                ' obeys the same rule as the button, including the need for a selected row in
                ' transmitted mode.
                DoSelect()
            End If
        End If
    End Sub

    '閉じるボタンクリック
    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click

        ' Tells the caller that nothing was chosen; the previous result fields are left unchanged.
        selectedInvoiceSeven = False

        Close()

    End Sub

    '選択対象ラジオボタンのチェック内容によって処理を振り分ける
    Private Sub rdo_UnTransmission_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdo_UnTransmission.CheckedChanged

        '選択対象ラジオボタンのチェック内容によって、以降の処理を行う
        DoOptionBtnSelect()

    End Sub

    ''' <summary>
    '''選択ボタンのコントロール制御を行う</summary>
    ''' <param name="mode">mode = True 選択ボタンを操作可能にする</param>
    ''' <remarks></remarks>
    Private Sub SetControlToSelectBtn(ByVal mode As Boolean)

        ' Only True is passed in this file, so the Case Else branch is not reached from here.
        Select Case mode

            Case True

                '選択ボタンを操作可能にする
                If rdo_UnTransmission.Checked = True Then

                    btn_Select.Enabled = True

                    Exit Sub

                Else
                    ' In transmitted mode DoSelect reads SelectedRows(0), so the button may be
                    ' enabled only when a row is actually selected.
                    If spr_HistoryList.SelectedRows.Count > 0 AndAlso spr_HistoryList.RowCount <> 0 Then

                        btn_Select.Enabled = True

                        Exit Sub

                    End If
                End If

                ' Reached when transmitted mode has no selected row or an empty grid.
                btn_Select.Enabled = False

            Case Else

                '選択ボタンを操作不能にする
                btn_Select.Enabled = False

        End Select

    End Sub
    ''' <summary>
    '''選択対象ラジオボタンの作成済を選択する</summary>
    ''' <remarks></remarks>
    Private Sub SetControlToUnTransmissionOptionBtn()

        ' The handler is removed while Checked is changed here so that DoOptionBtnSelect does not
        ' run early; ShowDialog calls it itself once the label is set.
        RemoveHandler rdo_UnTransmission.CheckedChanged, AddressOf rdo_UnTransmission_CheckedChanged

        ' Transmitted mode is checked whenever transmitted claim years exist.
        If transmissionClaimYears Is Nothing OrElse transmissionClaimYears.Count = 0 Then
            '請求年月の情報が取得できない場合
            rdo_Transmission.Enabled = False
            rdo_Transmission.Checked = False
        Else
            rdo_Transmission.Enabled = True
            rdo_Transmission.Checked = True
        End If

        ' The untransmitted button is set after the transmitted one, so when both have data the
        ' untransmitted choice is the one left checked. When neither has data, both stay unchecked
        ' and DoOptionBtnSelect falls into the transmitted branch, which shows an empty grid.
        If unTransmissionClaimYear Is Nothing Then
            '請求年月の情報が取得できない場合
            rdo_UnTransmission.Enabled = False
            rdo_UnTransmission.Checked = False
        Else
            ' An untransmitted claim year with no info list, or a Nothing list, is treated the
            ' same as having no claim year.
            If unTransmissonInvoiceSevenInfoList Is Nothing OrElse unTransmissonInvoiceSevenInfoList.Count = 0 Then
                '七号ファイル保険者情報が取得できない場合
                rdo_UnTransmission.Enabled = False
                rdo_UnTransmission.Checked = False
            Else
                '七号ファイル保険者情報が取得できる場合
                rdo_UnTransmission.Enabled = True
                rdo_UnTransmission.Checked = True
            End If
        End If


        ' Re-attached after all Checked values are final, so only the user's later clicks trigger
        ' a view change.
        AddHandler rdo_UnTransmission.CheckedChanged, AddressOf rdo_UnTransmission_CheckedChanged
    End Sub

    ''' <summary>
    '''未送信の提供年月とインスタンスをデータの存在するインスタンスに処理を戻す</summary>
    ''' <param name="serviceMonth"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetDataToUnTransmissionClaimYear(ByVal serviceMonth As String) As ClaimYear

        'データの存在するインスタンスに処理を返す。
        Dim contoller As InvoiceSevenController = New InvoiceSevenController()
        ' May return Nothing; SetControlToUnTransmissionOptionBtn and GetDataToInvoceSevenList
        ' both handle that case.
        Return contoller.GetUntransmissionClaimYear(serviceMonth)

    End Function

    Private Function GetDataToTransmissionClaimYears(ByVal serviceMonth As String) As IList

        'データの存在するインスタンスに処理を返す。
        Dim controller As New InvoiceSevenController
        ' The result is filtered later in SetDataToTransmissionHistoryList; here it is only cached
        ' in a field by ShowDialog.
        Return controller.GetTransmissionClaimYears(serviceMonth)

    End Function


    ''' <summary>
    '''未送信の提供年月に紐ずく七号ファイル保険者情報を行うメソッドを呼び出す</summary>
    ''' <param name="claimYear"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetDataToInvoceSevenList(ByVal claimYear As ClaimYear) As IList

        '未送信の提供年月がない場合
        If claimYear Is Nothing Then
            ' Nothing stands for no untransmitted data and later disables the untransmitted radio
            ' button.
            Return Nothing
        End If

        '未送信の提供年月に七号ファイル保険者情報が存在する場合
        Dim controller As New InvoiceSevenController
        Return controller.GetInvoiceSevenInfoList2(claimYear, serviceKindCode)
    End Function


    ''' <summary>
    '''サービス提供年月を設定する</summary>
    ''' <param name="serviceMonth"></param>
    ''' <remarks></remarks>
    Private Sub SetDataToServiceMonth(ByVal serviceMonth As String)

        ' The raw month string is only changed for display; the stored serviceMonth field is used
        ' for lookups.
        lbl_ServiceMonth.Text = Util.DateUtil.ToJapaneseMonth(serviceMonth)

    End Sub

    ''' <summary>
    '''送信履歴一覧メソッド</summary>
    ''' <param name="serviceMonth"></param>
    ''' <remarks></remarks>
    Private Sub SetDataToTransmissionHistoryList(ByVal serviceMonth As String)

        'データの存在するインスタンスに処理を返す。
        Dim controller As New InvoiceSevenController()

        ' The grid is cleared first so that switching radio buttons never adds rows a second time.
        spr_HistoryList.RowCount = 0

        If Not transmissionClaimYears Is Nothing AndAlso transmissionClaimYears.Count <> 0 Then

            ' Keyed by claim date with Util.DescendingComparer, so the row order follows that
            ' comparer and not the order returned by the controller. SortedList.Add throws if two
            ' kept claim years share a claim date.
            Dim transmissionClaimYearList As New SortedList(New Util.DescendingComparer)
            '共通Controllerからの提供年月リストから
            '交換情報識別番号が"7111"のインスタンスを選択する

            Dim claimYear As ClaimYear

            For Each claimYear In transmissionClaimYears

                ' Only claim years whose exchange info identification number is "7111" and that
                ' have at least one info entry for this service kind code are listed. Each
                ' candidate costs one controller call.
                If claimYear.GetExchangeInfoIdentificationNo.Equals("7111") AndAlso
                    controller.GetInvoiceSevenInfoList2(claimYear, serviceKindCode).Count > 0 Then

                    '選択したインスタンスのキー：作成完了日、値：提供年月
                    'を詰め込み、ソート済リストを作成する
                    transmissionClaimYearList.Add(claimYear.GetClaimDate, claimYear)

                End If

            Next claimYear

            Dim loopCount As Integer

            ' For example, with three kept claim years, the grid gets rows 0 to 2, in the order of
            ' the sorted values.
            For loopCount = 0 To transmissionClaimYearList.GetValueList.Count - 1

                spr_HistoryList.RowCount += 1

                '提供年月を取得する
                Dim historyClaimYear As ClaimYear = _
                    DirectCast(transmissionClaimYearList.GetValueList(loopCount), ClaimYear)

                ' Columns 0 and 1 hold display text; column 2 holds the ClaimYear object itself,
                ' which DoSelect reads back.
                spr_HistoryList.Rows(loopCount).Cells(0).Value = Util.DateUtil.ToJapaneseMonth(historyClaimYear.GetClaimMonth)
                spr_HistoryList.Rows(loopCount).Cells(1).Value = Util.DateUtil.ToJapaneseTime(historyClaimYear.GetClaimDate)
                spr_HistoryList.Rows(loopCount).Cells(2).Value = historyClaimYear

            Next loopCount

        End If

    End Sub

    ''' <summary>
    '''作成済一覧メソッド</summary>
    ''' <remarks></remarks>
    Private Sub SetDataToUnTransmissionHistoryList()

        '再描画以外のInvisibleMode時に行の再設定を行う
        If Me.isLoad = True Then
            ' Untransmitted mode shows no rows. Clearing the grid here means no stale transmitted
            ' row can be selected, because isLoad is set True by ShowDialog.
            spr_HistoryList.RowCount = 0
        End If

    End Sub

    ''' <summary>
    '''選択時の処理を行う</summary>
    ''' <remarks></remarks>
    Private Sub DoSelect()

        '作成済
        If rdo_UnTransmission.Checked = True Then

            ' The untransmitted choice reuses the list fetched when the dialog opened.
            objectClaimYear = unTransmissionClaimYear
            unTransmissionInvoiceSeven = True
            invoiceSevenInfoList = unTransmissonInvoiceSevenInfoList
        Else

            'データの存在するインスタンスに処理を返す。
            Dim controller As New InvoiceSevenController()

            ' Uses the first selected row; SetControlToSelectBtn enables Select in this mode only
            ' when such a row exists.
            Dim claimYear As ClaimYear = _
                DirectCast(spr_HistoryList.Rows(spr_HistoryList.SelectedRows(0).Index).Cells(2).Value, ClaimYear)

            objectClaimYear = claimYear
            unTransmissionInvoiceSeven = False
            ' The info list is fetched again for the chosen claim year with the same service kind
            ' code that was used to filter the grid.
            invoiceSevenInfoList = controller.GetInvoiceSevenInfoList2(claimYear, serviceKindCode)

        End If

        ' Set before Close so the caller sees the choice as soon as ShowDialog returns.
        selectedInvoiceSeven = True

        Close()
    End Sub

    '選択対象ラジオボタンのコントロール制御を行う
    Private Sub DoOptionBtnSelect()

        '選択対象ラジオボタンをチェックしている場合
        If rdo_UnTransmission.Checked = True Then

            ' The grid is hidden and emptied because the untransmitted choice has exactly one
            ' claim year and needs no list.
            spr_HistoryList.Visible = False
            SetDataToUnTransmissionHistoryList()

        Else
            spr_HistoryList.Visible = True
            ' The scroll bar fix is applied again because making the grid visible can hide its
            ' scroll bar.
            spr_HistoryList_ScrollBar_Load(spr_HistoryList)
            SetDataToTransmissionHistoryList(serviceMonth)

        End If
        ' The first row must be selected before the button check, because SetControlToSelectBtn
        ' reads SelectedRows to decide Enabled.
        SetSheetViewAddSelection(spr_HistoryList, 0)
        SetControlToSelectBtn(True)
    End Sub

    Private Sub SetSheetViewAddSelection(ByVal datagrid As DataGridView, ByVal row As Integer)

        ' Does nothing on an empty grid, which leaves SelectedRows empty and the Select button
        ' disabled in transmitted mode.
        If datagrid.RowCount <> 0 Then

            datagrid.Rows(row).Selected = True

            datagrid.Rows(row).Cells(0).Selected = True

        End If

    End Sub

    ''' <summary>
    '''一覧に対して選択された提供年月に該当するインスタンスを取得する</summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetInvoiceSevenInfoList() As IList
        ' Nothing until a selection is made; after Cancel it keeps any earlier value.
        Return invoiceSevenInfoList
    End Function

    Public Function GetObjectClaimYear() As ClaimYear
        Return objectClaimYear
    End Function

    ''' <summary>
    ''' True when the chosen data came from the untransmitted claim year, and False when it came
    ''' from the history list.
    ''' </summary>
    Public Function IsUnTransmissionInvoiceSeven() As Boolean
        Return unTransmissionInvoiceSeven
    End Function

    ''' <summary>
    ''' The caller should check this before using the other getters, because Cancel leaves them as
    ''' they were.
    ''' </summary>
    Public Function IsSelectedInvoiceSeven() As Boolean
        Return selectedInvoiceSeven
    End Function

    Private Sub InvoiceSevenHistoryForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs during MyBase.ShowDialog, after the grid was already filled by DoOptionBtnSelect.
        spr_HistoryList_ScrollBar_Load(spr_HistoryList)
    End Sub

#End Region

#Region "スクロールバー修正"
    ''' <summary>
    ''' Holds the grid's internal vertical scroll bar found among its child controls; it stays
    ''' Nothing if none is found.
    ''' </summary>
    Private spr_HistoryList_VsBar As VScrollBar
    Private Sub spr_HistoryList_ScrollBar_Load(ByVal datagrid As DataGridView)
        ' Mono の DataGridView は描画のたびにスクロールバーを隠すため、表示し直すと描画が終わらない。
        If Type.GetType("Mono.Runtime") IsNot Nothing Then Exit Sub

        ' Only the first VScrollBar child is used.
        For Each c As Control In datagrid.Controls
            If TypeOf c Is VScrollBar Then
                spr_HistoryList_VsBar = DirectCast(c, VScrollBar)
                ' Removing before adding keeps exactly one handler attached, even though this runs
                ' from both Load and DoOptionBtnSelect.
                RemoveHandler spr_HistoryList_VsBar.VisibleChanged, AddressOf spr_HistoryList_VsBar_VisibleChanged
                AddHandler spr_HistoryList_VsBar.VisibleChanged, AddressOf spr_HistoryList_VsBar_VisibleChanged
                ' Forcing Visible to True makes the VisibleChanged handler run, which repositions
                ' the bar whenever it gets hidden.
                spr_HistoryList_VsBar.Visible = True
                Exit For
            End If
        Next c

    End Sub
    ''' <summary>
    ''' Brings back and repositions the grid's vertical scroll bar each time the grid hides it.
    ''' </summary>
    Private Sub spr_HistoryList_VsBar_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' ここではVScrollBarのVisibleChangedイベントを無効にする
        RemoveHandler spr_HistoryList_VsBar.VisibleChanged, _
            AddressOf spr_HistoryList_VsBar_VisibleChanged

        ' For example, with a client area of 300 by 200 and a bar width of 17, the bar is placed
        ' at (282, 1) with a height of 198.
        If spr_HistoryList_VsBar.Visible = False Then
            ' Dock.Rightと関連のあるまちがった振る舞いの修正
            Dim SCROLLBAR_VC_WIDTH As Integer = 2
            spr_HistoryList_VsBar.Location = New System.Drawing.Point(spr_HistoryList.ClientRectangle.Width - spr_HistoryList_VsBar.Width - 1, 1)
            spr_HistoryList_VsBar.Size = New System.Drawing.Size( _
            spr_HistoryList_VsBar.Width, _
            spr_HistoryList.ClientRectangle.Height - SCROLLBAR_VC_WIDTH)
            ' Show raises VisibleChanged again; the handler was detached above, so this does not
            ' call the handler again.
            spr_HistoryList_VsBar.Show()
        End If

        ' VScrollBarのVisibleChangedイベントを再び有効にする
        AddHandler spr_HistoryList_VsBar.VisibleChanged, _
            AddressOf spr_HistoryList_VsBar_VisibleChanged

    End Sub
#End Region

    ''' <summary>
    ''' A click on any cell selects column 0 of that row, so the row's selection state matches what
    ''' DoSelect and the double-click handler expect; header clicks (RowIndex -1) are ignored.
    ''' </summary>
    Private Sub spr_HistoryList_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles spr_HistoryList.CellClick

        'セルがクリックされた場合
        If e.RowIndex <> -1 Then
            'DataGridViewのスタイル変更
            spr_HistoryList.Rows(e.RowIndex).Cells(0).Selected = True


        End If
    End Sub
End Class
End Namespace
