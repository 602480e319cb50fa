' Event handlers and screen-state helpers for a control that edits one benefit form. The form has
' a basic-information group (care level, limit period, care managers), an office grid and a grid
' of service detail lines. The constructors take the form object (style), its basic info and an
' observer. The footer buttons then leave through DoReturn, save through
' DoPreservationPreprocessing or DoPreservation, or rebuild the form for correction. A detail line
' moves from the office grid into the service group (DoRight), then into the service list
' (btn_Down), and can be loaded back from the list for update (DoUp). Shared state ties these
' together: detailEditting marks an uncommitted line in the service group, eventCtl starts False
' and makes change handlers do nothing while the code resets controls, and sInfoGroupEdit says
' whether btn_Down adds or updates editDetailInfo.
Imports GrapeCity.Win.Editors
Imports System.ComponentModel
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.ControlMaster.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MInsurance.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MOffice.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Sender.TO
Imports Solratra.Zalvaria.Jigyosyo.Controller.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Util
Imports FarPoint.Win.Spread


Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit

    '==============================================================================
    ' {*クラス説明*}
    '
    '　総括事業所給付入力用コントロールクラス
    '==============================================================================
    Partial Public Class BenefitInputControl
        Inherits System.Windows.Forms.UserControl

        Implements IMenuClosingHandler

        '------------------------------------------------------------------------------
        ' Publicメソッド
        '------------------------------------------------------------------------------
#Region " コンストラクタ "

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　コンストラクタ
        '==============================================================================
        Public Sub New()
            InitializeComponent()
        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　コンストラクタ
        '==============================================================================
        Public Sub New(ByVal observer As IBenefitObserver, ByVal style As IStyleBenefit,
                       ByVal dispMode As DispMode)
            ' Runs the parameterless constructor first so the designer controls exist before the
            ' observer, form and display mode are stored.
            Me.new()
            ' オブザーバーをセット
            benefitObservable.SetObserver(observer)
            ' 帳票情報をセット
            Me.style = style
            ' currentBasicInfo has to be read from the form before offerService is built, because
            ' the offer service is created from its service month; SetDataToControls and the
            ' footer buttons later read both.
            currentBasicInfo = Me.style.GetBasicInfo()
            ' 画面表示モードをセット
            screenDispMode = dispMode

            ' 給付情報作成内容を考慮した内部データ作成
            offerService = New BenefitOfferService(currentBasicInfo.GetServiceMonth)
        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　コンストラクタ
        '==============================================================================
        Public Sub New(ByVal observer As IBenefitObserver, ByVal style As IStyleBenefit,
                       ByVal copySource As BenefitCreationInfo, _
                       ByVal dispMode As DispMode)
            ' Same setup as the other overload, plus copySource, which btn_Correction hands back
            ' to CreateStyleBenefit when it rebuilds the form.
            Me.new()
            ' オブザーバーをセット
            benefitObservable.SetObserver(observer)
            ' 帳票情報をセット
            Me.style = style
            currentBasicInfo = Me.style.GetBasicInfo()
            ' 画面表示モードをセット
            screenDispMode = dispMode
            ' コピー元情報をセット
            Me.copySource = copySource

            ' 給付情報作成内容を考慮した内部データ作成
            offerService = New BenefitOfferService(currentBasicInfo.GetServiceMonth)
        End Sub

#End Region


        '------------------------------------------------------------------------------
        ' Privateメンバ変数の宣言
        '------------------------------------------------------------------------------
#Region " メンバ変数定義 "

        ' コントロール

        ' 事業所入力可能フラグ
        Private editting As Boolean = True
        ' サービス入力情報が未コミットのデータを持つかを表すフラグ
        Private detailEditting As Boolean = False
        ' サービス入力情報のグループ操作が追加か修正かを表すフラグ
        Private sInfoGroupEdit As ServiceInfoGroupEdit = ServiceInfoGroupEdit.Add
        ' 利用者情報のグループへのデータセットが可能かどうかを表すフラグ
        Private userDataSetable As Boolean

        ' オブザーバー
        Private benefitObservable As BenefitObservable = New BenefitObservable

        ' 帳票情報
        Private WithEvents style As StyleBenefit
        ' 基本情報
        ' コピー元情報

        ' 入力対象のサービス情報

        ' Privateクラス

        Private eventCtl As Boolean = False

#End Region


        '------------------------------------------------------------------------------
        ' Privateメソッド
        '------------------------------------------------------------------------------
#Region " 画面イベントメソッド "

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　画面ロード処理
        '==============================================================================
        Private Sub KyuhuInputControl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' ガイド表示設定
            SetGuide()
            ' 画面データロード処理
            DoLoad(True)
        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　フッタ[画面をとじる]クリック処理
        '==============================================================================
        Private Sub btn_Return_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Return.Click

            ' modFlag records the outcome of the change checks: 0 means no difference from
            ' currentBasicInfo has been found yet, 1 means the user answered Yes to a C002 prompt,
            ' 2 means No. Each later check runs only while modFlag is still 0, so at most one
            ' prompt appears. Example: care level unchanged, start month edited, user answers No,
            ' so modFlag becomes 2, the end month is never compared and DoReturn is skipped.
            Dim modFlag As Integer = 0
            ' サービス明細追加更新中の場合は、更新中チェック処理
            If detailEditting Then
                ' An uncommitted service line counts as a change by itself, so in that case the
                ' screen fields are not compared at all.
                If MessageBoxViewer.ShowDialog("C002") = DialogResult.Yes Then
                    modFlag = 1
                Else
                    modFlag = 2
                End If
            End If

            Dim careStateCode As String
            If modFlag = 0 Then
                ' 介護度が変更されているかチェック
                careStateCode = ""
                ' An empty combo text compares as an empty code; otherwise the code is the
                ' sub-item SetDataToControls attached to each care level item.
                If Not icmb_Yokaigodo.Text.Equals("") Then
                    careStateCode = icmb_Yokaigodo.SelectedItem.SubItems.Item(1).Value
                End If
                If Not currentBasicInfo.GetCareStateCode.Equals(careStateCode) Then
                    If MessageBoxViewer.ShowDialog("C002") = DialogResult.Yes Then
                        modFlag = 1
                    Else
                        modFlag = 2
                    End If
                End If
            End If
            Dim userInsuranceStartYmd As String
            Dim userInsuranceEndYmd As String
            If modFlag = 0 Then
                ' 限度期間From、Toが変更されているかチェック
                userInsuranceStartYmd = ""
                If idt_GendoKikanFrom.Value IsNot Nothing Then
                    userInsuranceStartYmd = DateUtil.ToDominicalMonth(idt_GendoKikanFrom.Text)
                End If
                If Not currentBasicInfo.GetUserInsuranceStartYmd.Equals(userInsuranceStartYmd) Then
                    If MessageBoxViewer.ShowDialog("C002") = DialogResult.Yes Then
                        modFlag = 1
                    Else
                        modFlag = 2
                    End If
                End If
            End If
            If modFlag = 0 Then
                ' Same comparison for the end of the limit period, again only if no earlier check
                ' has prompted.
                userInsuranceEndYmd = ""
                If idt_GendoKikanTo.Value IsNot Nothing Then
                    userInsuranceEndYmd = DateUtil.ToDominicalMonth(idt_GendoKikanTo.Text)
                End If
                If Not currentBasicInfo.GetUserInsuranceEndYmd.Equals(userInsuranceEndYmd) Then
                    If MessageBoxViewer.ShowDialog("C002") = DialogResult.Yes Then
                        modFlag = 1
                    Else
                        modFlag = 2
                    End If
                End If
            End If
            ' DoReturn runs when nothing changed or the user confirmed leaving; answering No
            ' leaves the control open with its edits.
            If modFlag <= 1 Then
                ' 画面遷移前処理(利用者情報・事業所情報・要介護度情報をオブザーバーへセット)
                DoReturn()
            End If

        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　フッタ[確定]クリック処理
        '==============================================================================
        Private Sub btn_Commit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Commit.Click

            ' サービス明細追加更新中の場合は、更新中チェック処理
            Dim confimflag As Boolean = False
            ' With an uncommitted service line, the save goes ahead only after Yes to C011, and No
            ' keeps the line in the service group untouched; without one, it goes straight to
            ' DoPreservationPreprocessing.
            If detailEditting Then

                If MessageBoxViewer.ShowDialog("C011") = DialogResult.Yes Then
                    confimflag = True
                End If
            Else
                confimflag = True
            End If

            If confimflag Then
                ' 確定処理前処理
                DoPreservationPreprocessing()
            End If

        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　フッタ[訂正]クリック処理
        '==============================================================================
        Private Sub btn_Correction_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Correction.Click
            ' Correction does not edit the current form: it rebuilds one through BenefitController
            ' from the current service month, style number, user and copySource, then reloads the
            ' screen in DivisionCorrection mode.
            Try
                ' 現在の帳票が見つかることをチェック
                BenefitDataValidator.CheckDataFoundBenefit(currentBasicInfo)
                ' 給付情報を訂正
                Dim controller As New BenefitController
                ' Because style is declared WithEvents, any Handles clauses on it follow the new
                ' form object after this assignment.
                style = controller.CreateStyleBenefit(currentBasicInfo.GetServiceMonth, currentBasicInfo.GetStyleNo, _
                                                      currentBasicInfo.GetUser, copySource)
                Dim bif As BenefitBasicInfo = style.GetBasicInfo()
                ' Making division code "2" is stamped on the rebuilt info; SetControlToCopyGroup
                ' treats only "3" specially.
                bif.SetMakingDivisionCode("2")
                ' The limit period and care level are taken from the screen as it stands, not from
                ' the rebuilt info, so values edited before pressing the button carry over. Both
                ' date fields and a selected care level item are expected here; only
                ' InvalidDataException is caught below.
                Dim userInsuranceStartYmd As String = DateUtil.ToDominicalMonth(idt_GendoKikanFrom.Text)
                Dim userInsuranceEndYmd As String = DateUtil.ToDominicalMonth(idt_GendoKikanTo.Text)
                Dim careStateCode As String = icmb_Yokaigodo.SelectedItem.SubItems.Item(1).Value
                bif.SetCareStateCode(userInsuranceStartYmd, userInsuranceEndYmd, careStateCode)
                style.SetBasicInfo(bif)
                ' currentBasicInfo is pointed at the same info now held by style, since the change
                ' checks in btn_Return_Click and the copy group logic read currentBasicInfo.
                currentBasicInfo = bif
                ' DoLoad receives False on this path, while the initial Load passes True.
                screenDispMode = DispMode.DivisionCorrection
                ' 画面データロード処理
                DoLoad(False)
            Catch ex As InvalidDataException
                ' A failed found-check is reported by its message code before anything on the
                ' screen has been changed.
                MessageBoxViewer.ShowDialog(ex.GetCode)
            End Try

        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　フッタ[取消]クリック処理
        '==============================================================================
        Private Sub btn_Cancellation_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Cancellation.Click
            ' Cancellation works on the current form instead of rebuilding it. It asks the
            ' controller for a registrable claim number for the service month and style number,
            ' stamps making division code "3" and that claim's invoice sequence number, and saves
            ' at once through DoPreservation, skipping the DoPreservationPreprocessing step the
            ' commit button uses.
            Try
                ' 現在の帳票が見つかることをチェック
                BenefitDataValidator.CheckDataFoundBenefit(currentBasicInfo)
                ' 給付情報を取消
                Dim controller As New BenefitController
                Dim claimYear As ClaimYear = controller.GetPossibleRegisterClaimNo(currentBasicInfo.GetServiceMonth, currentBasicInfo.GetStyleNo)
                Dim bif As BenefitBasicInfo = style.GetBasicInfo()
                bif.SetMakingDivisionCode("3")
                bif.SetInvoiceYmmSeqNo(claimYear.GetInvoiceYmmSeqNo)
                style.SetBasicInfo(bif)
                ' 確定処理
                DoPreservation()
            Catch ex As InvalidDataException
                MessageBoxViewer.ShowDialog(ex.GetCode)
            End Try
        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　介護度[選択変更時]処理
        '==============================================================================
        Private Sub icmb_Yokaigodo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles icmb_Yokaigodo.SelectedIndexChanged

            ' Both guards are needed: SelectedItem is Nothing when the selection is cleared, and
            ' eventCtl is False while the code itself fills or resets the combo.
            If icmb_Yokaigodo.SelectedItem Is Nothing Then
                Exit Sub
            End If
            If Not eventCtl Then
                Exit Sub
            End If
            ' The pay limit comes from the user's insurance for the service month, looked up by
            ' the selected care code; when that code equals UserOfEnterpriseCode, the limit stored
            ' under key "12" is shown instead.
            Dim careCode As String = icmb_Yokaigodo.SelectedItem.SubItems.Item(1).Value
            Dim sSMonth As String = currentBasicInfo.GetServiceMonth
            Dim insurance As Insurance = currentBasicInfo.GetUser.GetInsurance(sSMonth)
            If careCode.Equals(UserOfEnterpriseCode) Then
                ied_SikyuuGendo.Text = StringConverter.ToCommaEditZeroToZero(insurance.GetInsuranceDivisionPayLimit("12"))
            Else
                ied_SikyuuGendo.Text = StringConverter.ToCommaEditZeroToZero(insurance.GetInsuranceDivisionPayLimit(careCode))
            End If

        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　委託事業所[選択変更時]処理
        '==============================================================================
        Private Sub icmb_ConsignmentOffice_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles icmb_ConsignmentOffice.SelectedIndexChanged

            ' The consignment care manager choices are refreshed only for a real selection made
            ' while eventCtl is True.
            If icmb_ConsignmentOffice.SelectedItem Is Nothing Then
                Exit Sub
            End If
            If Not eventCtl Then
                Exit Sub
            End If
            SetDataToConsignmentCareManager()

        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　サービス種類段テキスト入力後処理
        '==============================================================================
        Private Sub ied_ServiceSyuruiCode_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles ied_ServiceSyuruiCode.TextChanged

            ' While eventCtl is True, every edit of the kind code is pushed into editDetailInfo at
            ' once, together with the service month and the office number the line already holds,
            ' and the resulting kind name and office type name are echoed to the read-only fields.
            ' editDetailInfo must be set whenever this box changes with eventCtl True, which is
            ' why the reset paths switch eventCtl off before SetControlToServiceGroup clears the
            ' box.
            If Not eventCtl Then
                Exit Sub
            End If
            ' サービス項目テキストへ出力
            editDetailInfo.SetServiceKind(Me.currentBasicInfo.GetServiceMonth, ied_ServiceSyuruiCode.Text, editDetailInfo.GetServiceOfficeNo())
            ied_ServiceSyuruiName.Text = editDetailInfo.GetServiceKindName()
            ied_SiteiKijunKubun.Text = editDetailInfo.GetBusinessOfficeTypeName()

        End Sub

#End Region

#Region " 明細グリッドイベント "

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　事業所一覧[選択]処理
        '==============================================================================
        Private Sub spr_JigyosyoList_CellClick(ByVal sender As Object, ByVal e As CellClickEventArgs) Handles spr_JigyosyoList.CellClick

            ' 選択した明細行を保持する
            If spr_JigyosyoList_Sheet1.ActiveRowIndex < 0 Then
                ' Clicks with no active row or on the column header are ignored.
                Exit Sub
            End If
            If e.ColumnHeader Then
                Exit Sub
            End If

            ' Picking another office while a service line is being edited asks C019 first. Yes
            ' discards the edit and moves the selection to the clicked row; No cancels the click,
            ' so the current row and the edit stay.
            If detailEditting Then
                If MessageBoxViewer.ShowDialog("C019") = DialogResult.Yes Then
                    ' eventCtl is off during the reset because SetControlToServiceGroup clears the
                    ' kind code, which would otherwise run the TextChanged handler against the
                    ' line being discarded.
                    eventCtl = False
                    ' 更新中の項目を初期化する
                    SetControlToRightBtn(True)
                    SetControlToServiceGroup(False)
                    SetControlToUpBtn(True)
                    SetControlToDeleteBtn(True)
                    ' Dropping editDetailInfo and returning to Add mode means the next line loaded
                    ' into the group starts from a clean state.
                    editDetailInfo = Nothing
                    sInfoGroupEdit = ServiceInfoGroupEdit.Add
                    eventCtl = True
                    detailEditting = False

                    ' 新しく選択した行にする
                    spr_JigyosyoList_Sheet1.ClearSelection()
                    spr_JigyosyoList_Sheet1.ActiveRowIndex = e.Row
                    spr_JigyosyoList_Sheet1.AddSelection(e.Row, 0, 1, 1)
                Else
                    e.Cancel = True
                    Exit Sub
                End If
            End If

        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　事業所一覧[ダブルクリック]処理
        '==============================================================================
        Private Sub spr_JigyosyoList_CellDoubleClick(ByVal sender As Object, ByVal e As CellClickEventArgs) Handles spr_JigyosyoList.CellDoubleClick

            ' サービス明細へのダブルクリックは無効にする
            e.Cancel = True

            ' The default double-click behaviour is cancelled above. DoRight then runs only for a
            ' non-header cell with an active row while btn_Right is enabled, so double-clicking is
            ' blocked in exactly the states where the right button is disabled, such as SetControl
            ' modes 2 and 4.
            If spr_JigyosyoList_Sheet1.ActiveRowIndex < 0 Then
                Exit Sub
            End If
            ' ボタンが無効な場合は処理を行わない
            If Not btn_Right.Enabled Then
                Exit Sub
            End If
            If e.ColumnHeader Then
                Exit Sub
            End If

            ' サービス項目のグループへデータセット
            DoRight()

        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　事業所一覧[右ボタンクリック]処理
        '==============================================================================
        Private Sub btn_Right_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Right.Click

            ' サービス項目のグループへデータセット
            DoRight()

        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　サービス一覧[下へボタン]クリック時処理
        '==============================================================================
        Private Sub btn_Down_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Down.Click
            ' Validation runs before anything is written: both fields are required, and the kind
            ' code must agree with its displayed name. An InvalidDataException here leaves
            ' editDetailInfo, the group and detailEditting unchanged so the user can correct the
            ' input.
            Try
                ' サービス項目入力チェック
                UIDataValidator.CheckRequire(ied_ServiceSyuruiCode)
                UIDataValidator.CheckRequire(inm_Tanisuu)

                ' サービス種類欄とサービス種類名をチェック
                BenefitDataValidator.CheckServiceKaindName(ied_ServiceSyuruiCode, ied_ServiceSyuruiName)

                ' CLng converts the unit count text, which the required check above has just
                ' confirmed is filled.
                editDetailInfo.SetSupplyPlanUnitage(CLng(inm_Tanisuu.Text))
                ' The kind is set again from the final code text, so the saved line does not
                ' depend on whether the last TextChanged call ran.
                editDetailInfo.SetServiceKind(ied_ServiceSyuruiCode.Text, Me.currentBasicInfo.GetServiceMonth)

                ' eventCtl is switched off before the list is rebuilt and the service group is
                ' cleared, so neither grid nor text-box events act on the line being committed.
                eventCtl = False
                ' sInfoGroupEdit decides whether the line is appended to the form or replaces the
                ' existing one.
                If sInfoGroupEdit = ServiceInfoGroupEdit.Add Then
                    style.AddDetailInfo(editDetailInfo)
                Else
                    style.UpdateDetailInfo(editDetailInfo)
                End If

                SetDataToServiceList()
                SetControlToRightBtn(True)
                SetControlToServiceGroup(False)
                SetControlToUpBtn(True)
                SetControlToDeleteBtn(True)
                ' The committed row is reselected. A new line is the last row; an updated line
                ' sits at DetailSeq minus one, because sequence numbers start at 1. Example:
                ' updating the line with DetailSeq 3 selects row index 2.
                If sInfoGroupEdit = ServiceInfoGroupEdit.Add Then
                    SetSheetViewAddSelection(spr_ServiceList_Sheet1, spr_ServiceList_Sheet1.RowCount - 1)
                Else
                    SetSheetViewAddSelection(spr_ServiceList_Sheet1, editDetailInfo.GetDetailSeq - 1)
                End If

                ' Edit state is cleared only after the row index has been taken from
                ' editDetailInfo above.
                editDetailInfo = Nothing
                sInfoGroupEdit = ServiceInfoGroupEdit.Add

                eventCtl = True
                detailEditting = False
                tab_LeftSelected(1)
                ' The service list is scrolled so the reselected row is visible.
                spr_ServiceList.ShowActiveCell(VerticalPosition.Nearest, HorizontalPosition.Nearest)

            Catch ex As InvalidDataException
                ' The exception carries a message code and, when known, the control that failed,
                ' which receives focus.
                MessageBoxViewer.ShowDialog(ex.GetCode)
                If Not ex.GetControl Is Nothing Then
                    ex.GetControl.Focus()
                End If
            End Try
        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　サービス一覧[選択]処理
        '==============================================================================
        Private Sub spr_ServiceList_CellClick(ByVal sender As Object, ByVal e As CellClickEventArgs) Handles spr_ServiceList.CellClick

            ' 選択した明細行を保持する
            If spr_ServiceList_Sheet1.ActiveRowIndex < 0 Then
                ' Same guards as the office grid: header clicks and clicks without an active row
                ' are ignored.
                Exit Sub
            End If
            If e.ColumnHeader Then
                Exit Sub
            End If

            ' An uncommitted line is discarded only after Yes to C019; No cancels the click and
            ' keeps the current row and the edit.
            If detailEditting Then
                If MessageBoxViewer.ShowDialog("C019") = DialogResult.Yes Then
                    ' eventCtl is off while the group is cleared, so the TextChanged handler does
                    ' not touch the line being dropped.
                    eventCtl = False

                    ' 更新中の項目を初期化する
                    SetControlToRightBtn(True)
                    SetControlToServiceGroup(False)
                    SetControlToUpBtn(True)
                    SetControlToDeleteBtn(True)
                    editDetailInfo = Nothing
                    sInfoGroupEdit = ServiceInfoGroupEdit.Add
                    eventCtl = True
                    detailEditting = False

                    ' 新しく選択した行にする
                    spr_ServiceList_Sheet1.ClearSelection()
                    spr_ServiceList_Sheet1.ActiveRowIndex = e.Row
                    spr_ServiceList_Sheet1.AddSelection(e.Row, 0, 1, 1)
                Else
                    e.Cancel = True
                    Exit Sub
                End If
            End If

        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　サービス一覧[ダブルクリック]処理
        '==============================================================================
        Private Sub spr_ServiceList_CellDoubleClick(ByVal sender As Object, ByVal e As CellClickEventArgs) Handles spr_ServiceList.CellDoubleClick

            ' サービス明細への複数行選択は無効とする
            e.Cancel = True

            ' Mirrors the office grid double-click: DoUp runs only for a non-header cell with an
            ' active row and an enabled up button.
            If spr_ServiceList_Sheet1.ActiveRowIndex < 0 Then
                Exit Sub
            End If
            ' ボタンが無効な場合は処理を行わない
            If Not btn_Up.Enabled Then
                Exit Sub
            End If
            If e.ColumnHeader Then
                Exit Sub
            End If

            ' サービス項目のグループへデータセット
            DoUp()

        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　サービス一覧[左ボタンクリック]処理
        '==============================================================================
        Private Sub btn_Up_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Up.Click

            ' Same action as double-clicking a row in the service list.
            DoUp()

        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　サービス一覧[削除ボタンクリック]処理
        '==============================================================================
        Private Sub btn_Delete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Delete.Click

            ' Deletion asks for no confirmation and relies on an active row; the delete button is
            ' enabled only when SetControlToDeleteBtn found one. The row's BenefitDetailInfo is
            ' read from column 6 of the list, removed from the form, and the list is rebuilt.
            eventCtl = False
            editDetailInfo = New BenefitDetailInfo
            editDetailInfo = CType(spr_ServiceList_Sheet1.Cells(spr_ServiceList_Sheet1.ActiveRowIndex, 6).Value, BenefitDetailInfo)
            style.RemoveDetailInfo(editDetailInfo)
            SetDataToServiceList()

            SetControlToUpBtn(True)
            SetControlToDeleteBtn(True)

            ' The row above the deleted one is selected, or the first row when the first line was
            ' deleted. Example: deleting DetailSeq 3 gives setSelected 2 and selects row index 1;
            ' deleting DetailSeq 1 selects row index 0.
            Dim setSelected As Integer = 1
            If editDetailInfo.GetDetailSeq <> 1 Then
                setSelected = editDetailInfo.GetDetailSeq - 1
            End If
            SetSheetViewAddSelection(spr_ServiceList_Sheet1, setSelected - 1)
            editDetailInfo = Nothing

            ' Because editDetailInfo was reused for the deleted line, any line open in the service
            ' group is dropped and detailEditting is reset along with it.
            eventCtl = True
            detailEditting = False
            tab_LeftSelected(1)

        End Sub

#End Region

#Region " 基本情報グループイベント "

        '==============================================================================
        ' {*メソッド説明*}
        '
        ' 担当ケアマネ選択キー押下時処理
        '==============================================================================
        Private Sub icmb_CareManager_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles icmb_CareManager.KeyDown
            ' The Delete key clears the selection so that no care manager is chosen.
            If e.KeyCode = Keys.Delete Then
                Me.icmb_CareManager.SelectedIndex = -1
            End If
        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        ' 委託ケアマネ選択キー押下時処理
        '==============================================================================
        Private Sub icmb_ConsignmentCareManager_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles icmb_ConsignmentCareManager.KeyDown
            ' Same Delete-key clearing for the consignment care manager.
            If e.KeyCode = Keys.Delete Then
                Me.icmb_ConsignmentCareManager.SelectedIndex = -1
            End If
        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        ' 居宅介護支援事業所（委託）選択キー押下時処理
        '==============================================================================
        Private Sub icmb_ConsignmentOffice_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles icmb_ConsignmentOffice.KeyDown
            ' icmb_ConsignmentOffice_SelectedIndexChanged returns early when nothing is selected,
            ' so the consignment care manager choices are refreshed directly here.
            If e.KeyCode = Keys.Delete Then
                Me.icmb_ConsignmentOffice.SelectedIndex = -1
                SetDataToConsignmentCareManager()
            End If
        End Sub

#End Region

        '------------------------------------------------------------------------------
        ' Privateメソッド
        '------------------------------------------------------------------------------
#Region " 画面制御 "

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　画面制御設定処理
        '　注) 各コントロールの入力可否を設定します。
        '==============================================================================
        Private Sub SetControl(ByVal mode As Integer)

            ' ヘッダ・一覧部の先頭行を選択状態とする
            SetSheetViewAddSelection(spr_JigyosyoList_Sheet1, 0)
            ' Row 0 of both grids is selected first because the setters below enable the right, up
            ' and delete buttons only when their grid has an active row.
            SetSheetViewAddSelection(spr_ServiceList_Sheet1, 0)

            ' Mode 0 leaves everything editable, including the information division. Modes 1 and 3
            ' stay editable with the information division locked and differ only in copy group
            ' mode (0 hides it, 2 shows it without correction or cancellation). Modes 2 and 4 are
            ' read-only, disabling inputs, buttons, commit and the office list, and differ in copy
            ' group mode 0 versus 1. Any other value only reselects the first rows.
            Select Case mode
                Case 0
                    ' 初期表示・未入力の場合
                    ' (1)画面初期表示時
                    ' (2)新規入力の場合
                    ' コントロール状態設定
                    icmb_InfoKbn.Enabled = True
                    SetControlToCopyGroup(0)
                    SetControlToRightBtn(True)
                    SetControlToUserGroup(True)
                    SetControlToServiceGroup(False)
                    SetControlToUpBtn(True)
                    SetControlToDeleteBtn(True)
                    btn_Commit.Enabled = True
                    spr_JigyosyoList.Enabled = True
                Case 1
                    ' コピー元から遷移の未送信もしくは再作成の場合
                    ' コントロール状態設定
                    icmb_InfoKbn.Enabled = False
                    SetControlToCopyGroup(0)
                    SetControlToRightBtn(True)
                    SetControlToUserGroup(True)
                    SetControlToServiceGroup(False)
                    SetControlToUpBtn(True)
                    SetControlToDeleteBtn(True)
                    btn_Commit.Enabled = True
                    spr_JigyosyoList.Enabled = True
                Case 2
                    ' コピー元から遷移の送信済（過去月返戻No登録不可）の場合
                    ' コントロール状態設定
                    icmb_InfoKbn.Enabled = False
                    SetControlToCopyGroup(0)
                    SetControlToRightBtn(False)
                    SetControlToUserGroup(False)
                    SetControlToServiceGroup(False)
                    SetControlToDeleteBtn(False)
                    SetControlToUpBtn(False)
                    btn_Commit.Enabled = False
                    spr_JigyosyoList.Enabled = False
                Case 3
                    ' 給付一覧から遷移の未送信もしくは再作成の場合
                    ' コントロール状態設定
                    icmb_InfoKbn.Enabled = False
                    SetControlToCopyGroup(2)
                    SetControlToRightBtn(True)
                    SetControlToUserGroup(True)
                    SetControlToServiceGroup(False)
                    SetControlToUpBtn(True)
                    SetControlToDeleteBtn(True)
                    btn_Commit.Enabled = True
                    spr_JigyosyoList.Enabled = True
                Case 4
                    ' 給付一覧から遷移の送信済（過去月返戻No登録不可）の場合
                    ' コントロール状態設定
                    icmb_InfoKbn.Enabled = False
                    SetControlToCopyGroup(1)
                    SetControlToRightBtn(False)
                    SetControlToUserGroup(False)
                    SetControlToServiceGroup(False)
                    SetControlToDeleteBtn(False)
                    SetControlToUpBtn(False)
                    btn_Commit.Enabled = False
                    spr_JigyosyoList.Enabled = False
            End Select

        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　基本情報グループコントロール状態設定処理
        '　注) 基本情報グループ内の各コントロールの入力可設定を行います。
        '==============================================================================
        Private Sub SetControlToUserGroup(ByVal mode As Boolean)

            ' mode False disables every basic-information input. mode True enables care level and
            ' limit period, and sets the care manager combos by offer: SELF enables only the own
            ' care manager, NONE enables none, OTHER enables all three. Any other offer value
            ' leaves those three combos as they were.
            Dim T As Boolean = True

            If mode = False Then
                icmb_Yokaigodo.Enabled = False
                idt_GendoKikanFrom.Enabled = False
                idt_GendoKikanTo.Enabled = False
                icmb_CareManager.Enabled = False
                icmb_ConsignmentOffice.Enabled = False
                icmb_ConsignmentCareManager.Enabled = False
            ElseIf mode = T Then
                ' 利用者情報のグループにデータセット
                ' 入力可項目をセット
                icmb_Yokaigodo.Enabled = True
                idt_GendoKikanFrom.Enabled = True
                idt_GendoKikanTo.Enabled = True

                Select Case offerService.GetOffer()
                    Case BenefitOfferService.BenefitService.SELF
                        icmb_CareManager.Enabled = True
                        icmb_ConsignmentOffice.Enabled = False
                        icmb_ConsignmentCareManager.Enabled = False
                    Case BenefitOfferService.BenefitService.NONE
                        icmb_CareManager.Enabled = False
                        icmb_ConsignmentOffice.Enabled = False
                        icmb_ConsignmentCareManager.Enabled = False
                    Case BenefitOfferService.BenefitService.OTHER
                        icmb_CareManager.Enabled = True
                        icmb_ConsignmentOffice.Enabled = True
                        icmb_ConsignmentCareManager.Enabled = True
                End Select
            End If

        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　サービス項目グループコントロール状態設定処理
        '　注) サービス項目グループ内の各コントロールの入力可設定を行います。
        '==============================================================================
        Private Sub SetControlToServiceGroup(ByVal mode As Boolean)

            Dim T As Boolean = True

            ' The six service fields are cleared in both modes, which also raises TextChanged on
            ' the kind code, so callers switch eventCtl off first when editDetailInfo must not be
            ' touched. Enabling sets the two input boxes to a white background; disabling leaves
            ' the colour unchanged.
            ied_JigyoshoNo.Text = ""
            ied_JigyosyoName.Text = ""
            ied_SiteiKijunKubun.Text = ""
            ied_ServiceSyuruiName.Text = ""
            ied_ServiceSyuruiCode.Text = ""
            inm_Tanisuu.Text = ""

            If mode = False Then
                ied_ServiceSyuruiCode.Enabled = False
                inm_Tanisuu.Enabled = False
                btn_Down.Enabled = False
            ElseIf mode = T Then
                ' サービス項目のグループにデータセット
                ' 入力可項目をセット
                ied_ServiceSyuruiCode.Enabled = True
                inm_Tanisuu.Enabled = True
                ied_ServiceSyuruiCode.BackColor = Color.White
                inm_Tanisuu.BackColor = Color.White
                btn_Down.Enabled = True
            End If

        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　右ボタンコントロール状態設定処理
        '　注) 処理完了時に有効とします。
        '==============================================================================
        Private Sub SetControlToRightBtn(ByVal mode As Boolean)

            Dim T As Boolean = True

            If mode = False Then
                btn_Right.Enabled = False
            ElseIf mode = T Then
                ' Even with mode True, the right button needs an active row in a non-empty office
                ' list. Example: an empty office list keeps it disabled.
                If spr_JigyosyoList_Sheet1.ActiveRowIndex >= 0 And Not spr_JigyosyoList_Sheet1.RowCount = 0 Then
                    btn_Right.Enabled = True
                Else
                    btn_Right.Enabled = False
                End If
            End If

        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　ヘッダー集計欄コントロール状態設定処理
        '==============================================================================
        Private Sub SetControlToSumGroup()
            ' 給付提供区分が該当なし以外の場合、指定計・基準該当計を画面上に表示しない
            If Not offerService.GetOffer() = BenefitOfferService.BenefitService.NONE Then
                ' This method only hides the totals; when the offer is NONE it changes nothing, so
                ' any earlier visibility stays.
                lbl_SiteiKei.Visible = False
                ied_SiteiKei.Visible = False
                lbl_KijunGaitouKei.Visible = False
                ied_KijunGaitouKei.Visible = False
            End If

        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　サービス一覧 削除ボタンコントロール状態設定処理
        '==============================================================================
        Private Sub SetControlToDeleteBtn(ByVal mode As Boolean)

            Dim T As Boolean = True

            If mode = False Then
                btn_Delete.Enabled = False
            ElseIf mode = T Then
                ' Same rule as the right button, checked against the service list.
                If spr_ServiceList_Sheet1.ActiveRowIndex >= 0 And Not spr_ServiceList_Sheet1.RowCount = 0 Then
                    btn_Delete.Enabled = True
                Else
                    btn_Delete.Enabled = False
                End If
            End If

        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　左ボタンコントロール状態設定処理
        '　注) 処理完了時に有効とします。
        '==============================================================================
        Private Sub SetControlToUpBtn(ByVal mode As Boolean)

            Dim T As Boolean = True

            If mode = False Then
                btn_Up.Enabled = False
            ElseIf mode = T Then
                ' Same active-row rule for the up button against the service list.
                If spr_ServiceList_Sheet1.ActiveRowIndex >= 0 And Not spr_ServiceList_Sheet1.RowCount = 0 Then
                    btn_Up.Enabled = True
                Else
                    btn_Up.Enabled = False
                End If
            End If

        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　コピー対象情報コントロール状態設定処理
        '　注) 処理完了時に有効とします。
        '==============================================================================
        Private Sub SetControlToCopyGroup(ByVal mode As Integer)

            ' SetControl uses mode 1 for its mode 4 and mode 2 for its mode 3. In mode 1,
            ' correction and cancellation are offered only when the current making division code
            ' is not "3", the code btn_Cancellation writes, so a cancelled form cannot be
            ' corrected or cancelled again from here.
            Select Case mode
                Case 0
                    ' 初期表示の場合
                    grp_Copy.Visible = False
                    btn_Correction.Enabled = False
                    btn_Cancellation.Enabled = False
                Case 1
                    ' コピー元から遷移の場合
                    grp_Copy.Visible = True
                    If currentBasicInfo.GetMakingDivisionCode.Equals("3") Then
                        '作成区分 取消の場合
                        btn_Correction.Enabled = False
                        btn_Cancellation.Enabled = False
                    Else
                        btn_Correction.Enabled = True
                        btn_Cancellation.Enabled = True
                    End If
                Case 2
                    ' 給付一覧から遷移の場合
                    grp_Copy.Visible = True
                    btn_Correction.Enabled = False
                    btn_Cancellation.Enabled = False
            End Select

        End Sub

        '==============================================================================
        ' {*メソッド説明*}
        '
        '　画面へのデータ設定処理
        '　注) 各検索処理を行い、画面を構成する項目へデータをセットします。
        '==============================================================================
        Private Sub SetDataToControls()

            Dim careManagers As IList
            Dim consignmentOffices As IList

            ' Every combo is cleared before it is filled, so repeated calls do not duplicate
            ' entries. Each item gets its code as an extra sub-item, which the handlers read back
            ' with SubItems.Item(1).
            Dim dataController As New DataController

            ' 伝票区分コンボを設定する
            icmb_InfoKbn.Items.Clear()
            Dim infKbns As IList = dataController.GetInformationDivisions()
            For Each en As CodeName In infKbns
                Dim i As Integer = icmb_InfoKbn.Items.Add(en.GetName())
                icmb_InfoKbn.Items(i).SubItems.Add(en.GetCode)
            Next

            ' 利用者情報の検索処理(要介護度)
            icmb_Yokaigodo.Items.Clear()
            Dim serviceStates As IList = dataController.GetCareStates( _
                                                            currentBasicInfo.GetServiceMonth)
            For Each cn As CodeName In serviceStates
                ' Care states with code 1 are left out of the combo; CInt requires every code
                ' returned here to be numeric.
                If CInt(cn.GetCode) = 1 Then
                    ' コード１は表示しない
                Else
                    Dim i As Integer = icmb_Yokaigodo.Items.Add(cn.GetName())
                    icmb_Yokaigodo.Items(i).SubItems.Add(cn.GetCode)
                End If
            Next

            ' 担当ケアマネコンボを設定する
            icmb_CareManager.Items.Clear()
            careManagers = CareManagerInfo.GetCareManagers()
            For Each careManager As CareManager In careManagers
                Dim i As Integer = icmb_CareManager.Items.Add( _
                              careManager.GetCareManagerNo() + "：" + careManager.GetCareManagerName())
                ' Unlike the other combos, each care manager item keeps the CareManager object
                ' itself as its sub-item rather than a code.
                icmb_CareManager.Items(i).SubItems.Add(careManager)

            Next

            ' 居宅介護支援事業所選択コンボを設定する
            icmb_ConsignmentOffice.Items.Clear()
            consignmentOffices = CareManagerInfo.GetConsignmentOffices()
            For Each consignmentOffice As Office In consignmentOffices
                Dim i As Integer = icmb_ConsignmentOffice.Items.Add( _
                                    consignmentOffice.GetOfficeNo() + "：" + consignmentOffice.GetOfficeName)
                icmb_ConsignmentOffice.Items(i).SubItems.Add(consignmentOffice.GetOfficeNo())
            Next
            ' 事業所を検索
            Dim offices As IList = dataController.GetOffices()

            ' 事業所一覧スプレッドへ出力
            Dim model As FarPoint.Win.Spread.Model.ISheetDataModel = spr_JigyosyoList_Sheet1.Models.Data
            ' The office grid is rebuilt from zero rows, and column 2 of each row keeps the whole
            ' Office object next to its number and name.
            model.RowCount = 0
            ' rowIdx is kept apart from i so that skipped offices leave no empty rows. Example:
            ' with three offices where the second has type "5" and the offer is NONE, rows 0 and 1
            ' hold the first and third.
            Dim rowIdx As Integer = 0
            Dim office As Office
            For i As Integer = 0 To offices.Count - 1
                office = CType(offices(i), Office)
                ' 給付提供区分が該当なしの場合、事業所種別「5」の事業所は追加しない
                Dim addFlg As Boolean = True
                ' Office type "5" is filtered out only when the offer is NONE; under any other
                ' offer every office is listed.
                If offerService.GetOffer() = BenefitOfferService.BenefitService.NONE Then
                    If office.GetBusinessOfficeType().Equals("5") Then
                        addFlg = False
                    End If
                End If
                If addFlg Then
                    model.RowCount += 1
                    model.SetValue(rowIdx, 0, office.GetOfficeNo())
                    model.SetValue(rowIdx, 1, office.GetOfficeName())
                    model.SetValue(rowIdx, 2, office)
                    rowIdx += 1
                End If
            Next

            ' 画面表示モードによりボタン表示を切り替える
            If screenDispMode = DispMode.ReferenceTransmission Or _
                screenDispMode = DispMode.ReferenceUntransmission Then
                ' The two reference modes label the return button as close; every other mode
                ' labels it cancel.
                btn_Return.Text = "閉じる"
            Else
                btn_Return.Text = "キャンセル"
            End If

        End Sub

#End Region


    End Class

End Namespace
