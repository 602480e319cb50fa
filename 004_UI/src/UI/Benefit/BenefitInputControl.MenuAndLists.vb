' Menu, list and closing behaviour of the benefit input form. DoRight and DoUp start a
' service-detail edit in the same order: confirm discarding any open edit, turn off eventCtl,
' enable the service group, build editDetailInfo, fill the controls, set the edit mode, turn
' eventCtl back on, then recolour the required labels. The ledger menu handlers first dispose any
' open ledger screens, then open one in reference mode with a CommonInfo built from the selected
' office or from currentBasicInfo. Two helpers keep the vertical scroll bars of both grids
' visible. BenefitObservable holds one observer and forwards a completion notice to it.
Imports Business.Ledger.MOffice.TO
Imports Business.Ledger.MUser.TO
Imports Business.Benefit.TO
Imports Controller.Benefit

Namespace UI.Benefit
''' <summary>
''' 給付費入力画面クラス
''' </summary>
''' <remarks></remarks>
Partial Public Class BenefitInputControl
    Inherits System.Windows.Forms.Form
    Implements IMenuClosingHandler

    '画面モード
    Public Enum DispMode
        ''' <summary>
        ''' Values are explicit integers; SetLabelColor and the FormClosing handler treat the two
        ''' reference modes (3 and 4) as read-only screens.
        ''' </summary>
        Creation = 0            'データ作成
        DivisionCorrection = 1  '区分変更
        Open = 2                'ファイルオープン
        ReferenceUntransmission = 3     '未送信データ照会
        ReferenceTransmission = 4       '送信済データ照会
    End Enum

    '給付費サービス編集モード
    Private Enum ServiceInfoGroupEdit
        ''' <summary>
        ''' DoRight sets Add, building a new detail from the selected office row; DoUp sets Modify,
        ''' building a copy of the selected service row.
        ''' </summary>
        Add     '追加
        Modify  '変更
    End Enum

    '編集中フラグ（基本情報）
    '編集中フラグ（明細情報）
    '編集モード用のイベント制御

    '画面モード

    '現在表示されている給付費の基本情報
    '現在編集中の給付費明細情報
    'サービス表示での編集モード(追加・修正)

    '給付費提供票提供明細用TO

    '利用者の提供事業者コード

    '各台帳画面


    '20160301 メニュー表示改修
    '20160301 メニュー表示改修

    ''' <summary>
    ''' 指定控除処理
    ''' </summary>
    Private Sub DoRight()

        ' If a detail edit is already open, QKC002 asks for confirmation; answering No returns at
        ' once and leaves the current edit and all controls unchanged.
        If detailEditting Then
            If MessageBoxViewer.ShowDialog("QKC002") = Windows.Forms.DialogResult.No Then
                Exit Sub                                                                                        '処理を抜ける
            End If
        End If

        ' eventCtl stays False while the controls are filled by code and is set back to True only
        ' after focus has moved, so anything that checks this flag sees False during the filling.
        Me.eventCtl = False

        ' Setting detailEditting makes the next DoRight or DoUp ask QKC002 before discarding this
        ' edit.
        Me.detailEditting = True
        Me.SetControlToServiceGroup(True)

        '現在選択されている行の事業所表に紐づく事業所番号を取得して、
        '新たに明細情報を作成し、編集用の明細情報として割り当てる
        With Me.spr_JigyosyoList
            ' Column 2 of the office grid stores the Office object; a selected row is required,
            ' because SelectedRows(0) throws on an empty selection.
            Dim selectedOffice As Office = DirectCast(.Rows(.SelectedRows(0).Index).Cells(2).Value, Office)
            ' The new detail receives only the office number from the selected office; every other
            ' field keeps what the constructor gives it.
            Me.editDetailInfo = New BenefitDetailInfo(selectedOffice.GetOfficeNo())
        End With

        '連動したコントロールに対してデータを設定する
        Me.SetDataToControlServiceGroup()

        ' The delete button is disabled while a new detail is being entered.
        Me.SetControlToDeleteBtn(False)

        'サービス内容指定部で追加処理
        Me.sInfoGroupEdit = ServiceInfoGroupEdit.Add

        ' Focus starts on the service kind code, the first service input.
        Me.ied_ServiceSyuruiCode.Focus()

        ' Events are restored only after all controls hold the new detail's values.
        Me.eventCtl = True

        '各必須部分の色付を行う
        Me.SetLabelColor()
    End Sub

    ''' <summary>
    ''' 指定上げ処理
    ''' </summary>
    Private Sub DoUp()

        ' Same confirmation as DoRight: a No answer keeps the edit already in progress.
        If detailEditting Then
            If MessageBoxViewer.ShowDialog("QKC002") = Windows.Forms.DialogResult.No Then
                Exit Sub                                                                                        '処理を抜ける
            End If
        End If

        Me.eventCtl = False

        Me.detailEditting = True
        Me.SetControlToServiceGroup(True)

        '現在選択されている行に紐づく給付費明細情報を取得して、
        '新たに明細情報を作成して編集用の明細情報として割り当てる
        With Me.spr_ServiceList
            ' Column 6 of the service grid stores the row's BenefitDetailInfo; a selected row is
            ' required here too.
            Dim serviceDetailInfo As BenefitDetailInfo = DirectCast(.Rows(.SelectedRows(0).Index).Cells(6).Value, BenefitDetailInfo)

            ' A new object is built instead of reusing the row's object, so editDetailInfo is
            ' never the instance stored in the grid cell. Office number, office type, sequence,
            ' service kind and supply plan units are copied across.
            Me.editDetailInfo = New BenefitDetailInfo(serviceDetailInfo.GetServiceOfficeNo())
            Me.editDetailInfo.SetBusinessOfficeType(serviceDetailInfo.GetBusinessOfficeType())
            ' Copying the detail sequence ties the edited detail to the same sequence number as
            ' the row it came from.
            Me.editDetailInfo.SetDetailSeq(serviceDetailInfo.GetDetailSeq())
            ' The service kind is set together with the basic info's service month, not with any
            ' month taken from the source row.
            Me.editDetailInfo.SetServiceKind(serviceDetailInfo.GetServiceKindCode(), Me.currentBasicInfo.GetServiceMonth())
            Me.editDetailInfo.SetSupplyPlanUnitage(serviceDetailInfo.GetSupplyPlanUnitage())
        End With

        '連動するコントロールにデータを設定する
        Me.SetDataToControlServiceGroup()

        ' Delete stays disabled during modification as well as addition.
        Me.SetControlToDeleteBtn(False)

        'サービス内容指定部で修正処理
        Me.sInfoGroupEdit = ServiceInfoGroupEdit.Modify

        Me.ied_ServiceSyuruiCode.Focus()

        Me.eventCtl = True

        '各必須部分の色付を行う
        Me.SetLabelColor()

    End Sub

    ''' <summary>
    '''選択されている行をアクティブ行として設定
    ''' </summary>
    ''' <param name="spread">対象コントロール</param>
    ''' <param name="row">行</param>
    ''' <remarks></remarks>
    Private Sub SetSheetViewAddSelection(ByVal spread As Windows.Forms.DataGridView, ByVal row As Integer)
        ' An empty grid is skipped; any other row index must still be in range or Rows(row)
        ' throws.
        If (spread.RowCount <> 0) Then
            spread.Rows(row).Selected = True
            spread.Rows(row).Cells(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' 入力された文字がマイナスだった場合、無視して処理する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cannotMinusKeyPressed(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles inm_Tanisuu.KeyPress
        ' Marking the key handled keeps a typed minus sign out of inm_Tanisuu; only keystrokes
        ' pass through KeyPress.
        If e.KeyChar.ToString().Equals("-") Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' 閉じる処理実行時に指定不要を削除する
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DoHandle(ByVal e As FormClosingEventArgs) Implements IMenuClosingHandler.DoHandle
        ' Runs only while editting is True and the close was not started by Application.Exit; in
        ' that case a new BenefitController deletes unneeded claim years.
        If Me.editting = True AndAlso e.CloseReason <> CloseReason.ApplicationExitCall Then
            '指定不要削除
            Dim benefitCtrl As BenefitController = New BenefitController()
            Call benefitCtrl.DeleteUnnecessaryClaimYears()
        End If
    End Sub

    ''' <summary>
    ''' 要支援・要介護の最新の選択状態を取得する
    ''' </summary>
    ''' <param name="careList"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function getImportantUserCareState(ByVal careList As IList) As UserCareState
        '要介護・要支援の重要度の高い順
        Dim importantItems As IList = New ArrayList(New String() {"12", UserOfEnterpriseCode, "13", "21", "22", "23", "24", "25"})
        ' The two lists hold the same codes in the same order; importantItems keeps the order, and
        ' importantItemsCheck loses each code that appears in careList.
        Dim importantItemsCheck As IList = New ArrayList(New String() {"12", UserOfEnterpriseCode, "13", "21", "22", "23", "24", "25"})

        '選択されている要介護・要支援の状態を取得する
        For Each careState As UserCareState In careList
            If importantItemsCheck.Contains(careState.GetCareStateCode()) Then
                importantItemsCheck.Remove(careState.GetCareStateCode())
            End If
        Next careState

        '一番最新の状態を取得する
        Dim state As String = String.Empty
        ' The scan runs from the end, so the found code with the highest position wins. Example:
        ' careList codes "13" and "21" are removed from the check list; "25" to "22" are still
        ' present, so "21" is chosen.
        For i = importantItems.Count - 1 To 0 Step -1
            If importantItemsCheck.Contains(importantItems(i)) = False Then
                ' If several entries in careList share the chosen code, the query below returns
                ' the first of them in careList order.
                state = importantItems(i).ToString()
                Exit For
            End If
        Next

        '最新の状態に合致する要支援・要介護情報モデルを返却する
        Return CType((From careStateItem In careList
                      Where CType(careStateItem, UserCareState).GetCareStateCode().Equals(state)).ToList()(0), UserCareState)

    End Function

    ''' <summary>
    ''' 画面クローズ時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PublicExpenseMasterControl_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' 0 means a reference screen that closes without asking, 1 means the user confirmed
        ' QKC004, and 2 means the user declined.
        Dim screenCloseMode As Integer = 0
        '照会画面では
        If screenDispMode = DispMode.ReferenceTransmission OrElse
           screenDispMode = DispMode.ReferenceUntransmission Then
            screenCloseMode = 0
        ElseIf MessageBoxViewer.ShowDialog("QKC004") = Windows.Forms.DialogResult.Yes Then
            screenCloseMode = 1
        Else
            screenCloseMode = 2
        End If

        '閉じてOKなら処理をする
        If screenCloseMode <= 1 Then
            ' Modes 0 and 1 both set the shared closeFlg on BenefitUserListControl before DoReturn
            ' runs.
            BenefitUserListControl.closeFlg = True
            Me.DoReturn()
        ElseIf screenCloseMode = 2 Then
            ' Cancelling keeps the form open, with edits and state untouched.
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' 事業台帳画面表示処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnu_OfficeLedgerControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_OfficeLedgerControl.Click
        '同一台帳が起動している場合、一旦閉じる
        Call ReferenceModeClose()

        ' The menu drop-down is closed before the ledger form is shown.
        Me.ToolStripMenuItem.DropDown.Close()

        ' A new ledger form is created on every click; ReferenceModeClose has already disposed any
        ' ledger form this form opened earlier.
        Me.officeLedgerControl = New Ledger.OfficeLedgerControl

        'オブジェクト生成
        promotion = New CommonInfo

        '照会画面フラグをTrueに設定
        promotion.IsReference = True

        '台帳照会画面遷移時に、選択されている事業者台帳を指定
        'データがない場合、空文字を設定

        If Me.spr_JigyosyoList.RowCount > 0 Then
            '選択行の事業所台帳No.とスプレッドのデータ確認のために取得
            Dim selectedOffice As Office = DirectCast(Me.spr_JigyosyoList.Rows(Me.spr_JigyosyoList.SelectedRows(0).Index).Cells(2).Value, Office)
            ' Passes the office number of the selected office row; an empty grid passes an empty
            ' string instead.
            promotion.JigyoshoNo = selectedOffice.GetOfficeNo()
        Else
            promotion.JigyoshoNo = ""
        End If

        ' The ledger is shown with this form's owner, the CommonInfo and this form.
        Me.officeLedgerControl.Show(Me.Owner, promotion, Me)
    End Sub

    ''' <summary>
    ''' 保険者台帳画面表示処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnu_InsuranceLedgerForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_InsuranceLedgerForm.Click
        '同一台帳が起動している場合、一旦閉じる
        Call ReferenceModeClose()

        Me.ToolStripMenuItem.DropDown.Close()

        Me.insuranceLedgerControl = New Ledger.InsuranceLedgerControl

        'オブジェクト生成
        promotion = New CommonInfo

        '照会画面フラグをTrueに設定
        promotion.IsReference = True

        '台帳照会画面遷移時に、基本情報の保険者を設定
        Dim insuranceNo As String = Me.currentBasicInfo.GetInsuranceNo()
        '保険者No.は8ケタ。画面引数は末尾6ケタのため、先頭から2ケタを除く
        If insuranceNo.Length() = insuranceNoLength Then
            ' When the number's length equals insuranceNoLength, Substring(2) drops the first two
            ' characters; if that length is eight, 12345678 becomes 345678. Numbers of any other
            ' length are passed unchanged.
            promotion.InsuranceCode = insuranceNo.Substring(2)
        Else
            promotion.InsuranceCode = insuranceNo
        End If

        '台帳照会画面遷移時に、利用開始年月を和暦で受渡
        promotion.KaisiNengetsu = Util.DateUtil.ToJapaneseMonth(Me.currentBasicInfo.GetServiceMonth)

        ' The insurer ledger receives the insurer code and the service month converted to a
        ' Japanese-era month.
        Me.insuranceLedgerControl.Show(Me.Owner, promotion, Me)
    End Sub

    ''' <summary>
    ''' 利用者台帳画面表示処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnu_UserLedgerForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_UserLedgerForm.Click
        '同一台帳が起動している場合、一旦閉じる
        Call ReferenceModeClose()

        Me.ToolStripMenuItem.DropDown.Close()

        Me.userLedgerControl = New Ledger.UserLedgerControl

        'オブジェクト生成
        promotion = New CommonInfo

        '照会画面フラグをTrueに設定
        promotion.IsReference = True

        '台帳照会画面遷移時に、利用者番号を設定します
        promotion.RiyousyaCode = Me.currentBasicInfo.GetInsuredNo

        '台帳照会画面遷移時に、保険者コードを設定
        Dim insuranceNo As String = Me.currentBasicInfo.GetInsuranceNo()
        '保険者No.は8ケタ。画面引数は末尾6ケタのため、先頭から2ケタを除く
        If insuranceNo.Length() = insuranceNoLength Then
            ' Same trimming rule as the insurer ledger, applied after the insured number has been
            ' set.
            promotion.InsuranceCode = insuranceNo.Substring(2)
        Else
            promotion.InsuranceCode = insuranceNo
        End If

        ' The user ledger opens with the insured number and the trimmed insurer code.
        Me.userLedgerControl.Show(Me.Owner, promotion, Me)
    End Sub

    ''' <summary>
    ''' Spr_JigyosyoList Scroll
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Spr_JigyosyoList_ScrollBar_Load(ByVal datagrid As DataGridView)
        ' Mono の DataGridView は描画のたびにスクロールバーを隠すため、表示し直すと描画が終わらない。
        If Type.GetType("Mono.Runtime") IsNot Nothing Then Exit Sub

        ' Only the grid's first VScrollBar child is used; a grid without one leaves
        ' spr_JigyosyoListVsBar unchanged.
        For Each inputControl As Control In DirectCast(datagrid, DataGridView).Controls

            If TypeOf inputControl Is VScrollBar Then

                Me.spr_JigyosyoListVsBar = DirectCast(inputControl, VScrollBar)

                ' Removing before adding keeps repeated calls from attaching the handler more than
                ' once.
                RemoveHandler Me.spr_JigyosyoListVsBar.VisibleChanged, AddressOf Spr_JigyosyoList_VsBar_VisibleChanged '一旦解除
                AddHandler Me.spr_JigyosyoListVsBar.VisibleChanged, AddressOf Spr_JigyosyoList_VsBar_VisibleChanged

                ' Forcing Visible raises VisibleChanged, which the handler answers only when the
                ' bar has become hidden.
                Me.spr_JigyosyoListVsBar.Visible = True

                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    '''  Spr_JigyosyoList VsBar VisibleChanged
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Spr_JigyosyoList_VsBar_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs)

        ' The handler detaches itself while it moves, resizes and shows the bar, so Show does not
        ' re-enter it; it reattaches at the end.
        RemoveHandler Me.spr_JigyosyoListVsBar.VisibleChanged, AddressOf Spr_JigyosyoList_VsBar_VisibleChanged '一旦解除

        If Me.spr_JigyosyoListVsBar.Visible = False Then
            Const VSBAR_CLIENT_OFFSET_HEIGHT As Integer = 2
            ' The bar is placed flush right, one pixel in from the top and right edges, with
            ' height equal to the client height minus 2. Example: a 400×200 client with a 17-pixel
            ' bar gives location (382,1) and size (17,198).
            Me.spr_JigyosyoListVsBar.Location = New System.Drawing.Point((Me.spr_JigyosyoList.ClientRectangle.Width - Me.spr_JigyosyoListVsBar.Width - 1), 1)
            Me.spr_JigyosyoListVsBar.Size = New System.Drawing.Size(Me.spr_JigyosyoListVsBar.Width, (Me.spr_JigyosyoList.ClientRectangle.Height - VSBAR_CLIENT_OFFSET_HEIGHT))

            ' Show sets Visible to True; with the handler detached, this change does not recurse.
            Call Me.spr_JigyosyoListVsBar.Show()
        End If

        AddHandler Me.spr_JigyosyoListVsBar.VisibleChanged, AddressOf Spr_JigyosyoList_VsBar_VisibleChanged

    End Sub

    ''' <summary>
    ''' Spr_ServiceList Scroll
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Spr_ServiceListt_ScrollBar_Load(ByVal datagrid As DataGridView)
        ' Mono の DataGridView は描画のたびにスクロールバーを隠すため、表示し直すと描画が終わらない。
        If Type.GetType("Mono.Runtime") IsNot Nothing Then Exit Sub

        ' Same pattern as the office grid: the first VScrollBar child of the service grid is used.
        For Each inputControl As Control In DirectCast(datagrid, DataGridView).Controls

            If TypeOf inputControl Is VScrollBar Then
                Me.spr_ServiceListVsBar = DirectCast(inputControl, VScrollBar)
                ' Remove-then-add keeps a single handler attached across repeated calls.
                RemoveHandler Me.spr_ServiceListVsBar.VisibleChanged, AddressOf Spr_ServiceList_VsBar_VisibleChanged '一旦解除
                AddHandler Me.spr_ServiceListVsBar.VisibleChanged, AddressOf Spr_ServiceList_VsBar_VisibleChanged
                Me.spr_ServiceListVsBar.Visible = True
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    '''  Spr_ServiceList VsBar VisibleChanged
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Spr_ServiceList_VsBar_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs)

        ' Detached for the same re-entry reason as the office grid handler.
        RemoveHandler Me.spr_ServiceListVsBar.VisibleChanged, AddressOf Spr_ServiceList_VsBar_VisibleChanged '一旦解除

        If Me.spr_ServiceListVsBar.Visible = False Then
            Const VSBAR_CLIENT_OFFSET_HEIGHT As Integer = 2
            ' Uses the same right-edge placement and two-pixel height reduction as the office grid
            ' bar.
            Me.spr_ServiceListVsBar.Location = New System.Drawing.Point((Me.spr_ServiceList.ClientRectangle.Width - Me.spr_ServiceListVsBar.Width - 1), 1)
            Me.spr_ServiceListVsBar.Size = New System.Drawing.Size(Me.spr_ServiceListVsBar.Width, (Me.spr_ServiceList.ClientRectangle.Height - VSBAR_CLIENT_OFFSET_HEIGHT))

            Call Me.spr_ServiceListVsBar.Show()
        End If

        AddHandler Me.spr_ServiceListVsBar.VisibleChanged, AddressOf Spr_ServiceList_VsBar_VisibleChanged

    End Sub

    ''' <summary>
    ''' 台帳画面が起動している場合、一旦閉じる
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ReferenceModeClose()
        ' Each of the three ledger menu handlers calls this first, so opening any ledger disposes
        ' every ledger form this form opened before. The fields keep their references after
        ' Dispose.
        If Not officeLedgerControl Is Nothing Then
            officeLedgerControl.Dispose()
        End If
        If Not insuranceLedgerControl Is Nothing Then
            insuranceLedgerControl.Dispose()
        End If
        If Not userLedgerControl Is Nothing Then
            userLedgerControl.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' 履歴行クリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub spr_JigyosyoList_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_JigyosyoList.CellClick
        ' RowIndex -1 is the header row; a click anywhere in a data row moves the selection to
        ' that row's first cell.
        If e.RowIndex <> -1 Then
            Me.spr_JigyosyoList.Rows(e.RowIndex).Cells(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' 内容行クリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub spr_ServiceList_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_ServiceList.CellClick
        If e.RowIndex <> -1 Then
            Me.spr_ServiceList.Rows(e.RowIndex).Cells(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' マニュアル
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ToolStripMenuItem_DropDownOpening(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem.DropDownOpening
        ' The manual sub-items are rebuilt by SetFormHelp each time the menu opens.
        UI.Hlp.SetFormHelp.SetSubItem(Me.mnu_Manual)
    End Sub

    ''' <summary>
    ''' 必須項目の色付処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetLabelColor()
        '照会画面では、色付処理はなし
        If screenDispMode = DispMode.ReferenceTransmission Or screenDispMode = DispMode.ReferenceUntransmission Then
            ' In reference modes the labels keep whatever colours they already have.
            Exit Sub
        End If

        '要介護度
        If Me.icmb_Yokaigodo.Enabled = True Then
            ' Lime with bold text marks an enabled required field; pale cyan with regular text
            ' marks a disabled one. The same scheme is used for every label below.
            Me.lbl_09.BackColor = Color.Lime
            Me.lbl_09.Font = New Font("ＭＳ ゴシック", 9.75, FontStyle.Bold)
        Else
            Me.lbl_09.BackColor = Color.FromArgb(192, 255, 255)
            Me.lbl_09.Font = New Font("ＭＳ ゴシック", 9.75)
        End If

        '限度額期間
        If Me.idt_GendoKikanFrom.Enabled = True AndAlso Me.idt_GendoKikanTo.Enabled = True Then
            ' The period label is marked required only when both the From and To dates are
            ' enabled.
            Me.lbl_10.BackColor = Color.Lime
            Me.lbl_10.Font = New Font("ＭＳ ゴシック", 9.75, FontStyle.Bold)
        Else
            Me.lbl_10.BackColor = Color.FromArgb(192, 255, 255)
            Me.lbl_10.Font = New Font("ＭＳ ゴシック", 9.75)
        End If

        '作成区分
        Dim CreationType As String = Me.currentBasicInfo.GetCreationType()
        '提供票
        If Me.offerService.GetOffer() = BenefitOfferService.BenefitService.TEIKYOHYOU Then
            ' TEIKYOHYOU leaves Label9 pale and TEIKYOTEIKYOU makes it lime. With NONE, creation
            ' type "1" makes it lime, "3" makes it pale, and any other creation type leaves it
            ' unchanged.
            Me.Label9.BackColor = Color.FromArgb(192, 255, 255)
            Me.Label9.Font = New Font("ＭＳ ゴシック", 9.75)
        ElseIf Me.offerService.GetOffer() = BenefitOfferService.BenefitService.TEIKYOTEIKYOU Then
            Me.Label9.BackColor = Color.Lime
            Me.Label9.Font = New Font("ＭＳ ゴシック", 9.75, FontStyle.Bold)
        ElseIf Me.offerService.GetOffer() = BenefitOfferService.BenefitService.NONE Then
            If CreationType = "1" Then
                Me.Label9.BackColor = Color.Lime
                Me.Label9.Font = New Font("ＭＳ ゴシック", 9.75, FontStyle.Bold)
            ElseIf CreationType = "3" Then
                Me.Label9.BackColor = Color.FromArgb(192, 255, 255)
                Me.Label9.Font = New Font("ＭＳ ゴシック", 9.75)
            End If

        Else
            Me.Label9.BackColor = Color.FromArgb(192, 255, 255)
            Me.Label9.Font = New Font("ＭＳ ゴシック", 9.75)
        End If


        '委託事業者
        If (Me.icmb_ConsignmentOffice.SelectedIndex >= 1) Then '委託サービス
            ' Any consignment office at index 1 or higher makes Label10 required and resets Label9
            ' to pale, overriding the offer-service result above.
            Me.Label10.BackColor = Color.Lime
            Me.Label10.Font = New Font("ＭＳ ゴシック", 9.75, FontStyle.Bold)
            Me.Label9.BackColor = Color.FromArgb(192, 255, 255)
            Me.Label9.Font = New Font("ＭＳ ゴシック", 9.75)

        Else
            Me.Label10.BackColor = Color.FromArgb(192, 255, 255)
            Me.Label10.Font = New Font("ＭＳ ゴシック", 9.75)
        End If

        '提供サービス用
        '必須項目の色付をする
        'サービスコード
        If Me.ied_ServiceSyuruiCode.Enabled = True Then
            ' The service code label follows the enabled state that SetControlToServiceGroup gives
            ' the service inputs.
            Me.lbl_15.BackColor = Color.Lime
            Me.lbl_15.Font = New Font("ＭＳ ゴシック", 9.75, FontStyle.Bold)
        Else
            Me.lbl_15.BackColor = Color.FromArgb(192, 255, 255)
            Me.lbl_15.Font = New Font("ＭＳ ゴシック", 9.75)
        End If

        '回数(単位数)
        If Me.inm_Tanisuu.Enabled = True Then
            ' The count label follows inm_Tanisuu's enabled state, just as the service code label
            ' does.
            Me.lbl_16.BackColor = Color.Lime
            Me.lbl_16.Font = New Font("ＭＳ ゴシック", 9.75, FontStyle.Bold)
        Else
            Me.lbl_16.BackColor = Color.FromArgb(192, 255, 255)
            Me.lbl_16.Font = New Font("ＭＳ ゴシック", 9.75)
        End If
    End Sub

End Class

#Region "BenefitObservable"

''' <summary>
''' 給付費オブザーバー用
''' </summary>
''' <remarks></remarks>
Public Class BenefitObservable

    ''' <summary>
    ''' Only one observer is held; SetObserver replaces any previous one.
    ''' </summary>
    Private observer As IBenefitObserver

    ''' <summary>
    ''' オブザーバーの登録
    ''' </summary>
    ''' <param name="observer"></param>
    ''' <remarks></remarks>
    Public Sub SetObserver(ByVal observer As IBenefitObserver)
        Me.observer = observer
    End Sub

    ''' <summary>
    ''' オブザーバーの削除
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RemoveObserver()
        ' After removal, no observer is held until SetObserver is called again.
        Me.observer = Nothing
    End Sub

    ''' <summary>
    ''' オブザーバーへの通知(完了)
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub NotifyDone()
        ' An observer must be set before this call; after RemoveObserver the field is Nothing and
        ' this call throws NullReferenceException.
        Me.observer.Done()
    End Sub

End Class

#End Region

End Namespace
