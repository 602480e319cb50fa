' Runs the benefit input form: loading it, enabling controls by display mode, and handling each
' button, grid, combo and text event. Load disables the display-only fields, sets the title and
' help, calls DoLoad(True), then colors the labels. Service details pass through editDetailInfo:
' DoUp or a double-click fills the editor, btn_Down validates it and adds or updates it in style,
' and btn_Delete removes the selected row's detail. The handlers share currentBasicInfo, style,
' editDetailInfo, sInfoGroupEdit and detailEditting. eventCtl is set to False around updates made
' by code, so the change handlers it guards skip their work.
Imports Business.Provider.TO
Imports Business.Sender.TO
Imports Business.Sender
Imports Business.Ledger.MInsurance.TO
Imports Business.Ledger.MInsurance
Imports Business.Benefit.TO
Imports Business.Benefit
Imports UI.Hlp
Imports UI.Hlp.SetFormHelp

Namespace UI.Benefit
Partial Public Class BenefitInputControl
    Inherits System.Windows.Forms.Form
    Implements IMenuClosingHandler

    ''' <summary>
    ''' The display-only fields are disabled before DoLoad(True) fills them. SetLabelColor runs
    ''' last, so the label colors reflect the values just loaded.
    ''' </summary>
    Private Sub KyuhuInputControl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        '入力不可項目設定
        Me.ied_Date.Enabled = False
        Me.ied_SakuseiKbn.Enabled = False
        Me.ied_HihokensyaName.Enabled = False
        Me.ied_HokensyaNo.Enabled = False
        Me.ied_ServiceSyuruiName.Enabled = False
        Me.ied_SiteiKijunKubun.Enabled = False
        Me.ied_JigyosyoName.Enabled = False
        Me.ied_JigyoshoNo.Enabled = False
        ' 画面情報設定
        Dim info As CommonInfo = New CommonInfo
        ' The title comes from a CommonInfo with IsReference False, so SetTitle builds the
        ' editable form of this screen's title.
        info.GamenName = FormName.FormName_KYU
        info.IsReference = False
        'タイトル設定
        Me.Text = Hlp.SetFormTitle.SetTitle(info)

        'ヘルプファイルパス設定
        UI.Hlp.SetFormHelp.SetFormHelp(Me, Me.ToolStripMenuItem)
        '基本情報を表示
        DoLoad(True)
        'ラベルの色変更処理をコールする
        Me.SetLabelColor()

    End Sub

    ''' <summary>
    ''' Applies one of five control layouts (modes 0 to 4). Modes 0 and 1 differ only in whether
    ''' icmb_InfoKbn is enabled. Modes 2 and 4 lock editing and differ only in the copy group
    ''' argument (0 against 1). Mode 3 allows editing with copy group 2. The service group is
    ''' disabled in every mode, and any other value only resets the grid selections.
    ''' </summary>
    Private Sub SetControl(mode As Integer)
        'シートビュー選択行をリセット
        Me.SetSheetViewAddSelection(Me.spr_JigyosyoList, 0)
        Me.SetSheetViewAddSelection(Me.spr_ServiceList, 0)

        Select Case mode
            Case 0
                Me.icmb_InfoKbn.Enabled = True
                Me.SetControlToCopyGroup(0)
                Me.SetControlToRightBtn(True)
                Me.SetControlToUserGroup(True)
                Me.SetControlToServiceGroup(False)
                Me.SetControlToUpBtn(True)
                Me.SetControlToDeleteBtn(True)
                Me.btn_Commit.Enabled = True
                spr_JigyosyoList.Enabled = True
            Case 1
                Me.icmb_InfoKbn.Enabled = False
                Me.SetControlToCopyGroup(0)
                Me.SetControlToRightBtn(True)
                Me.SetControlToUserGroup(True)
                Me.SetControlToServiceGroup(False)
                Me.SetControlToUpBtn(True)
                Me.SetControlToDeleteBtn(True)
                Me.btn_Commit.Enabled = True
                spr_JigyosyoList.Enabled = True
            Case 2
                Me.icmb_InfoKbn.Enabled = False
                Me.SetControlToCopyGroup(0)
                Me.SetControlToRightBtn(False)
                Me.SetControlToUserGroup(False)
                Me.SetControlToServiceGroup(False)
                Me.SetControlToDeleteBtn(False)
                Me.SetControlToUpBtn(False)
                Me.btn_Commit.Enabled = False
                spr_JigyosyoList.Enabled = False
            Case 3
                Me.icmb_InfoKbn.Enabled = False
                Me.SetControlToCopyGroup(2)
                Me.SetControlToRightBtn(True)
                Me.SetControlToUserGroup(True)
                Me.SetControlToServiceGroup(False)
                Me.SetControlToUpBtn(True)
                Me.SetControlToDeleteBtn(True)
                Me.btn_Commit.Enabled = True
                spr_JigyosyoList.Enabled = True
            Case 4
                Me.icmb_InfoKbn.Enabled = False
                Me.SetControlToCopyGroup(1)
                Me.SetControlToRightBtn(False)
                Me.SetControlToUserGroup(False)
                Me.SetControlToServiceGroup(False)
                Me.SetControlToDeleteBtn(False)
                Me.SetControlToUpBtn(False)
                Me.btn_Commit.Enabled = False
                spr_JigyosyoList.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' 利用者情報コントロール設定
    ''' </summary>
    ''' <param name="mode">表示モード</param> 
    ''' <history>
    ''' 2019.04.09 【利】利用者表記桁数修正　追加  新規作成
    ''' </history>
    Private Sub SetControlToUserGroup(ByVal mode As Boolean)

        ' False disables all six user fields. True enables the care level and the period dates,
        ' and decides the three care manager combos from the offer service and the creation type.
        Select Case mode
            Case False
                Me.icmb_Yokaigodo.Enabled = False
                Me.idt_GendoKikanFrom.Enabled = False
                Me.idt_GendoKikanTo.Enabled = False
                Me.icmb_CareManager.Enabled = False
                Me.icmb_ConsignmentOffice.Enabled = False
                Me.icmb_ConsignmentCareManager.Enabled = False
            Case True
                Me.icmb_Yokaigodo.Enabled = True
                Me.idt_GendoKikanFrom.Enabled = True
                Me.idt_GendoKikanTo.Enabled = True
                ' The creation type is read from currentBasicInfo, so that object must already be
                ' set when this runs with True.
                Dim makingDivisionCode As String = currentBasicInfo.GetCreationType()
                ' Offer services outside the three cases below leave the care manager combos'
                ' Enabled state as it was.
                Select Case offerService.GetOffer()
                    ' For KENGOTIIKI, only the care manager combo is enabled, whatever the
                    ' creation type.
                    Case BenefitOfferService.BenefitService.KENGOTIIKI
                        Me.icmb_CareManager.Enabled = True
                        Me.icmb_ConsignmentOffice.Enabled = False
                        Me.icmb_ConsignmentCareManager.Enabled = False
                    Case BenefitOfferService.BenefitService.CAREPREVENTION
                        ' With creation type "1", only the care manager is enabled. With "3", the
                        ' consignment office and its care manager are enabled as well. Any other
                        ' code leaves all three combos' Enabled state unchanged.
                        If makingDivisionCode = "1" Then
                            Me.icmb_CareManager.Enabled = True
                            Me.icmb_ConsignmentOffice.Enabled = False
                            Me.icmb_ConsignmentCareManager.Enabled = False
                        ElseIf makingDivisionCode = "3" Then
                            Me.icmb_CareManager.Enabled = True
                            Me.icmb_ConsignmentOffice.Enabled = True
                            Me.icmb_ConsignmentCareManager.Enabled = True
                        End If
                    ' KIYOUGIKOUI follows the same "1"/"3" rule as CAREPREVENTION.
                    Case BenefitOfferService.BenefitService.KIYOUGIKOUI
                        If makingDivisionCode = "1" Then
                            Me.icmb_CareManager.Enabled = True
                            Me.icmb_ConsignmentOffice.Enabled = False
                            Me.icmb_ConsignmentCareManager.Enabled = False
                        ElseIf makingDivisionCode = "3" Then
                            Me.icmb_CareManager.Enabled = True
                            Me.icmb_ConsignmentOffice.Enabled = True
                            Me.icmb_ConsignmentCareManager.Enabled = True
                        End If
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' サービス情報コントロール設定
    ''' </summary>
    ''' <param name="mode">表示モード</param>
    Private Sub SetControlToServiceGroup(ByVal mode As Boolean)
        'クリア
        Me.ied_JigyoshoNo.Text = ""
        Me.ied_JigyosyoName.Text = ""
        Me.ied_SiteiKijunKubun.Text = ""
        Me.ied_ServiceSyuruiName.Text = ""
        Me.ied_ServiceSyuruiCode.Text = ""
        Me.inm_Tanisuu.Text = ""

        ' Both modes first clear the six service fields, so disabling the group also discards any
        ' half-entered code and units. Enabling it resets the background to white, which removes
        ' the pink highlight that btn_Down sets on a rejected code.
        Select Case mode
            Case False
                Me.ied_ServiceSyuruiCode.Enabled = False
                Me.inm_Tanisuu.Enabled = False
                Me.btn_Down.Enabled = False
            Case True
                Me.ied_ServiceSyuruiCode.Enabled = True
                Me.inm_Tanisuu.Enabled = True
                Me.ied_ServiceSyuruiCode.BackColor = Color.White
                Me.inm_Tanisuu.BackColor = Color.White
                Me.btn_Down.Enabled = True
        End Select
    End Sub

#Region "Button_Click "
    ''' <summary>
    ''' 戻るボタン、クリック時処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_Return_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Return.Click
        ' dialogResult is 0 when no question has been asked, 1 when the user answered Yes and 2
        ' for any other answer. The checks run in order: pending detail edit, care level, period
        ' start, period end. Each check runs only while the value is still 0, so the user is asked
        ' at most once.
        Dim dialogResult As Integer = 0
        If detailEditting = True Then
            'ダイアログ表示(QKC002)
            If MessageBoxViewer.ShowDialog("QKC002") = System.Windows.Forms.DialogResult.Yes Then
                dialogResult = 1
            Else
                dialogResult = 2
            End If
        End If

        If dialogResult = 0 Then
            Dim yokaigodo As String = ""
            ' An empty care level combo compares as "" against the stored code. A cleared combo
            ' therefore counts as unchanged when the stored code is also blank.
            If Me.icmb_Yokaigodo.Text.Equals("") = False Then
                yokaigodo = Me.icmb_Yokaigodo.SubItems(Me.icmb_Yokaigodo.SelectedIndex)
            End If

            If currentBasicInfo.GetCareStateCode.Equals(yokaigodo) = False Then
                If MessageBoxViewer.ShowDialog("QKC002") = System.Windows.Forms.DialogResult.Yes Then
                    dialogResult = 1
                Else
                    dialogResult = 2
                End If
            End If
        End If

        If dialogResult = 0 Then
            Dim gendoKikanFrom As String = ""
            ' The emptiness test looks at DominicalDate, but the value compared is the month
            ' string converted from JapaneseDate. It is matched against the stored insurance
            ' start.
            If Not String.Empty.Equals(Me.idt_GendoKikanFrom.DominicalDate) Then
                gendoKikanFrom = Util.DateUtil.ToDominicalMonth(Me.idt_GendoKikanFrom.JapaneseDate)
            End If
            If currentBasicInfo.GetUserInsuranceStartYmd.Equals(gendoKikanFrom) = False Then
                If MessageBoxViewer.ShowDialog("QKC002") = System.Windows.Forms.DialogResult.Yes Then
                    dialogResult = 1
                Else
                    dialogResult = 2
                End If
            End If
        End If

        If dialogResult = 0 Then
            Dim gendoKikanTo As String = ""
            ' Same as the start check, but against the stored insurance end.
            If Not String.Empty.Equals(Me.idt_GendoKikanTo.DominicalDate) Then
                gendoKikanTo = Util.DateUtil.ToDominicalMonth(Me.idt_GendoKikanTo.JapaneseDate)
            End If
            If currentBasicInfo.GetUserInsuranceEndYmd.Equals(gendoKikanTo) = False Then
                If MessageBoxViewer.ShowDialog("QKC002") = System.Windows.Forms.DialogResult.Yes Then
                    dialogResult = 1
                Else
                    dialogResult = 2
                End If
            End If
        End If
        ' Returns when nothing changed (0) or the user agreed to discard changes (1). Example: the
        ' care level is unchanged, the start month differs and the user does not answer Yes, so
        ' the value is 2 and the form stays open.
        If dialogResult <= 1 Then
            DoReturn()
        End If
    End Sub

    ''' <summary>
    ''' 確定ボタン、クリック時処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_Commit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Commit.Click
        ' With no detail edit pending, saving goes straight on. Otherwise it continues only when
        ' the user answers Yes to QKC011.
        Dim askYesNo As Boolean = False

        If detailEditting = True Then
            If MessageBoxViewer.ShowDialog("QKC011") = System.Windows.Forms.DialogResult.Yes Then
                askYesNo = True
            End If
        Else
            askYesNo = True
        End If

        If askYesNo Then
            DoPreservationPreprocessing()
        End If
    End Sub

    ''' <summary>
    ''' 訂正ボタン、クリック時処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_Correction_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Correction.Click
        ' The validator throws InvalidDataException when no benefit is loaded. The Catch below
        ' shows that exception's message code and leaves the form unchanged.
        Try
            '未選択の場合
            BenefitDataValidator.CheckDataFoundBenefit(Me.currentBasicInfo)

            Dim benefitController As Controller.Benefit.BenefitController = New Controller.Benefit.BenefitController
            ' A new style is built from the current service month, style number, user and
            ' copySource. It replaces the previous style before its basic info is edited.
            style = benefitController.CreateStyleBenefit( _
                Me.currentBasicInfo.GetServiceMonth, Me.currentBasicInfo.GetStyleNo, Me.currentBasicInfo.GetUser, copySource)
            Dim basicInfo As BenefitBasicInfo = style.GetBasicInfo
            ' The correction record gets creation type "2". Its care state is then taken from the
            ' period and care level currently on screen, each month converted the same way as in
            ' btn_Return.
            basicInfo.SetMakingDivisionCode("2")

            Dim gendoKikanFrom As String = Util.DateUtil.ToDominicalMonth(Me.idt_GendoKikanFrom.JapaneseDate)
            Dim gendoKikanTo As String = Util.DateUtil.ToDominicalMonth(Me.idt_GendoKikanTo.JapaneseDate)
            Dim yokaigodo As String = Me.icmb_Yokaigodo.SubItems(Me.icmb_Yokaigodo.SelectedIndex)
            basicInfo.SetCareStateCode(gendoKikanFrom, gendoKikanTo, yokaigodo)

            style.SetBasicInfo(basicInfo)
            ' currentBasicInfo points to the new basic info, so later handlers such as
            ' SetControlToUserGroup read creation type "2".
            currentBasicInfo = basicInfo

            ' The mode switch must come before DoLoad(False), which redraws the controls for the
            ' division-correction display.
            screenDispMode = BenefitInputControl.DispMode.DivisionCorrection

            ' コントロール、データ設定処理
            DoLoad(False)
            'ラベルの色変更処理をコールする
            Me.SetLabelColor()

        Catch ex As InvalidDataException
            MessageBoxViewer.ShowDialog(ex.GetCode)

        End Try


    End Sub

    ''' <summary>
    ''' 解除ボタン、クリック時処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_Cancellation_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Cancellation.Click
        Try
            '未選択の場合
            BenefitDataValidator.CheckDataFoundBenefit(Me.currentBasicInfo)

            Dim benefitController As Controller.Benefit.BenefitController = New Controller.Benefit.BenefitController
            ' Asks the controller for the claim year the cancellation can be registered under. Its
            ' invoice sequence number is stored on the record below.
            Dim reSeikyuuInfo As Business.Sender.TO.ClaimYear = benefitController.GetPossibleRegisterClaimNo(Me.currentBasicInfo.GetServiceMonth, Me.currentBasicInfo.GetStyleNo)

            ' Unlike the correction, this keeps the existing style and only changes its basic info
            ' to creation type "3".
            Dim basicInfo As BenefitBasicInfo = style.GetBasicInfo

            basicInfo.SetMakingDivisionCode("3")
            basicInfo.SetInvoiceYmmSeqNo(reSeikyuuInfo.GetInvoiceYmmSeqNo)
            style.SetBasicInfo(basicInfo)

            ' Saves at once through DoPreservation, with no confirmation dialog or
            ' DoPreservationPreprocessing in this handler. An InvalidDataException raised here is
            ' shown by its code.
            DoPreservation()

        Catch ex As InvalidDataException
            MessageBoxViewer.ShowDialog(ex.GetCode)

        End Try
    End Sub


#End Region

#Region "Combo_SelectIndexChanged"
    ''' <summary>
    ''' ComboYokaigodo、選択値変更時処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub icmb_Yokaigodo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles icmb_Yokaigodo.SelectedIndexChanged
        ' Runs only for a real selection while eventCtl is True, so loading the combo from code
        ' does not recompute the limit.
        If (Not (Me.icmb_Yokaigodo.SelectedItem Is Nothing)) _
            AndAlso eventCtl Then
            Dim selectedUserOfEnterpriseCode As String = Me.icmb_Yokaigodo.SubItems(Me.icmb_Yokaigodo.SelectedIndex)
            Dim serviceMonth As String = currentBasicInfo.GetServiceMonth
            ' The pay limit comes from the user's insurance for the service month of the current
            ' record.
            Dim insuranceHoldInfo As Insurance = currentBasicInfo.GetUser.GetInsurance(serviceMonth)

            ' When the selected code equals UserOfEnterpriseCode, the limit is looked up under
            ' "12" instead of the selected code. The result is formatted with
            ' ToCommaEditZeroToZero.
            If selectedUserOfEnterpriseCode.Equals(UserOfEnterpriseCode) = True Then
                Me.ied_SikyuuGendo.Text = Util.StringConverter.ToCommaEditZeroToZero(insuranceHoldInfo.GetInsuranceDivisionPayLimit("12"))
            Else

                Me.ied_SikyuuGendo.Text = Util.StringConverter.ToCommaEditZeroToZero(insuranceHoldInfo.GetInsuranceDivisionPayLimit(selectedUserOfEnterpriseCode))
            End If
        End If
    End Sub


    ''' <summary>
    ''' Combo委託居宅介護支援事業所、選択値変更時処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub icmb_ConsignmentOffice_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles icmb_ConsignmentOffice.SelectedIndexChanged
        ' A new consignment office reloads the consignment care manager list, then recolors the
        ' labels to match.
        If Not (Me.icmb_ConsignmentOffice.SelectedItem Is Nothing) _
            AndAlso eventCtl Then
            Me.SetDataToConsignmentCareManager()
            'ラベルの色変更処理をコールする
            Me.SetLabelColor()

        End If
    End Sub

#End Region

#Region "Text_Change"
    ''' <summary>
    ''' Numサービス種類種類コード、テキスト変更時処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ied_ServiceSyuruiCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ied_ServiceSyuruiCode.TextChanged
        ' Typing a service kind code updates editDetailInfo with the service month, the code and
        ' its office number, then shows the kind name and office type it resolves. eventCtl is
        ' False whenever SetControlToServiceGroup clears this field from code, so this does not
        ' run on editDetailInfo while it is Nothing.
        If eventCtl Then
            editDetailInfo.SetServiceKind(currentBasicInfo.GetServiceMonth, Me.ied_ServiceSyuruiCode.Text, editDetailInfo.GetServiceOfficeNo)
            Me.ied_ServiceSyuruiName.Text = editDetailInfo.GetServiceKindName
            Me.ied_SiteiKijunKubun.Text = editDetailInfo.GetBusinessOfficeTypeName
        End If
    End Sub
#End Region

#Region "Grid_Click"

    ''' <summary>
    ''' 事業所一覧、グリッドのセルの検証が必要になる直前に発生します
    ''' </summary>
    ''' <param name="sender">イベント発生元</param>
    ''' <param name="e">イベント</param>
    ''' <remarks></remarks>
    Private Sub spr_JigyosyoList_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles spr_JigyosyoList.RowValidating

        ' Asks only when the user is working in this grid, a real row with a selection exists, and
        ' a service detail edit is pending.
        If (Not (Me.ActiveControl Is Nothing)) AndAlso _
           (Me.ActiveControl.Name = Me.spr_JigyosyoList.Name) AndAlso _
           (e.RowIndex <> -1) AndAlso _
           (Me.spr_JigyosyoList.RowCount <> 0) AndAlso _
           (Me.spr_JigyosyoList.SelectedRows.Count <> 0) AndAlso _
           (e.RowIndex <> -1) AndAlso _
           (detailEditting = True) Then

            ' On Yes, the pending edit is dropped, the buttons and service group are restored, the
            ' editor returns to Add mode, and row e.RowIndex is selected again. On any other
            ' answer, e.Cancel keeps the current row and the edit stays open.
            If MessageBoxViewer.ShowDialog("QKC019") = System.Windows.Forms.DialogResult.Yes Then
                ' eventCtl stays False while the service fields are cleared, so
                ' ied_ServiceSyuruiCode_TextChanged does not react to the clearing.
                Me.eventCtl = False
                Me.SetControlToRightBtn(True)
                Me.SetControlToServiceGroup(False)
                Me.SetControlToUpBtn(True)
                Me.SetControlToDeleteBtn(True)
                Me.editDetailInfo = Nothing
                Me.sInfoGroupEdit = ServiceInfoGroupEdit.Add
                Me.eventCtl = True
                detailEditting = False
                Me.spr_JigyosyoList.ClearSelection()
                Me.spr_JigyosyoList.Rows(e.RowIndex).Selected = True
                Me.spr_JigyosyoList.Rows(e.RowIndex).Cells(0).Selected = True
                'ラベルの色変更処理をコールする
                Me.SetLabelColor()
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' 事業所一覧、グリッドのセルがダブルクリックされたときに発生します
    ''' </summary>
    ''' <param name="sender">イベント発生元</param>
    ''' <param name="e">イベント</param>
    ''' <remarks></remarks>
    Private Sub spr_JigyosyoList_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_JigyosyoList.CellDoubleClick
        ' Header double-clicks (row -1) are ignored. Cell 0 is selected first so SelectedRows has
        ' the clicked row.
        If e.RowIndex <> -1 Then
            'セル0のＩｎｄｅｘを保持する。
            Me.spr_JigyosyoList.Rows(e.RowIndex).Cells(0).Selected = True
            If Me.spr_JigyosyoList.RowCount = 0 OrElse Me.spr_JigyosyoList.SelectedRows(0).Index >= 0 Then
                ' DoRight runs only while btn_Right is enabled, so a double-click is held to the
                ' same state as the button.
                If btn_Right.Enabled Then
                    DoRight()
                End If
            End If
        End If
    End Sub


#End Region

#Region "Contoroe_Clickイベント"

    ''' <summary>
    '''   btn_Rightクリック処理
    '''   　checkServiceKindClick
    '''   　　addDetailInfo
    '''   　　updateDetailInfo
    '''   　setDataToServiceList
    '''   　setControlToRightBtn
    '''   　setControlToServiceGroup
    '''   　setControlToUpBtn
    '''   　setControlToDeleteBtn
    '''   　その他データクリア
    ''' 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_Right_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Right.Click
        'ボタン制御 
        DoRight()
    End Sub

    ''' <summary>
    '''   btn_Downクリック処理
    '''   　checkServiceKindClick
    '''   　　addDetailInfo
    '''   　　updateDetailInfo
    '''   　setDataToServiceList
    '''   　setControlToRightBtn
    '''   　setControlToServiceGroup
    '''   　setControlToUpBtn
    '''   　setControlToDeleteBtn
    '''   　その他データクリア
    ''' 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_Down_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Down.Click
        ' Validation failures throw InvalidDataException and land in the Catch below, which shows
        ' the message and focuses the control carried by the exception.
        Try
            'チェック処理

            'サービス年月2021年4月度より必須入力にて、請求の場合単位数が0の場合に警告メッセージを出す
            '未入力の場合がチェックしているような状態がそもそも報セレトリアルの仕様だったので今回修正

            UIDataValidator.CheckRequire(Me.ied_ServiceSyuruiCode)
            ' Service months are "yyyyMM" strings compared as text. Before "202104" (e.g.
            ' "202103"), units must be entered. From "202104" on, blank units still fail the
            ' required check, and zero units ask QK0014, where No returns before anything is
            ' changed.
            If Me.currentBasicInfo.GetServiceMonth.CompareTo("202104") < 0 Then
                UIDataValidator.CheckRequire(Me.inm_Tanisuu)
            Else
                If Me.inm_Tanisuu.Text.Equals(String.Empty) Then
                    UIDataValidator.CheckRequire(Me.inm_Tanisuu)
                Else
                    If Convert.ToInt32(Me.inm_Tanisuu.Value) = 0 Then
                        If MessageBoxViewer.ShowDialog("QK0014") = System.Windows.Forms.DialogResult.No Then
                            Return
                        End If
                    End If

                End If
            End If
            '2023.05.24 START 選択できないサービス種類を取得できるようにする
            '従来型短期入所生活介護（61）・従来型短期入所療養介護（65）・A1・A5を選択をできないようにする
            If Me.ied_ServiceSyuruiCode.Text.Equals("61") OrElse Me.ied_ServiceSyuruiCode.Text.Equals("65") Then
                If currentBasicInfo.GetServiceMonth.CompareTo("201803") > 0 Then
                    Me.ied_ServiceSyuruiCode.BackColor = Color.Pink
                    Throw New InvalidDataException("WK0028", Me.ied_ServiceSyuruiCode)
                End If
            End If
            '従来型短期入所生活介護（A1）・従来型短期入所療養介護（A5）を選択をできないようにする
            If Me.ied_ServiceSyuruiCode.Text.Equals("A1") OrElse Me.ied_ServiceSyuruiCode.Text.Equals("A5") Then
                ' Codes "A1" and "A5" are rejected the same way for months after "202103".
                If currentBasicInfo.GetServiceMonth.CompareTo("202103") > 0 Then
                    Me.ied_ServiceSyuruiCode.BackColor = Color.Pink
                    Throw New InvalidDataException("WK0028", Me.ied_ServiceSyuruiCode)
                End If
            End If
            '2023.05.24 END
            BenefitDataValidator.CheckServiceKaindName(Me.ied_ServiceSyuruiCode, Me.ied_ServiceSyuruiName)

            ' The units and the service kind are stored on editDetailInfo only after every check
            ' has passed. This SetServiceKind call takes the code and the month, unlike the
            ' three-argument call in the TextChanged handler.
            editDetailInfo.SetSupplyPlanUnitage(Me.inm_Tanisuu.Text)

            editDetailInfo.SetServiceKind(Me.ied_ServiceSyuruiCode.Text, currentBasicInfo.GetServiceMonth)


            ' eventCtl is False from here until the editor is reset, so rebuilding the list and
            ' clearing the service fields do not start change handlers.
            Me.eventCtl = False
            ' sInfoGroupEdit picks add or update. It is reset to Add at the end, so Add is the
            ' default for the next edit.
            If Me.sInfoGroupEdit = ServiceInfoGroupEdit.Add Then
                style.AddDetailInfo(editDetailInfo)
            Else
                style.UpdateDetailInfo(editDetailInfo)
            End If
            '指定された位置に戻る。setdatatoservicelist

            Me.SetDataToServiceList()
            ' 選択行クリア
            Me.spr_ServiceList.ClearSelection()
            ' 選択行をセットする
            If Me.sInfoGroupEdit = ServiceInfoGroupEdit.Add Then
                ' A new detail is the last row (RowCount - 1). An updated one sits at GetDetailSeq
                ' - 1, because sequence numbers start at 1: seq 3 is row 2.
                Me.SetSheetViewAddSelection(spr_ServiceList, Me.spr_ServiceList.RowCount - 1)
            Else
                Me.SetSheetViewAddSelection(spr_ServiceList, editDetailInfo.GetDetailSeq - 1)
            End If

            ' Scrolls the selected row to the top of the view. This relies on
            ' SetSheetViewAddSelection having left a row selected.
            Me.spr_ServiceList.FirstDisplayedScrollingRowIndex = Me.spr_ServiceList.SelectedRows(0).Index
            'セル0のＩｎｄｅｘを保持する。
            Me.spr_ServiceList.Rows(Me.spr_ServiceList.SelectedRows(0).Index).Cells(0).Selected = True

            ' The editor is closed and returned to Add mode. The service group is cleared and
            ' disabled while eventCtl is still False.
            Me.SetControlToRightBtn(True)
            Me.SetControlToServiceGroup(False)
            Me.SetControlToUpBtn(True)
            Me.SetControlToDeleteBtn(True)
            Me.editDetailInfo = Nothing
            Me.sInfoGroupEdit = ServiceInfoGroupEdit.Add
            Me.eventCtl = True
            detailEditting = False
            'ラベルの色変更処理をコールする
            Me.SetLabelColor()

        Catch ex As InvalidDataException
            ' On a validation error, none of the reset steps run, so the entered values and the
            ' editing state remain for correction.
            MessageBoxViewer.ShowDialog(ex.GetCode)
            If Not ex.GetControl Is Nothing Then
                ex.GetControl.Focus()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' サービス内容一覧、グリッドのセルの検証が必要になる直前に発生します
    ''' </summary>
    ''' <param name="sender">イベント発生元</param>
    ''' <param name="e">イベント</param>
    ''' <remarks></remarks>
    Private Sub spr_ServiceList_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles spr_ServiceList.RowValidating

        ' Same guard and confirmation as the office grid, applied to the service detail grid.
        If (Not (Me.ActiveControl Is Nothing)) AndAlso _
           (Me.ActiveControl.Name = Me.spr_ServiceList.Name) AndAlso _
           (e.RowIndex <> -1) AndAlso _
           (Me.spr_ServiceList.RowCount <> 0) AndAlso _
           (Me.spr_ServiceList.SelectedRows.Count <> 0) AndAlso _
           (e.RowIndex <> -1) AndAlso _
          (detailEditting = True) Then



            ' Yes discards the pending detail edit and reselects row e.RowIndex. Any other answer
            ' cancels the row change.
            If MessageBoxViewer.ShowDialog("QKC019") = System.Windows.Forms.DialogResult.Yes Then
                'ボタン制御

                Me.eventCtl = False
                Me.SetControlToRightBtn(True)
                Me.SetControlToServiceGroup(False)
                Me.SetControlToUpBtn(True)
                Me.SetControlToDeleteBtn(True)
                Me.editDetailInfo = Nothing
                Me.sInfoGroupEdit = ServiceInfoGroupEdit.Add
                Me.eventCtl = True
                detailEditting = False
                Me.spr_ServiceList.ClearSelection()
                Me.spr_ServiceList.Rows(e.RowIndex).Selected = True
                'セル0のＩｎｄｅｘを保持する。
                Me.spr_ServiceList.Rows(e.RowIndex).Cells(0).Selected = True
                'ラベルの色変更処理をコールする
                Me.SetLabelColor()
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' サービス内容一覧、グリッドのセルがダブルクリックされたときに発生します
    ''' </summary>
    ''' <param name="sender">イベント発生元</param>
    ''' <param name="e">イベント</param>
    ''' <remarks></remarks>
    Private Sub spr_ServiceList_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_ServiceList.CellDoubleClick
        ' A double-click loads the row through DoUp, only while btn_Up is enabled. Header clicks
        ' are ignored.
        If e.RowIndex <> -1 Then
            'セル0のＩｎｄｅｘを保持する。
            Me.spr_ServiceList.Rows(e.RowIndex).Cells(0).Selected = True
            If Me.spr_ServiceList.RowCount = 0 OrElse Me.spr_ServiceList.SelectedRows(0).Index >= 0 Then
                If Me.btn_Up.Enabled Then
                    DoUp()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    '''   btn_Upクリック処理
    '''   　detailInfo=getDetailInfo()
    '''   　checkServiceGroupClick
    '''   　　detailInfo.setDetail
    '''   　setDataToServiceList
    '''   　setControlToUpBtn
    '''   　setControlToDeleteBtn
    '''   　その他データクリア
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_Up_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Up.Click
        DoUp()
    End Sub

    ''' <summary>
    '''   btn_Deleteクリック処理
    '''   　detailInfo=getDetailInfo()
    '''   　styleModel.removeDetail
    '''   　setDataToServiceList
    '''   　setControlToUpBtn
    '''   　setControlToDeleteBtn
    '''   　その他データクリア
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_Delete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Delete.Click
        ' Expects a selected row. Column 6 holds the BenefitDetailInfo object itself, and that
        ' object is removed from style before the list is rebuilt.
        eventCtl = False
        editDetailInfo = New BenefitDetailInfo
        editDetailInfo = Me.spr_ServiceList.Rows(Me.spr_ServiceList.SelectedRows(0).Index).Cells(6).Value

        style.RemoveDetailInfo(editDetailInfo)

        Me.SetDataToServiceList()

        Me.SetControlToUpBtn(True)
        Me.SetControlToDeleteBtn(True)

        ' The selection moves to the row before the deleted one: sequence s above 1 selects row s
        ' - 2, and sequence 1 selects row 0. Example: deleting seq 4 selects row 2, which holds
        ' seq 3.
        Dim removedIndex As Integer = 1
        If editDetailInfo.GetDetailSeq <> 1 Then
            removedIndex = editDetailInfo.GetDetailSeq - 1
        End If
        Me.SetSheetViewAddSelection(Me.spr_ServiceList, removedIndex - 1)

        ' The editor is left empty with no edit pending, so the Return and Commit handlers do not
        ' ask about unsaved details.
        editDetailInfo = Nothing
        eventCtl = True
        detailEditting = False

    End Sub
#End Region

#Region "その他イベント"

    ''' <summary>
    ''' Combo居宅介護支援、キーダウン時処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub icmb_CareManager_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles icmb_CareManager.KeyDown
        ' Delete clears the care manager selection only for KIYOUGIKOUI. For other offer services,
        ' the key does nothing in this handler.
        If offerService.GetOffer = BenefitOfferService.BenefitService.KIYOUGIKOUI _
            AndAlso e.KeyCode = Keys.Delete Then

            Me.icmb_CareManager.SelectedIndex = -1

        End If
    End Sub

    ''' <summary>
    ''' Combo委託居宅介護支援事業所、キーダウン時処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub icmb_ConsignmentOffice_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles icmb_ConsignmentOffice.KeyDown
        ' Delete clears the consignment office. The care manager list is reloaded directly,
        ' because the SelectedIndexChanged handler skips the reload when nothing is selected.
        If e.KeyCode = Keys.Delete Then
            Me.icmb_ConsignmentOffice.SelectedIndex = -1
            Me.SetDataToConsignmentCareManager()
            'ラベルの色変更処理をコールする
            Me.SetLabelColor()

        End If
    End Sub

#End Region

End Class
End Namespace
