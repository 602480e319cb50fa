' Lists, for a chosen service year-month, the users for whom benefit management data can be
' created, opened, deleted or printed, and passes the chosen user to a BenefitInputControl or to
' the shared BenefitPrintForm. Pressing the set button checks the month and reads the style
' number. GetCreationUserList then loads currentUsers through BenefitController,
' SetDataToSelectedList writes them into the spread, and SetControlToolbar enables toolbar buttons
' from the marks in the selected row. The eventCtl flag is cleared while code changes the combo
' box and tab selections, so their change handlers do not reload the list in the middle of setup.
' selectedRowNumber and keepedTopRow are saved before leaving the list, and Done uses them to
' restore the selection and scroll position when it shows the list again.
Imports Solratra.Zalvaria.Jigyosyo.Business
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.ControlMaster.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MUser.TO
Imports Solratra.Zalvaria.Jigyosyo.Controller
Imports Solratra.Zalvaria.Jigyosyo.Controller.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Print
Imports Solratra.Zalvaria.Jigyosyo.Util
Imports Solratra.Zalvaria.Jigyosyo.Util.Info

Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
''' <summary>給付管理情報入力画面</summary>
''' <remarks>給付管理情報入力画面</remarks>
Public Class BenefitUserListControl
    Inherits System.Windows.Forms.UserControl
    Implements IBenefitObserver, IMenuClosingHandler

    ''' <summary>UIObservableオブジェクト</summary>
    Private observable As New UIObservable()

    ''' <summary>編集中フラグ(データの保存を確認する場合はTrue)</summary>
    Private editting As Boolean = False
    ''' <summary>イベントコントロール</summary>
    Private eventCtl As Boolean = False

    ''' <summary>給付管理印刷処理</summary>
    Private printForm As New BenefitPrintForm()
    ''' <summary>現在の作成者一覧</summary>
    Private currentUsers As IList

    ''' <summary>現在の選択行</summary>
    Private selectedRowNumber As Integer
    ''' <summary>現在のdgr_Listの表示先頭行</summary>
    Private keepedTopRow As Integer = 0
    ''' <summary>
    ''' スタイルNo
    ''' </summary>
    Private styleNo As String = String.Empty

#Region "コンストラクタ"
    ''' <summary>標準コンストラクタ</summary>
    ''' <remarks>標準コンストラクタ</remarks>
    Public Sub New()
        InitializeComponent()
        ' Preselects the second left tab; Load selects the same tab again through
        ' tab_LeftSelected(1).
        Me.tab_Left.SelectedIndex = 1
        ' Input starts on the service month box, because SetControl(0) leaves only the month entry
        ' and the set button usable.
        Me.ActiveControl = idt_Date
    End Sub

    ''' <summary>標準コンストラクタ</summary>
    ''' <remarks>標準コンストラクタ</remarks>
    Public Sub New(ByVal observer As IUIObserver)
        ' The parameterless constructor runs first, so the controls exist before the observer is
        ' registered.
        MyClass.New()
        ' DoReturn notifies the observer registered here through NotifyMenu when the user goes
        ' back.
        observable.AddObserver(observer)
    End Sub
#End Region

#Region "イベント処理"
    ''' <summary>Userコントロールロード時に呼ばれる</summary>
    ''' <remarks>Userコントロールロード時に呼ばれる</remarks>
    Private Sub KyuhuRiyousyaControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '入力のヒント設定
        SetGuide()
        'プルダウンデータ設定
        SetDataToControls()
        'タブコントロールセット
        tab_LeftSelected(1)
        'ボタンコントロールセット
        SetControl(0)
        '強制フォーカスOUT
        ActiveControl = Nothing
        ' Clearing ActiveControl and then setting it again makes the date box take focus even when
        ' it is already the active control.
        ActiveControl = idt_Date
    End Sub
    ''' <summary>スプレッドのダブルクリック時に呼ばれる</summary>
    ''' <param name="sender">イベントの生成元</param>
    ''' <param name="e">イベントデータを格納しているオブジェクト</param>
    ''' <remarks>スプレッドのダブルクリック時に呼ばれる</remarks>
    Private Sub spr_List_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr_List.CellDoubleClick
        'カラムヘッダーの場合は、終了(何もしない)
        If e.ColumnHeader = True Then : Return : End If
        '開くボタン有効の場合は、
        If tlb_btn_Open.Enabled.Equals(True) Then
            'ボタンの「開くボタン」と同じ処理
            DoOpen()
        Else
            '作成データなしの場合、
            '「新規作成」ボタンと同じ処理
            DoCreation()
        End If
        'コントロール側でダブルクリックイベント実行するためキャンセル
        e.Cancel = True
    End Sub

    ''' <summary>ツールバーボタンクリック時に呼ばれる</summary>
    ''' <param name="sender">イベントの生成元</param>
    ''' <param name="e">イベントデータを格納しているオブジェクト</param>
    ''' <remarks>ツールバーボタンクリック時に呼ばれる</remarks>
    Private Sub tlb_Menu_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlb_Menu.ButtonClick
        ' Buttons are told apart by their position in the toolbar, and only the even indexes 0 to
        ' 10 have an action. Any other index falls through and does nothing, so reordering the
        ' toolbar buttons means changing these cases.
        Select Case tlb_Menu.Buttons.IndexOf(e.Button) '押されたボタンはどれか
            Case 0
                DoReturn()        '戻る
            Case 2
                DoCreation()      '新規作成
            Case 4
                DoOpen()          '開く
            Case 6
                DoDeletion()      '削除
            Case 8
                DoPrint()           '印刷
            Case 10
                DoBatchPrint()          '一括印刷
        End Select
    End Sub

    ''' <summary>設定ボタンが押下されたときに呼ばれる</summary>
    ''' <param name="sender">イベントの送り主</param>
    ''' <param name="e">イベントの引数</param>
    ''' <remarks>設定ボタンが押下されたときに呼ばれる</remarks>
    Private Sub btn_Settei_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Settei.Click
        Dim controller As DataController
        ' An InvalidDataException from any step below skips the rest, so styleNo, keepedTopRow and
        ' the list keep their previous values.
        Try
            ' Each check throws InvalidDataException when it fails, which jumps to the Catch
            ' below. Because of that, the order of the checks decides which message is shown when
            ' several of them fail.
            UIDataValidator.CheckRequire(idt_Date)
            'チェック機能(未来日)
            UIDataValidator.ChackDayOfFuture(idt_Date)
            'チェック機能(5年以前)
            UIDataValidator.ChackDayOfMinYearsFormer(idt_Date)
            'ケアマネージャチェック
            BenefitDataValidator.CheckExistCareManager(DateUtil.ToDominicalMonth(idt_Date.Value.Value))

            '提供様式マスタより、その年月の給付様式を取得
            controller = New DataController()
            ' An empty list from GetAvailableBenefitStyleInfo raises N062 against the date box, so
            ' the list screen is not opened for that month.
            Dim listData As IList = controller.GetAvailableBenefitStyleInfo(DateUtil.ToDominicalMonth(idt_Date.Value.Value))
            If listData.Count < 1 Then
                'データが取得できないときは例外を上げる
                Throw New InvalidDataException("N062", Me.idt_Date)
            End If

            '給付管理Noの設定(09/03/02)
            Dim offerService As BenefitOfferService = _
            New BenefitOfferService(DateUtil.ToDominicalMonth(idt_Date.Text))
            ' styleNo is kept in a field because the later create, open, delete and print actions
            ' pass it on. It is assigned only here, so it changes only when the set button
            ' succeeds again.
            styleNo = offerService.GetBenefitStyleNo()

            '現在の表示先頭行を初期化
            keepedTopRow = 0

            '設定ボタン押下後処理
            SetDataToSetteiBtnProcessing()
            '[09/03/02利用者一覧へ遷移する処理]
            Me.ActiveControl = Me.spr_List

        Catch ex As InvalidDataException
            ' Only InvalidDataException is handled here. The date box is tinted pink and given
            ' focus so the month can be corrected, and any later SetControl call sets it back to
            ' white.
            MessageBoxViewer.ShowDialog(ex.GetCode())
            idt_Date.BackColor = Color.Pink
            idt_Date.Focus()
        End Try

    End Sub

    ''' <summary>リセットボタンが押下されたときに呼ばれる</summary>
    ''' <param name="sender">イベントの送り主</param>
    ''' <param name="e">イベントの引数</param>
    ''' <remarks>リセットボタンが押下されたときに呼ばれる</remarks>
    Private Sub btn_Reset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Reset.Click
        'ボタンコントロールセット
        SetControl(2)
        '現在の作成者一覧をクリア
        currentUsers.Clear()
        '提供年月へフォーカスをセット
        idt_Date.Focus()
    End Sub

    ''' <summary>初期表示コンボボックスのindexが変更されたときに呼ばれる</summary>
    ''' <param name="sender">イベントの送り主</param>
    ''' <param name="e">イベントの引数</param>
    ''' <remarks>初期表示コンボボックスのindexが変更されたときに呼ばれる</remarks>
    Private Sub icmb_Youshiki_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        'イベントコントロールフラグがTrueの場合のみ実行する
        If eventCtl = False Then : Return : End If
        ' A selectIndex of -1 tells SetControlToolbar that there is no row, so every button stays
        ' disabled.
        Dim selectIndex As Integer = 0
        If spr_List_Sheet1.RowCount <= 0 Then
            selectIndex = -1
        Else
            selectIndex = spr_List_Sheet1.ActiveRowIndex
        End If

        'Spredのフォーカス行の状態を反映
        SetControlToolbar(selectIndex)
    End Sub

    ''' <summary>スプレッドが選択されたときに呼ばれる</summary>
    ''' <param name="sender">イベントの送り主</param>
    ''' <param name="e">イベントの引数</param>
    ''' <remarks>スプレッドが選択されたときに呼ばれる</remarks>
    Private Sub spr_List_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles spr_List.SelectionChanged
        'スプレッドにデータがない場合は処理を行わない
        If spr_List_Sheet1.RowCount <= 0 Then : Return : End If
        'Spredのフォーカス行の状態を反映
        SetControlToolbar(e.Range.Row)
    End Sub
    ''' <summary>初期表示コンボボックスのindexが変更されたときに呼ばれる</summary>
    ''' <param name="sender">イベントの送り主</param>
    ''' <param name="e">イベントの引数</param>
    ''' <remarks>初期表示コンボボックスのindexが変更されたときに呼ばれる</remarks>
    Private Sub icmb_Hyoji_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles icmb_Hyoji.SelectedIndexChanged
        'コンボボックス未選択の場合、処理を行わない（何もしない）
        If icmb_Hyoji.SelectedItem Is Nothing Then : Return : End If
        'イベントコントロールフラグがTrueの場合のみ実行する
        If eventCtl = False Then : Return : End If

        ' Reloads the users from the controller in the newly chosen order, and only then applies
        ' the current tab filter to them.
        GetCreationUserList()
        '現在の表示先頭行を初期化
        keepedTopRow = 0

        'タブコントロールソートごとの利用者一覧設定
        SetTabControlSort()
        'Spredのフォーカス行の状態を反映
        SetControlToolbar(spr_List_Sheet1.ActiveRowIndex)
    End Sub

    ''' <summary>タブコントロールのindexが変更されたときに呼ばれる</summary>
    ''' <param name="sender">イベントの送り主</param>
    ''' <param name="e">イベントの引数</param>
    ''' <remarks>タブコントロールのindexが変更されたときに呼ばれる</remarks>
    Private Sub gtab_AkasatanaSort_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gtab_AkasatanaSort.SelectedIndexChanged
        'イベントコントロールフラグがTrueの場合のみ実行する
        If eventCtl = False Then : Return : End If
        '現在の表示先頭行を初期化
        keepedTopRow = 0
        'タブコントロールソートごとの利用者一覧設定
        SetTabControlSort()

    End Sub
#End Region

#Region "プライベートメソッド"
    ''' <summary>「入力のヒント」を表す html の設定</summary>
    ''' <remarks>「入力のヒント」を表す html の設定</remarks>
    Private Sub SetGuide()
        '入力ヒント用Html設定

        WebBrowser.Navigate(ApplicationInfo.GetInstance().GetHtmlDirectory() + "Benefit/BenefitUserList.html")
        ' Stops files dropped onto the hint browser from being opened inside it.
        WebBrowser.RegisterAsDropTarget = False
    End Sub

    ''' <summary>戻るボタンが押されたときの処理</summary>
    ''' <remarks>戻るボタンが押されたときの処理</remarks>
    Private Sub DoReturn()
        '該当事業所予約開始前に、年度データ消去を行う。
        Dim controller As BenefitController = _
        New BenefitController()
        ' Unneeded claim years are deleted before leaving, the same cleanup DoHandle runs when the
        ' menu is closed.
        controller.DeleteUnnecessaryClaimYears()

        ' The menu observer is notified before this control disposes itself, so the notification
        ' runs while the control still exists.
        observable.NotifyMenu()
        Me.Dispose()
    End Sub

    ''' <summary>開くボタンが押されたときの処理</summary>
    ''' <remarks>開くボタンが押されたときの処理</remarks>
    Private Sub DoOpen()
        '選択行番号保持
        selectedRowNumber = spr_List_Sheet1.ActiveRowIndex
        '表示先頭行保持
        keepedTopRow = spr_List.GetViewportTopRow(0)

        Dim info As BenefitCreationInfo
        Dim control As UserControl
        Dim controller As BenefitController = _
        New BenefitController()
        Dim creUser As BenefitCreationUser
        Dim dataController As New DataController()
        Dim ymm As String = DateUtil.ToDominicalMonth(idt_Date.Value.Value)
        ' Column 6 holds the BenefitCreationUser object written by SetDataToSelectedList; the
        ' visible columns carry only its name, number and marks.
        creUser = CType(Me.spr_List_Sheet1.Cells(spr_List_Sheet1.ActiveRowIndex, 6).Value, BenefitCreationUser)
        Dim Style As StyleBenefit = Nothing
        control = Nothing

        '給付管理票印刷フォームの処理モードを印刷選択モードにして、給付管理データ印刷選択を行う
        printForm.SetMode(BenefitPrintForm.dispMode.BenefitSelect)
        ' printForm is one shared instance, so its mode, user, month and style number are all set
        ' again before each dialog.
        printForm.SetCreationUser(creUser)
        printForm.SetServiceYmm(DateUtil.ToDominicalMonth(idt_Date.Value.Value))
        '給付管理No設定
        printForm.SetStyleNo(styleNo)
        ' ShowDialog blocks until the user has made a choice, which is then read back through
        ' GetNextMode and GetCreationInfo.
        printForm.ShowDialog(Me)

        ' With dataNothing, no input screen is built and the list stays shown.
        If printForm.GetNextMode() = BenefitPrintForm.nextDispMode.dataNothing Then
            Return
        End If

        info = printForm.GetCreationInfo()

        ' Only a claim year-month equal to the literal 999999 can lead to Open mode. Any other
        ' value always goes through ReferenceStyleBenefit and ReferenceTransmission mode.
        If info.GetClaimYmm().Equals("999999") Then
            ' With 999999, a dataOpen next mode builds the screen from OpenStyleBenefit in Open
            ' mode, and any other next mode builds it from ReferenceStyleBenefit in
            ' ReferenceUntransmission mode.
            If printForm.GetNextMode() = BenefitPrintForm.nextDispMode.dataOpen Then
                Style = CType(controller.OpenStyleBenefit(info, dataController.GetUser(creUser.GetInsuredNo(), creUser.GetInsuranceNo())), StyleBenefit)
                control = New BenefitInputControl(Me, Style, BenefitInputControl.DispMode.Open)
            Else
                Style = CType(controller.ReferenceStyleBenefit(info, dataController.GetUser(creUser.GetInsuredNo(), creUser.GetInsuranceNo())), StyleBenefit)
                control = New BenefitInputControl(Me, Style, info, BenefitInputControl.DispMode.ReferenceUntransmission)
            End If
        Else
            Style = CType(controller.ReferenceStyleBenefit(info, dataController.GetUser(creUser.GetInsuredNo(), creUser.GetInsuranceNo())), StyleBenefit)
            control = New BenefitInputControl(Me, Style, info, BenefitInputControl.DispMode.ReferenceTransmission)
        End If

        ' The input control is added to this control's parent and brought to the front. This list
        ' is hidden rather than disposed, so Done can show it again with its saved row and scroll
        ' position; this requires Parent to be set.
        Me.Parent.Controls.Add(control)
        control.Show()
        control.BringToFront()
        Me.Hide()

    End Sub

    ''' <summary>削除ボタンが押されたときの処理</summary>
    ''' <remarks>削除ボタンが押されたときの処理</remarks>
    Private Sub DoDeletion()
        ' Answering No to confirmation C003 returns before the row or scroll position is saved and
        ' before anything is deleted.
        If MessageBoxViewer.ShowDialog("C003") = DialogResult.No Then
            Return
        End If
        '選択行番号保持
        selectedRowNumber = spr_List_Sheet1.ActiveRowIndex
        '表示先頭行保持
        keepedTopRow = spr_List.GetViewportTopRow(0)
        Dim creUser As BenefitCreationUser
        Dim sercericeYmm As String = DateUtil.ToDominicalMonth(idt_Date.Value.Value)
        Dim controller As BenefitController = New BenefitController()
        ' The row index saved just above is used to read the user object from column 6, the user
        ' whose data is deleted.
        creUser = CType(Me.spr_List_Sheet1.Cells(selectedRowNumber, 6).Value, BenefitCreationUser)
        Dim dataController As DataController = New DataController()
        ' The full User is looked up by insured number and insurance number, because
        ' DeleteStyleBenefit takes a User together with the month and styleNo.
        Dim User As User = dataController.GetUser(creUser.GetInsuredNo(), _
        creUser.GetInsuranceNo())
        '給付管理No設定
        controller.DeleteStyleBenefit(sercericeYmm, styleNo, User)
        ' 給付管理票利用者一覧を再描画する。
        SetDataRedrawingToUserList()
        '現在の表示行を再セット
        spr_List.SetViewportTopRow(0, keepedTopRow)
    End Sub

    ''' <summary>印刷ボタンが押されたときの処理</summary>
    ''' <remarks>印刷ボタンが押されたときの処理</remarks>
    Private Sub DoPrint()
        '選択行番号保持
        selectedRowNumber = spr_List_Sheet1.ActiveRowIndex
        Dim creUser As BenefitCreationUser
        Dim serviceYmm As String = DateUtil.ToDominicalMonth(idt_Date.Value.Value)
        ' The user object of the active row is handed to the print form. keepedTopRow is not saved
        ' here, because the list is not rebuilt after printing.
        creUser = CType(Me.spr_List_Sheet1.Cells(spr_List_Sheet1.ActiveRowIndex, 6).Value, BenefitCreationUser)

        '給付管理票印刷選択 部分印刷 処理
        printForm.SetCreationUser(creUser)
        printForm.SetServiceYmm(serviceYmm)
        '給付管理No設定
        printForm.SetStyleNo(styleNo)
        ' BenefitPrint mode sets this use apart from the BenefitSelect use in DoOpen. Since the
        ' form is shared, the mode has to be set on every call.
        printForm.SetMode(BenefitPrintForm.dispMode.BenefitPrint)
        printForm.SetServiceYmm(serviceYmm)
        '給付管理No設定
        printForm.SetStyleNo(styleNo)
        ' Nothing is read back from the dialog, so the list and toolbar stay as they were.
        printForm.ShowDialog(Me)
    End Sub

    ''' <summary>新規作成ボタンが押されたときの処理</summary>
    ''' <remarks>新規作成ボタンが押されたときの処理</remarks>
    Private Sub DoCreation()
        ' Both kinds of exception, whether raised by the checks or by CreateStyleBenefit, are
        ' shown as messages. The list stays visible because Me.Hide is reached only on success.
        Try
            '選択行番号保持
            selectedRowNumber = spr_List_Sheet1.ActiveRowIndex
            '表示先頭行保持
            keepedTopRow = spr_List.GetViewportTopRow(0)
            Dim controller As BenefitController = _
            New BenefitController()
            Dim serviceYmm As String = DateUtil.ToDominicalMonth(idt_Date.Value.Value)
            Dim creUser As BenefitCreationUser
            Dim dataController As DataController
            Dim Style As StyleBenefit
            '生活保護をチェックする為
            Dim targetUser As User
            ' Column 6 gives the list entry, and GetUser then loads the full User needed for the
            ' care state and public assistance checks.
            creUser = CType(Me.spr_List_Sheet1.Cells(selectedRowNumber, 6).Value, BenefitCreationUser)
            dataController = New DataController()
            targetUser = dataController.GetUser(creUser.GetInsuredNo(), _
                                         creUser.GetInsuranceNo())

            Dim ucs As UserCareState

            Dim control As UserControl = Nothing

            ' The care state check applies only when the month has exactly one care state: if its
            ' code is 01, N060 is raised and nothing is created. With none, or with two or more,
            ' this block is skipped and no code is compared.
            If targetUser.GetUserCareStates(serviceYmm).Count = 1 Then
                For Each ucs In targetUser.GetUserCareStates(serviceYmm)
                    If ucs.GetCareStateCode().Equals("01") Then
                        Throw New InvalidDataException("N060")
                    End If
                Next
            End If

            ' CreateStyleBenefit runs only when this check returns normally; failures are handled
            ' by the Catch blocks below.
            BenefitDataValidator.CheckPublicAssistance(targetUser, serviceYmm)

            ' 給付管理票作成
            ' 給付管理No設定
            Style = CType(controller.CreateStyleBenefit(serviceYmm, styleNo, targetUser), StyleBenefit)
            '作成区分を１：「新規」に設定
            Dim Info As BenefitBasicInfo = Style.GetBasicInfo()
            ' The basic info is fetched, changed and stored back with SetBasicInfo, so the making
            ' division 1 reaches the style even if GetBasicInfo hands out a copy.
            Info.SetMakingDivisionCode("1")
            Style.SetBasicInfo(Info)

            ' Uses Creation mode. As in DoOpen, the new control is placed in the parent and this
            ' list is hidden until Done shows it again.
            control = New BenefitInputControl(Me, Style, BenefitInputControl.DispMode.Creation)

            Me.Parent.Controls.Add(control)
            control.Show()
            control.BringToFront()
            Me.Hide()
        Catch ex As InvalidDataException
            MessageBoxViewer.ShowDialog(ex.GetCode())
            ' For an exception raised without a control, such as N060 above, only the message is
            ' shown; when it carries a control, focus moves to that control.
            If ex.GetControl() IsNot Nothing Then ex.GetControl().Focus()
        Catch ex As BusinessException
            ' A BusinessException is passed whole to the error dialog instead of being shown by a
            ' message code.
            MessageBoxViewer.ShowErrorDialog(ex)
        End Try
    End Sub

    ''' <summary>一括印刷ボタンが押されたときの処理</summary>
    ''' <remarks>一括印刷ボタンが押されたときの処理</remarks>
    Private Sub DoBatchPrint()

        ' The row is saved even though the list is not redrawn here; batch printing does not use
        ' the selected user.
        selectedRowNumber = spr_List_Sheet1.ActiveRowIndex

        Dim controller As BenefitController = New BenefitController()

        Dim serviceYmm As String = DateUtil.ToDominicalMonth(idt_Date.Value.Value)
        ' GetBenefitUntransmissionStyles collects styles for the whole month, independent of the
        ' selected row.
        Dim styles As IList = controller.GetBenefitUntransmissionStyles(serviceYmm)
        '出力データがない場合
        If styles Is Nothing Then
            ' Only a Nothing result shows N089 and stops; any list that is returned goes straight
            ' to printing.
            MessageBoxViewer.ShowDialog("N089")
            Return
        End If

        '帳票印刷
        Dim reportPrint As BenefitReportPrint = New BenefitReportPrint(Me)
        ' BenefitReportPrint gets this control as its owner and prints every returned style in a
        ' single call, with the second argument set to False.
        reportPrint.Print(styles, False)
    End Sub

    ''' <summary>画面の状態設定</summary>
    ''' <param name="value">画面の状態</param>
    ''' <remarks>画面の状態設定</remarks>
    Private Sub SetControl(ByVal value As Integer)

        '選択一覧のスプレッドシートを取得(0行めにする)
        Dim gridData As FarPoint.Win.Spread.Model.ISheetDataModel = spr_List_Sheet1.Models.Data

        ' 0 is the initial state and 2 the state after reset: both unlock the month entry, lock
        ' the list side, empty the grid and show a count of 0. 1 is the state after a successful
        ' set, which locks the month and enables the list side. Any other value changes nothing.
        Select Case value
            Case 0
                idt_Date.Enabled = True
                idt_Date.BackColor = Color.White
                btn_Settei.Enabled = True
                btn_Reset.Enabled = False
                icmb_Hyoji.Enabled = False
                gtab_AkasatanaSort.Enabled = False
                spr_List.Enabled = False
                ' Emptying the rows through the data model also drops the previous users' objects
                ' from column 6.
                gridData.RowCount = 0
                '現在の表示行に合わせて、ツールバーの状態を設定
                SetControlToolbar(-1)
                '件数取得設定
                SetDataToListCount(0)
            ' Case 1 leaves the grid, toolbar and count as they are, because its caller fills them
            ' right afterwards.
            Case 1
                idt_Date.Enabled = False
                idt_Date.BackColor = Color.White
                btn_Settei.Enabled = False
                btn_Reset.Enabled = True
                icmb_Hyoji.Enabled = True
                gtab_AkasatanaSort.Enabled = True
                spr_List.Enabled = True
            Case 2
                idt_Date.Enabled = True
                idt_Date.BackColor = Color.White
                btn_Settei.Enabled = True
                btn_Reset.Enabled = False
                '提供年月へフォーカスをセット
                Me.ActiveControl = idt_Date
                icmb_Hyoji.Enabled = False
                gtab_AkasatanaSort.Enabled = False
                spr_List.Enabled = False
                gridData.RowCount = 0
                ' Clearing the combo box selection raises its SelectedIndexChanged, which returns
                ' at once because SelectedItem is then Nothing.
                icmb_Hyoji.SelectedIndex = -1
                '現在の表示行に合わせて、ツールバーの状態を設定
                SetControlToolbar(-1)
                '件数取得設定
                SetDataToListCount(0)
        End Select
    End Sub

    ''' <summary>現在選択されているスプレッドの行の状態を元に、ツールバーの状態を設定</summary>
    ''' <param name="selectSpredRow">選択行</param>
    ''' <remarks>現在選択されているスプレッドの行の状態を元に、ツールバーの状態を設定</remarks>
    Private Sub SetControlToolbar(ByVal selectSpredRow As Integer)

        'ツールバーのすべてのボタンを初期化する。
        tlb_btn_New.Enabled = False
        ' Every button starts disabled, so the rules below only need to turn buttons on.
        tlb_btn_Delete.Enabled = False
        tlb_btn_Print.Enabled = False
        tlb_btn_Open.Enabled = False
        tlb_btn_BatchPrint.Enabled = False

        '選択された行に値を取得するカラムインデックスは、2である。
        Dim colIndex As Integer = 2

        ' -1 means there is no row, so every button, batch printing included, stays disabled.
        ' Columns 2 to 4 hold the untransmitted marks: a ○ in any of them enables Delete and
        ' otherwise New is enabled, so exactly one of the two is on for any selected row.
        If selectSpredRow = -1 Then
            '選択された行がない場合(表示件数0件)
            Return
        ElseIf (spr_List_Sheet1.Cells(selectSpredRow, colIndex).Text.Equals("○") _
         Or spr_List_Sheet1.Cells(selectSpredRow, colIndex + 1).Text.Equals("○") _
         Or spr_List_Sheet1.Cells(selectSpredRow, colIndex + 2).Text.Equals("○")) Then
            'データが少なくとも1つ以上存在する場合
            tlb_btn_Delete.Enabled = True
        Else
            '完全にデータが存在しない場合
            tlb_btn_New.Enabled = True
        End If

        ' Column 5, the transmitted mark, is added here, and a ○ in any of columns 2 to 5 enables
        ' Print and Open. Example: a row marked only in column 5 gets New, Print and Open but not
        ' Delete, while a row marked only in column 3 gets Delete, Print and Open.
        If (spr_List_Sheet1.Cells(selectSpredRow, colIndex).Text.Equals("○") _
         Or spr_List_Sheet1.Cells(selectSpredRow, colIndex + 1).Text.Equals("○") _
         Or spr_List_Sheet1.Cells(selectSpredRow, colIndex + 2).Text.Equals("○") _
         Or spr_List_Sheet1.Cells(selectSpredRow, colIndex + 3).Text.Equals("○")) Then
            '自分自身提供分以外のデータがある場合、「開く」ボタンが反応する。
            tlb_btn_Print.Enabled = True
            tlb_btn_Open.Enabled = True

        End If
        ' Batch printing is on for every selected row, since it does not use that row's data.
        tlb_btn_BatchPrint.Enabled = True

    End Sub

    ''' <summary>コンボボックス等へデータを設定する</summary>
    ''' <remarks>コンボボックス等へデータを設定する</remarks>
    Private Sub SetDataToControls()
        Dim controller As DataController

        ' Items are cleared first, so calling this again does not duplicate the sort choices.
        icmb_Hyoji.Items.Clear()
        controller = New DataController()
        Dim listData As IList = controller.GetUserListSorts()
        Dim temp As CodeName
        Dim listIndex As Integer
        For Each temp In listData
            ' The name is the item text and the code is kept as a subitem. GetCreationUserList
            ' passes only the selected index on, so the order returned by GetUserListSorts is what
            ' matters.
            listIndex = icmb_Hyoji.Items.Add(temp.GetName())
            icmb_Hyoji.Items(listIndex).SubItems.Add(temp.GetCode())
        Next

        'デフォルトで本日の年月(西暦表示)をセット
        UIDateUtil.SetOfferMonth(idt_Date)
    End Sub

    ''' <summary>設定ボタン押下後の処理</summary>
    ''' <remarks>設定ボタン押下後の処理</remarks>
    Private Sub SetDataToSetteiBtnProcessing()

        ' Turning eventCtl off stops the tab and combo box change handlers from reloading the list
        ' while code sets the indexes below.
        eventCtl = False

        '作成者一覧取得
        GetCreationUserList()
        'ボタンコントロールセット
        SetControl(1)
        'タブコントロールのインデックスを0(アイウエオ順)にセット
        gtab_AkasatanaSort.SelectedIndex = 0
        '作成者一覧を表示
        SetDataToSelectedList(currentUsers)
        'コンボボックスのインデックスを0(利用者氏名順)にセット
        icmb_Hyoji.SelectedIndex = 0
        ' With no users, the alphabet tabs are disabled, overriding SetControl(1).
        ' SetDataToSelectedList has already disabled the combo box in that case.
        If currentUsers.Count <= 0 Then
            gtab_AkasatanaSort.Enabled = False
        End If

        ' eventCtl is turned back on only after all indexes are set, so later user changes to the
        ' combo box or tabs do reload the list.
        eventCtl = True

    End Sub

    ''' <summary>利用者の一覧件数をセット</summary>
    ''' <param name="count">件数</param>
    ''' <remarks>利用者の一覧件数をセット</remarks>
    Private Sub SetDataToListCount(ByVal count As Integer)
        ' The ##0 format prints at least one digit and no group separator, so 0 shows as 0 名 and
        ' 1234 as 1234 名.
        lbl_Count.Text = count.ToString("##0") + " 名"
    End Sub

    ''' <summary>取得した一覧情報を、スプレッドに設定する。 (初期表示コンボボックスの文字列で一覧を表示) </summary>
    ''' <param name="users">取得結果一覧(作成者一覧)</param>
    ''' <remarks>取得した一覧情報を、スプレッドに設定する。 (初期表示コンボボックスの文字列で一覧を表示) </remarks>
    Public Sub SetDataToSelectedList(ByVal users As IList)

        Dim colIndex As Integer

        '選択一覧のスプレッドシートを取得(0行めにする)
        Dim gridData As FarPoint.Win.Spread.Model.ISheetDataModel = spr_List_Sheet1.Models.Data
        ' Setting the row count to 0 before the new count clears every cell left from the previous
        ' list, including the marks in columns 2 to 5.
        gridData.RowCount = 0
        gridData.RowCount = users.Count

        Dim creUser As BenefitCreationUser

        Dim ListInd As Integer = 0
        For ListInd = 0 To users.Count - 1
            creUser = CType(users(ListInd), BenefitCreationUser)
            gridData.SetValue(ListInd, 0, creUser.GetName())
            gridData.SetValue(ListInd, 1, creUser.GetInsuredNo())

            colIndex = 0
            ' Only one of columns 2 to 4 gets the untransmitted mark, chosen by making division: 1
            ' goes to column 2, 2 to column 3, and any other value, empty included, to column 4.
            ' SetControlToolbar treats all three columns alike.
            Select Case creUser.GetUntransmittedBenefitMakingDivision()
                Case "1"
                    colIndex = 2
                Case "2"
                    colIndex = 3
                Case Else
                    colIndex = 4
            End Select
            gridData.SetValue(ListInd, colIndex, StringConverter.ToCircle(creUser.GetUntransmittedDataBenefit()))
            ' Column 5 carries the transmitted mark and column 6 the user object itself, which the
            ' open, create, delete and print actions read back.
            gridData.SetValue(ListInd, 5, StringConverter.ToCircle(creUser.GetTransmittedDataBenefit()))
            gridData.SetValue(ListInd, 6, creUser)
        Next

        '一覧件数に応じた処理
        If gridData.RowCount > 0 Then
            'データがある場合のみフォーカスを移動する
            SetSheetViewAddSelection(Me.spr_List_Sheet1, 0)
            '現在の表示行に合わせて、ツールバーの状態を設定
            SetControlToolbar(0)
            '件数取得設定
            SetDataToListCount(gridData.RowCount)
            ' With rows, the first row is selected and the toolbar follows it. With none, the
            ' toolbar gets -1 and the combo box is disabled.
            icmb_Hyoji.Enabled = True

        Else
            '現在の表示行に合わせて、ツールバーの状態を設定
            SetControlToolbar(-1)
            '件数取得設定
            SetDataToListCount(gridData.RowCount)
            icmb_Hyoji.Enabled = False
        End If

    End Sub

    ''' <summary>タブコントロールのindex(現在開かれているタブ)をもとに一覧設定</summary>
    ''' <remarks>タブコントロールのindex(現在開かれているタブ)をもとに一覧設定</remarks>
    Private Sub SetTabControlSort()
        'タブコントロールの現在の状態をもとに一覧設定
        If gtab_AkasatanaSort.SelectedIndex = 0 Then
            ' Tab 0 shows every loaded user, and any other tab shows the subset picked by
            ' GetDataToAkasatanaUserList. Both work on currentUsers, so it must already be loaded.
            SetDataToSelectedList(currentUsers)
        Else
            SetDataToSelectedList(GetDataToAkasatanaUserList())
        End If
    End Sub

    ''' <summary>スプレッドの現在のデータを再設定して、表示をリフレッシュする。</summary>
    ''' <remarks>スプレッドの現在のデータを再設定して、表示をリフレッシュする。</remarks>
    Private Sub SetDataRedrawingToUserList()
        ' The steps reload currentUsers, fill the grid with all of them, fill it again for the
        ' current tab, then reselect selectedRowNumber and scroll to keepedTopRow. Callers must
        ' save both values before the data changes, and eventCtl stays off meanwhile for the same
        ' reason as in SetDataToSetteiBtnProcessing.
        eventCtl = False
        '作成者一覧再取得
        GetCreationUserList()
        '再取得した情報を画面設定
        SetDataToSelectedList(CType(currentUsers, ArrayList))
        'タブコントロールの現在のインデックスに従って設定
        SetTabControlSort()

        '表示の選択を解除
        SetSheetViewAddSelection(Me.spr_List_Sheet1, Me.selectedRowNumber)
        'Spredのフォーカス行の状態を反映
        SetControlToolbar(selectedRowNumber)

        eventCtl = True

    End Sub

    ''' <summary>提供年月、初期表示コンボボックスの表示状態に従って、作成者一覧(ContractUserList)を取得する</summary>
    ''' <remarks>提供年月、初期表示コンボボックスの表示状態に従って、作成者一覧(ContractUserList)を取得する</remarks>
    Private Sub GetCreationUserList()
        Dim controller As BenefitController = _
       New BenefitController()
        '作成者検索
        Dim serviceYmm As String = DateUtil.ToDominicalMonth(idt_Date.Text)
        ' An unselected combo box (-1) is treated as the first sort choice. This covers the load
        ' in SetDataToSetteiBtnProcessing, which happens before the combo index is set.
        Dim selectHyoujiNo As Integer = icmb_Hyoji.SelectedIndex
        If selectHyoujiNo = -1 Then selectHyoujiNo = 0
        ' currentUsers is replaced rather than merged, so every later tab filter works on the
        ' freshly loaded list.
        currentUsers = controller.GetCreationUserList(serviceYmm, selectHyoujiNo)
        SetDataToListCount(currentUsers.Count)
    End Sub

    ''' <summary>タブコントロールのタブ状態をチェックして、あかさたな順に並び替えたリストを返す</summary>
    ''' <returns>タブコントロールの選択順に並び替える(あかさたな順)</returns>
    ''' <remarks>タブコントロールの選択順に並び替える(あかさたな順)</remarks>
    Public Function GetDataToAkasatanaUserList() As IList
        ' Builds a new list and leaves currentUsers untouched; the selected users keep the order
        ' they had in currentUsers.
        Dim selectTabUser As IList = New ArrayList
        Dim creUser As BenefitCreationUser
        Dim HeadSign As String
        Dim ListInd As Integer = 0

        '現在の一覧をもとにループ
        For ListInd = 0 To currentUsers.Count - 1
            creUser = CType(currentUsers(ListInd), BenefitCreationUser)
            '先頭文字を取得
            HeadSign = ""
            ' An empty hurigana leaves HeadSign empty, which falls into the last case.
            If Not creUser.GetHurigana().Equals("") Then
                HeadSign = creUser.GetHurigana().Substring(0, 1)
            End If
            ' The first half-width katakana character picks the tab: tabs 1 to 10 are the ｱ to ﾜ
            ' rows, and tab 11 takes everything else. Example: a hurigana beginning ｶﾞ starts with
            ' ｶ, because the half-width voiced mark is a separate character, so that user appears
            ' on tab 2. A small kana such as ｧ or a full-width first character goes to tab 11.
            Select Case HeadSign
                Case "ｱ", "ｲ", "ｳ", "ｴ", "ｵ"
                    If gtab_AkasatanaSort.SelectedIndex = 1 Then
                        selectTabUser.Add(creUser)
                    End If
                Case "ｶ", "ｷ", "ｸ", "ｹ", "ｺ"
                    If gtab_AkasatanaSort.SelectedIndex = 2 Then
                        selectTabUser.Add(creUser)
                    End If
                Case "ｻ", "ｼ", "ｽ", "ｾ", "ｿ"
                    If gtab_AkasatanaSort.SelectedIndex = 3 Then
                        selectTabUser.Add(creUser)
                    End If
                Case "ﾀ", "ﾁ", "ﾂ", "ﾃ", "ﾄ"
                    If gtab_AkasatanaSort.SelectedIndex = 4 Then
                        selectTabUser.Add(creUser)
                    End If
                Case "ﾅ", "ﾆ", "ﾇ", "ﾈ", "ﾉ"
                    If gtab_AkasatanaSort.SelectedIndex = 5 Then
                        selectTabUser.Add(creUser)
                    End If
                Case "ﾊ", "ﾋ", "ﾌ", "ﾍ", "ﾎ"
                    If gtab_AkasatanaSort.SelectedIndex = 6 Then
                        selectTabUser.Add(creUser)
                    End If
                Case "ﾏ", "ﾐ", "ﾑ", "ﾒ", "ﾓ"
                    If gtab_AkasatanaSort.SelectedIndex = 7 Then
                        selectTabUser.Add(creUser)
                    End If
                Case "ﾔ", "ﾕ", "ﾖ"
                    If gtab_AkasatanaSort.SelectedIndex = 8 Then
                        selectTabUser.Add(creUser)
                    End If
                Case "ﾗ", "ﾘ", "ﾙ", "ﾚ", "ﾛ"
                    If gtab_AkasatanaSort.SelectedIndex = 9 Then
                        selectTabUser.Add(creUser)
                    End If
                ' ｦ and ﾝ share tab 10 with ﾜ.
                Case "ﾜ", "ｦ", "ﾝ"
                    If gtab_AkasatanaSort.SelectedIndex = 10 Then
                        selectTabUser.Add(creUser)
                    End If
                Case Else
                    If gtab_AkasatanaSort.SelectedIndex = 11 Then
                        selectTabUser.Add(creUser)
                    End If
            End Select
        Next

        ' For tab 0 no case adds anyone, but SetTabControlSort does not call this method for tab
        ' 0.
        Return selectTabUser
    End Function

    ''' <summary>スプレッドの選択を解除する。すべてのデータを再設定して、先頭(0)行フォーカスセットした後、指定された行に対して選択・フォーカスをセット</summary>
    ''' <param name="spread">対象スプレッド</param>
    ''' <param name="row">選択対象行(指定された行にフォーカスをセット)</param>
    ''' <remarks>スプレッドの選択を解除する。すべてのデータを再設定して、先頭(0)行フォーカスセットした後、指定された行に対して選択・フォーカスをセット</remarks>
    Private Sub SetSheetViewAddSelection(ByVal spread As FarPoint.Win.Spread.SheetView, ByVal row As Integer)
        '行数が0のときは以下の状況でエラーが起きる
        If spread.RowCount = 0 Then : Return : End If

        '表示行に対してフォーカスをセット

        spread.ActiveRowIndex = row
        ' AddSelection marks a single cell at column 0 of the row. keepedTopRow is then applied,
        ' so the view returns to the scroll position saved before leaving, or to the top when a
        ' set, sort or tab change has reset it to 0.
        spread.AddSelection(row, 0, 1, 1)

        'dgr_Listの表示先頭行を、私の一覧のTopRowにする
        spr_List.SetViewportTopRow(0, keepedTopRow)

    End Sub

    ''' <summary>画面左側のタブコントロールのタブ状態を設定する</summary>
    ''' <param name="tabIndex">タブインデックス</param>
    ''' <remarks>画面左側のタブコントロールのタブ状態を設定する</remarks>
    Private Sub tab_LeftSelected(ByVal tabIndex As Integer)
        Me.tab_Left.SelectedIndex = tabIndex
    End Sub
#End Region

#Region "IMenuClosingHandlerの実装"

    ''' <summary>コントロールが閉じる際に呼ばれる</summary>
    ''' <param name="e">閉じるときのイベント発生元のイベントデータを格納しているオブジェクト</param>
    ''' <remarks>コントロールが閉じる際に呼ばれる</remarks>
    Public Sub DoHandle(ByVal e As System.Windows.Forms.FormClosingEventArgs) Implements IMenuClosingHandler.DoHandle
        ' ApplicationExitCall skips both the confirmation and the claim year cleanup; any other
        ' close reason asks C004 first.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then
            If MessageBoxViewer.ShowDialog("C004") = DialogResult.No Then
                ' Cancelling the event keeps the menu and this control open, and nothing is
                ' deleted.
                e.Cancel = True
                Return
            Else
                '該当事業所予約開始前に、年度データ消去を行う。
                Dim controller As BenefitController = _
                New BenefitController()
                ' The same cleanup as DoReturn runs once the user agrees to close.
                controller.DeleteUnnecessaryClaimYears()
            End If
        End If
    End Sub

#End Region

#Region "IBenefitObserverの実装"

    ''' <summary>給付管理画面遷移後用(戻る場合は同名のコントロールを削除(Visible Falseでは戻せない))</summary>
    ''' <remarks>給付管理画面遷移後用(戻る場合は同名のコントロールを削除(Visible Falseでは戻せない))</remarks>
    Public Sub Done() Implements IBenefitObserver.Done
        '一覧を更新しておく
        SetDataRedrawingToUserList()
        ' The list has already been redrawn with the saved row selected and scrolled to
        ' keepedTopRow, so giving it focus before Show returns the user to the row they left.
        ActiveControl = spr_List

        '自分自身をVisibleにする
        Me.Show()
    End Sub

#End Region

End Class
End Namespace
