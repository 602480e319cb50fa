' Lets the user choose a service month, lists the users who can receive a benefit management form
' for that month, and runs create, open, reference, delete, single print and batch print for the
' selected user from a toolbar. Setting the month validates it, loads the user list into
' currentUsers and fills the grid. Column 11 of each row keeps the BenefitCreationUser object that
' every later action reads back. The kana tabs and the sort combo rebuild the grid from that list,
' and eventCtl must be False while code changes those selections so their handlers run only for
' user changes. When an input form is opened this form hides itself, and Done, the
' IBenefitObserver callback, later redraws and re-shows it or closes it.
Imports UI.Ledger

Imports Business.Benefit
Imports Business.Benefit.TO
Namespace UI.Benefit


    ''' <summary>
    ''' 給付管理票作成形態設定画面クラス
    ''' </summary>
    Public Class BenefitUserListControl
        Inherits Form
        Implements IBenefitObserver, IMenuClosingHandler

        '' Obserbvable全体メッサンジャー
        Private observable As New UIObservable
        Private editting As Boolean = False
        ''' <summary>
        ''' Gate for the tab and combo change handlers: they act only while this is True. It starts
        ''' False, so selection changes made during Load are ignored until
        ''' SetDataToSetteiBtnProcessing turns it on. That method and SetDataRedrawingToUserList
        ''' switch it off while they set selections in code.
        ''' </summary>
        Private eventCtl As Boolean = False
        ''' <summary>
        ''' One print dialog instance serves both DoReference and DoPrint, so each caller sets its
        ''' mode, user, month and style number again before showing it.
        ''' </summary>
        Private printForm As BenefitPrintForm = New BenefitPrintForm

        '' 給付管理票の作成対象と承認した利用者一覧
        Private currentUsers As IList
        '' 選択しているスプレッド行番号
        Private selectedRowNumber As Integer
        Private keepedTopRow As Integer = 0
        ''' <summary>
        ''' Style number for the chosen month, taken from BenefitOfferService. The month setting,
        ''' Load, DoOpen and DoReference reset it, and deletion, printing and creation read it, so
        ''' it must be set before any of those actions run.
        ''' </summary>
        Private styleNo As String = String.Empty
        '' 出力日時履歴情報一覧
        Private historyList As IList

        '' USERコントローラー
        Private controller As Controller.Benefit.BenefitController = New Controller.Benefit.BenefitController

        '' 給付管理票テーブルに保存されている基本情報
        Private currentBasicInfo As BenefitBasicInfo
        ''' <summary>
        ''' Code passed to GetClaimYearInfoList in DoCreation when the code checks whether
        ''' claim-year information already exists for the current month.
        ''' </summary>
        Public Const BenefitCode As String = "8121"

        '' 台帳クラス
        Private officeLedgerControl As OfficeLedgerControl
        ''' <summary>
        ''' The ledger windows opened from the reference menu are kept in fields so that
        ''' ReferenceModeClose can dispose them before a new one opens and before this form hides or
        ''' closes.
        ''' </summary>
        Private insuranceLedgerControl As InsuranceLedgerControl
        Private userLedgerControl As UserLedgerControl
        '' 引用用共通情報クラス
        Private promotion As CommonInfo

        ''画面前の前面に表示する
        Public Overloads Sub Show(ByVal observer As IUIObserver)

            ' The observer is registered before the form is shown, so that the later NotifyMenu
            ' calls from DoReturn, FormClosing and Done reach it.
            observable.AddObserver(observer)
            MyBase.Show()
        End Sub


        ''' <summary>
        ''' 画面event
        ''' </summary>
        Private Sub BenefitUserListControl_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
            ' Keeps the list above other windows when it appears, including when Done shows it
            ' again after an input form.
            Me.BringToFront()
        End Sub
        ''' <summary>
        ''' Shared flag checked by Done: True makes the callback close this form instead of
        ''' redrawing it. Being Shared, one value holds for every instance.
        ''' </summary>
        Public Shared closeFlg As Boolean = False
        ''' <summary>
        ''' Load order matters. SetDataToControls fills the sort combo and runs the automatic month
        ''' setting, which decides whether idt_Date stays enabled. SetLabelColor reads that Enabled
        ''' state, so it has to run last.
        ''' </summary>
        Private Sub KyuhuRiyousyaControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load

            '縦スクロールバー初期設定
            Spr_List_ScrollBar_Load(spr_List)

            ' Validates the default month and, when it passes, fills the grid straight away. On
            ' failure the form stays in its initial state with the date editable.
            SetDataToControls()

            Dim context As CommonInfo
            context = New CommonInfo
            context.GamenName = FormName.FormName_KYU
            Me.Text = UI.Hlp.SetFormTitle.SetTitle(context)

            ' Colours the month label by whether the date can still be edited, as set by
            ' SetDataToControls.
            SetLabelColor()

        End Sub

        ''' <summary>
        ''' スプレッド行ダブルクリック処理
        ''' </summary>
        Private Sub spr_List_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_List.CellDoubleClick
            ' A row index of -1 is a header double-click and carries no user.
            If e.RowIndex = -1 Then
                Exit Sub
            End If
            ' Selects the first cell of the double-clicked row so that the actions below, which
            ' read SelectedRows(0), work on that row.
            Me.spr_List.Rows(e.RowIndex).Cells(0).Selected = True
            ' The double-click picks the strongest action the toolbar currently allows. Open wins
            ' when a form is recorded in cells 3 to 5. Reference is next, when only cell 9 has a
            ' mark. Otherwise a new form is created. Example: a row marked only in cell 9 has Open
            ' disabled and Reference enabled, so it goes to DoReference.
            If (Me.tlb_btn_Open.Enabled.Equals(True)) Then
                '給付管理票［開く］ボタン押下処理
                DoOpen()
            ElseIf (Me.tlb_btn_Reference.Enabled.Equals(True)) Then
                '給付管理票［参照］ボタン押下処理
                DoReference()
            Else
                '給付管理票［新規作成］ボタン押下処理
                Me.DoCreation()
            End If


        End Sub

        '=========================================================================
        ' ToolBar押し下げ処理すべて
        '=========================================================================
        ''' <summary>
        ''' ToolBarボタン押し下げイベントを発生する
        ''' </summary>
        Private Sub tlb_Menu_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlb_Menu.ButtonClick
            ' Only even button positions are handled; any other index matches no Case, so the
            ' click does nothing.
            Select Case tlb_Menu.Buttons.IndexOf(e.Button)
                Case 0
                    '給付管理票［閉じる］ボタン押下処理
                    DoReturn()
                Case 2
                    '給付管理票［新規作成］ボタン押下処理
                    Me.DoCreation()
                Case 4
                    '給付管理票［開く］ボタン押下処理
                    DoOpen()
                Case 6
                    '給付管理票[削除]ボタン押下処理
                    DoDeletion()
                Case 8
                    '給付管理票［参照］ボタン押下処理
                    DoReference()
                Case 10
                    '印刷ボタン押下処理
                    Me.DoPrint()
                Case 12
                    '一括印刷ボタン押下処理
                    Me.DoBatchPrint()
                Case 14
                    'マニュアルボタン押下処理
                    Hlp.SetFormHelp.DoManual("BenefitUserListControl")
            End Select
        End Sub

#Region "=========== コントロールのイベント処理すべて ==========="

        '=========================================================================
        ' 提供年月 設定ボタン押下処理
        '=========================================================================
        ''' <summary>
        ''' [設定]ボタン押下処理
        ''' </summary>
        Private Sub btn_Settei_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Settei.Click
            ' Any validation failure below throws InvalidDataException, which the Catch turns into
            ' a message, a pink date field and focus on the date, so the list is not rebuilt.
            Try
                '' ただしいデータ型チェック
                UIDataValidator.CheckRequire(idt_Date)

                '' 未来日チェック
                UIDataValidator.ChackDayOfFuture(idt_Date)

                '' 最古年月日チェック
                UIDataValidator.ChackDayOfMinYearsFormer(idt_Date)


                ' 介護情報登録チェック
                BenefitDataValidator.CheckExistCareManager(Util.DateUtil.ToDominicalMonth(idt_Date.DateValue))
                ' A month with no available benefit style information is rejected with WKW092
                ' before any user list is loaded.
                Dim dataController As New Controller.Benefit.DataController
                '  ([開く]キー1以上の場合のエラーメッセージ）WKW092
                If dataController.GetAvailableBenefitStyleInfo(Util.DateUtil.ToDominicalMonth(idt_Date.DateValue)).Count < 1 Then
                    ' Passing idt_Date with the error lets the Catch report it against the date
                    ' field.
                    Throw New InvalidDataException("WKW092", idt_Date)
                End If


                'サービス提供票種類区分のチェック
                Dim benefitOfferService As New BenefitOfferService _
                        (Util.DateUtil.ToDominicalMonth(idt_Date.JapaneseDate))
                ' The style number is fixed here for the chosen month and then used by later
                ' deletes, prints and creations.
                styleNo = benefitOfferService.GetBenefitStyleNo()

                keepedTopRow = 0
                ' Rebuilds the whole list for the new month and moves the form to the state where
                ' the month is locked.
                SetDataToSetteiBtnProcessing()

                ' Focus moves to the grid so keyboard selection can start at once, and the label
                ' colour changes because the date is now disabled.
                Me.ActiveControl = spr_List
                SetLabelColor()

            Catch ex As InvalidDataException
                MessageBoxViewer.ShowDialog(ex.GetCode)
                idt_Date.ComboColor = Color.Pink
                idt_Date.Focus()
            End Try
        End Sub

        ''' <summary>
        ''' Shared by the [Settei] button and by Load. The order is required: the user list is
        ''' fetched first because SetControl(1) reads currentUsers.Count, and the tab and combo
        ''' indexes are set while eventCtl is False so their handlers do not fetch and redraw a
        ''' second time.
        ''' </summary>
        Private Sub SetDataToSetteiBtnProcessing()

            '//イベント制限ON
            eventCtl = False

            ' Replaces currentUsers with the list for the chosen month and sort. The combo still
            ' has no selection here, so the first sort order is used.
            GetCreationUserList()

            'コントロール項目に下記データを設定してください。
            SetControl(1)

            '対象人数
            gtab_AkasatanaSort.SelectedIndex = 0
            ' Tab 0 shows all users, so the full list is written to the grid directly.
            SetDataToSelectedList(currentUsers)
            icmb_Hyoji.SelectedIndex = 0
            ' With no users, the tabs, grid and sort combo are disabled after SetControl(1)
            ' enabled them, leaving only Reset usable.
            If currentUsers.Count <= 0 Then
                gtab_AkasatanaSort.Enabled = False
                spr_List.Enabled = False
                icmb_Hyoji.Enabled = False
            End If

            '//イベント制限OFF
            eventCtl = True


        End Sub

        '=========================================================================
        ' リセットボタン押下処理
        '=========================================================================
        ''' <summary>
        ''' [リセット]ボタン押下処理
        ''' </summary>
        Private Sub btn_Reset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Reset.Click
            ' Returns to the month entry state: the grid is emptied and the toolbar is disabled.
            SetControl(2)
            ' Clears the list object that currentUsers refers to, not just the grid, so later tab
            ' handling finds no users until the month is set again.
            currentUsers.Clear()
            ' SetControl(2) set the combo index to -1 while eventCtl is True. The combo handler
            ' skips this because SelectedItem is Nothing, so nothing is reloaded.
            idt_Date.Focus()
            SetLabelColor()
        End Sub

        '=========================================================================
        ' 給付管理票作成帳票表示順序設定コンボボックス値変更
        '=========================================================================
        ''' <summary>
        ''' [給付管理票作成帳票表示順序設定]コンボボックス値変更処理
        ''' </summary>
        Private Sub icmb_Youshiki_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

            ' Only refreshes the toolbar for the selected row. -1 is passed when the grid is empty
            ' so every toolbar button ends up disabled.
            If eventCtl = True Then
                Dim selectRow As Integer

                If spr_List.RowCount <= 0 Then
                    selectRow = -1
                Else
                    ' Takes the index of the first selected row. This branch assumes at least one
                    ' row is selected whenever the grid has rows.
                    selectRow = CType(spr_List.SelectedRows.Item(0), DataGridViewRow).Index
                End If

                SetControlToolbar(selectRow)

            End If
        End Sub

        '=========================================================================
        ' SpreadSheetの行データ選択処理
        '=========================================================================
        ''' <summary>
        ''' [給付管理票作成]スプレッド行が選択されたときの処理
        ''' </summary>
        Private Sub spr_List_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles spr_List.SelectionChanged

            ' Selection can change while the grid is being emptied or refilled, so the toolbar is
            ' only updated when a real row is selected.
            If spr_List.RowCount > 0 AndAlso spr_List.SelectedRows.Count > 0 Then
                SetControlToolbar(CType(spr_List.SelectedRows.Item(0), DataGridViewRow).Index)
            End If

        End Sub

        '=========================================================================
        ' 表示順序コンボボックス
        '=========================================================================
        ''' <summary>
        ''' [表示順序]選択が変更されたときの処理
        ''' </summary>
        Private Sub icmb_Hyoji_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles icmb_Hyoji.SelectedIndexChanged

            ' A Nothing selection comes from Reset, which sets the index to -1, and is ignored.
            If (icmb_Hyoji.SelectedItem IsNot Nothing) AndAlso eventCtl = True Then
                ' A new sort order needs a new fetch from the controller, not just a re-sort of
                ' currentUsers.
                GetCreationUserList()
                keepedTopRow = 0
                'Sort対象人数情報を設定してください。
                SetTabControlSort()
                'コントロールToolBar情報を設定してください。
                If spr_List.SelectedRows.Count > 0 Then
                    ' SetTabControlSort already set the toolbar for row 0, and this repeats it for
                    ' the row that is selected now.
                    SetControlToolbar(spr_List.SelectedRows(0).Index)
                End If
            End If
        End Sub

        '=========================================================================
        ' 帳票対象利用者スーストTabcontrol処理
        '=========================================================================
        ''' <summary>
        ''' 給付管理票選択したタブ毎の表示処理
        ''' </summary>
        Private Sub gtab_AkasatanaSort_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gtab_AkasatanaSort.SelectedIndexChanged

            ' Rebuilds the grid from currentUsers filtered by the chosen kana tab, without
            ' fetching again.
            If eventCtl = True Then
                '【給付管理票設定行】初期化
                keepedTopRow = 0
                'Sort対象人数情報を設定してください。
                SetTabControlSort()
            End If
        End Sub

#End Region

#Region "=========== ツールバーボタン押し下げ処理すべて ==========="

        '=========================================================================
        ' [戻る]ボタン押下処理
        '=========================================================================
        ''' <summary>
        ''' 給付管理票［閉じる］ボタン押下処理
        ''' </summary>
        Private Sub DoReturn()
            ' Closing from the toolbar follows the same cleanup as FormClosing: remove unneeded
            ' claim years, tell the menu, dispose ledger windows, then dispose this form.
            Dim control As New Controller.Benefit.BenefitController

            '//対象外の地域包括年月を削除するメソッドを呼ぶこと
            control.DeleteUnnecessaryClaimYears()

            observable.NotifyMenu()
            '台帳参照モード作成していた場合、破棄する
            ReferenceModeClose()
            ' Dispose closes the form, so nothing after this line may use the form's controls.
            MyBase.Dispose()
        End Sub


        '=========================================================================
        ' [参照]ボタン押下処理
        '=========================================================================
        ''' <summary>
        ''' 給付管理票［参照］ボタン押下処理をおこなう
        ''' </summary>
        Private Sub DoReference()

            'サービス提供票種類区分は前提条件
            '行番号
            selectedRowNumber = spr_List.SelectedRows(0).Index

            ' Reference follows one of two paths. A mark in cell 9 sends it through the print
            ' dialog in select mode, where the user picks the form. Otherwise the first entry of
            ' the user's creation history for the month is used.
            Dim control As New Controller.Benefit.BenefitController
            Dim dataController As New Controller.Benefit.DataController
            Dim serviceYmm As String = Util.DateUtil.ToDominicalMonth(idt_Date.DateValue)
            Dim creationUser As BenefitCreationUser = _
               DirectCast(spr_List.Rows(spr_List.SelectedRows(0).Index).Cells(11).Value, BenefitCreationUser)
            Dim nextForm As Form = Nothing

            ' Cell 9 holds the mark converted from GetTransmittedDataBenefit, so this branch
            ' covers users who already have transmitted data.
            If "○".Equals(spr_List.Rows(spr_List.SelectedRows.Item(0).Index).Cells(9).Value) Then

                '---------------------簡易入力ソフトで作成済の場合 Start  ---------------------
                printForm.SetMode(BenefitPrintForm.dispMode.BenefitSelect)
                printForm.SetCreationUser(creationUser)
                printForm.SetServiceYmm(Util.DateUtil.ToDominicalMonth(idt_Date.DateValue))
                printForm.SetStyleNo(styleNo)
                ' Runs as a modal dialog. Its chosen creation info and next mode are read only
                ' after it closes.
                printForm.ShowDialog(Me)

                ' Leaves without opening anything when the dialog reports that no data was chosen.
                If printForm.GetNextMode = BenefitPrintForm.nextDispMode.dataNothing Then
                    Exit Sub
                End If

                Dim returnClaimMonth As String = printForm.GetCreationInfo().GetClaimYmm()
                Dim info As BenefitCreationInfo = printForm.GetCreationInfo()
                Dim benefit As StyleBenefit
                ' Both arms load the same StyleBenefit. The claim month picks only the input
                ' form's mode: "999999" opens it in untransmitted reference mode, and any other
                ' month opens it in transmitted reference mode.
                If returnClaimMonth.Equals("999999") Then
                    benefit = control.ReferenceStyleBenefit(info, dataController.GetUser(creationUser.GetInsuredNo(), creationUser.GetInsuranceNo()))
                    '未送信モードの給付管理票入力TopMenuForm()
                    nextForm = New BenefitInputControl(Me, benefit, info, BenefitInputControl.DispMode.ReferenceUntransmission)

                Else
                    benefit = control.ReferenceStyleBenefit(info, dataController.GetUser(creationUser.GetInsuredNo(), creationUser.GetInsuranceNo()))
                    '送信モードの給付管理票入力TopMenuForm()
                    nextForm = New BenefitInputControl(Me, benefit, info, BenefitInputControl.DispMode.ReferenceTransmission)

                End If
                '---------------------簡易入力ソフトで作成済の場合 End  ---------------------

            Else

                '今月給付管理票種類区分を取得する
                Dim benefitOfferService As BenefitOfferService = New BenefitOfferService(idt_Date.DominicalDate)
                ' The style number is computed again from the current month value before the
                ' history lookup and is kept in the field.
                styleNo = benefitOfferService.GetBenefitStyleNo()
                historyList = Nothing
                historyList = controller.GetCreationInfoListBenefit(dataController.GetUser _
                       (creationUser.GetInsuredNo(), creationUser.GetInsuranceNo()), styleNo, idt_Date.DominicalDate)
                ' The first history entry is used as the most recent one, so the history list must
                ' hold at least one entry for this user.
                Dim creationInfo As BenefitCreationInfo = DirectCast(historyList.Item(0), BenefitCreationInfo)

                Dim benefit As StyleBenefit = control.ReferenceStyleBenefit(creationInfo, dataController.GetUser _
                       (creationUser.GetInsuredNo(), creationUser.GetInsuranceNo()))

                '未送信モードの給付管理票入力TopMenuForm()
                If creationInfo.GetClaimYmm.Equals("999999") Then

                    '最新開く月が未送信「999999」の場合
                    benefit = control.ReferenceStyleBenefit(creationInfo, dataController.GetUser _
                           (creationUser.GetInsuredNo(), creationUser.GetInsuranceNo()))

                    ' The input form receives this form as its owner reference and the creation
                    ' info, so it can come back here when it finishes.
                    nextForm = New BenefitInputControl(Me, benefit, creationInfo, BenefitInputControl.DispMode.ReferenceUntransmission)
                End If

            End If
            ' The next form is shown before this one hides, which keeps the application with a
            ' visible window.
            nextForm.Show()

            '台帳参照モードだった場合前に作成した台帳を破棄する
            ReferenceModeClose()
            ' Hidden, not disposed: Done re-shows this form with a redrawn list.
            Me.Hide()
        End Sub

        '=========================================================================
        ' [開く]ボタン押下処理
        '=========================================================================
        ''' <summary>
        ''' 給付管理票［開く］ボタン押下処理
        ''' </summary>
        Private Sub DoOpen()

            ' Row and user are taken from the current selection. The row number is kept so the
            ' list can reselect it after the input form returns.
            selectedRowNumber = spr_List.SelectedRows(0).Index
            Dim control As New Controller.Benefit.BenefitController
            Dim dataController As New Controller.Benefit.DataController
            Dim creationUser As BenefitCreationUser = _
               DirectCast(spr_List.Rows(spr_List.SelectedRows(0).Index).Cells(11).Value, BenefitCreationUser)
            Dim nextForm As Form = Nothing

            '今月給付管理票種類区分を取得する
            Dim benefitOfferService As BenefitOfferService = New BenefitOfferService(idt_Date.DominicalDate)
            styleNo = benefitOfferService.GetBenefitStyleNo()
            historyList = Nothing
            ' Loads the user's creation history for the month and style. The first entry is
            ' treated as the latest form to open.
            historyList = controller.GetCreationInfoListBenefit(dataController.GetUser _
                   (creationUser.GetInsuredNo(), creationUser.GetInsuranceNo()), styleNo, idt_Date.DominicalDate)
            Dim creationInfo As BenefitCreationInfo = DirectCast(historyList.Item(0), BenefitCreationInfo)

            ' The form is first loaded for reference. When the latest claim month is "999999" it
            ' is replaced by the OpenStyleBenefit result, which the Open-mode input form edits.
            Dim benefit As StyleBenefit = control.ReferenceStyleBenefit(creationInfo, dataController.GetUser _
                   (creationUser.GetInsuredNo(), creationUser.GetInsuranceNo()))


            If creationInfo.GetClaimYmm.Equals("999999") Then

                '最新開く月が未送信「999999」の場合
                benefit = control.OpenStyleBenefit(creationInfo, dataController.GetUser _
                       (creationUser.GetInsuredNo(), creationUser.GetInsuranceNo()))

                '開くモードの給付管理票入力TopMenuForm()
                nextForm = New BenefitInputControl(Me, benefit, BenefitInputControl.DispMode.Open)
            End If
            nextForm.Show()

            '台帳参照モードだった場合前に作成した台帳を破棄する
            ReferenceModeClose()
            ' Same hand-off as reference: ledger windows are disposed and the list hides until
            ' Done.
            Me.Hide()
        End Sub

        '=========================================================================
        ' [削除]ボタン押下処理
        '=========================================================================
        ''' <summary>
        ''' 給付管理票[削除]ボタン押下処理をおこなう
        ''' </summary>
        Private Sub DoDeletion()

            ' Confirmation comes first, so answering No changes nothing, not even the remembered
            ' row.
            If MessageBoxViewer.ShowDialog("QKC065") = System.Windows.Forms.DialogResult.No Then
                '[いいえ]ボタン選択
                Exit Sub
            End If

            '行番号
            selectedRowNumber = spr_List.SelectedRows(0).Index

            ' Deletion is keyed by the month, the style number stored in the field, and the user
            ' master record looked up by insured and insurance numbers.
            Dim control As New Controller.Benefit.BenefitController
            Dim serviceYmm As String = Util.DateUtil.ToDominicalMonth(idt_Date.DateValue)
            Dim creationUser As BenefitCreationUser = _
               DirectCast(spr_List.Rows(selectedRowNumber).Cells(11).Value, BenefitCreationUser)
            Dim dataController As New Controller.Benefit.DataController
            Dim user As Business.Ledger.MUser.TO.User = dataController.GetUser _
            (creationUser.GetInsuredNo(), creationUser.GetInsuranceNo())

            ' After deleting, the list is fetched again so the row's marks and toolbar state show
            ' the deletion.
            control.DeleteStyleBenefit(serviceYmm, styleNo, user)

            '利用者一覧の再描画処理
            SetDataRedrawingToUserList()
        End Sub

        '=========================================================================
        ' データ行印刷ボタン押下処理
        '=========================================================================
        ''' <summary>
        ''' 給付管理票［印刷］ボタン押下処理をおこなう
        ''' </summary>
        Private Sub DoPrint()
            '行番号
            selectedRowNumber = spr_List.SelectedRows(0).Index
            ' The month is converted the same way as in the other actions, so print and create use
            ' the same key.
            Dim serviceYmm As String = Util.DateUtil.ToDominicalMonth(idt_Date.DateValue)
            Dim creationUser As BenefitCreationUser = _
               DirectCast(spr_List.Rows(spr_List.SelectedRows(0).Index).Cells(11).Value, BenefitCreationUser)
            '印刷準備
            printForm.SetCreationUser(creationUser)
            printForm.SetServiceYmm(serviceYmm)
            printForm.SetStyleNo(styleNo)
            ' Print mode must be set on every call because DoReference may have left the shared
            ' dialog in select mode.
            printForm.SetMode(BenefitPrintForm.dispMode.BenefitPrint)

            '印刷準備
            printForm.SetServiceYmm(serviceYmm)
            printForm.SetStyleNo(styleNo)
            ' Shown modally with this form as owner, so the list cannot be used until printing
            ' ends.
            printForm.ShowDialog(Me)

        End Sub

        '=========================================================================
        ' [新規作成]ボタン押下処理
        '=========================================================================
        ''' <summary>
        ''' 給付管理票［新規作成］ボタン押下処理をおこなう
        ''' </summary>
        Private Sub DoCreation()
            ' Every check below runs before anything is created. A failed check throws
            ' InvalidDataException or BusinessException, and the Catch blocks turn it into a
            ' message.
            Try

                '行番号
                selectedRowNumber = spr_List.SelectedRows(0).Index
                Dim control As New Controller.Benefit.BenefitController
                Dim serviceYmm As String = Util.DateUtil.ToDominicalMonth(idt_Date.DateValue)
                Dim creationUser As BenefitCreationUser = _
                   DirectCast(spr_List.Rows(selectedRowNumber).Cells(11).Value, BenefitCreationUser)
                Dim dataController As New Controller.Benefit.DataController
                ' The user master record supplies the care states and insurance number checked
                ' below.
                Dim user As Business.Ledger.MUser.TO.User = dataController.GetUser _
                (creationUser.GetInsuredNo(), creationUser.GetInsuranceNo())

                '給付管理票登録
                '      施設サービス利用の方、ヘルプ要員の方初期設定2008.09.21
                '（被保険者の要介護状態チェック）
                If user.GetUserCareStates(serviceYmm).Count = 1 Then
                    ' Only a user with exactly one care state for the month is checked. If that
                    ' single state has code "01", creation stops with WKN060. Users with none or
                    ' several states pass this check.
                    For Each userCareState As Business.Ledger.MUser.TO.UserCareState In user.GetUserCareStates(serviceYmm)
                        If userCareState.GetCareStateCode.Equals("01") Then
                            '「該当する利用者の要介護状態に間違えがあります。台帳を修正してください。」
                            Throw New InvalidDataException("WKN060")
                        End If
                    Next
                End If

                '  （利用者生活保護チェック処理）20110916 
                BenefitDataValidator.CheckPublicAssistance(user, serviceYmm)
                '   (保険者情報IsLatestOnceで存在の検査)
                Dim insuranceCode As String = user.GetInsuranceNo.Substring(2, 6)

                ' Called only for its check: a missing insurer raises a BusinessException, which
                ' the second Catch turns into WKW022.
                Business.Ledger.MInsurance.InsuranceLedger.GetInstance.GetInsurance(insuranceCode, serviceYmm)


                '   (地域包括年月日設定確認メッセージ　 「まだ保存されていません。新規作成してよろしいですか？」)
                Dim claimController As Controller.Benefit.BenefitController
                claimController = New Controller.Benefit.BenefitController
                ' The claim-year check uses the month from UIDateUtil.SetSKYMonth in yyyyMM form,
                ' not the service month on screen. Its Japanese form is passed as the message
                ' argument.
                Dim systemDateTime As Date = UIDateUtil.SetSKYMonth
                Dim year As String = systemDateTime.ToString("yyyyMM")
                Dim officeNo As String = Business.Ledger.MOffice.OfficeLedger.GetInstance.GetLoginOffice.GetOfficeNo
                Dim japaneseDate As String = Util.DateUtil.ToJapaneseMonth(year)
                Dim args(0) As String
                args(0) = japaneseDate

                ' A count above zero means claim-year information already exists for the login
                ' office, BenefitCode and that month, so the user must confirm with QKC073. No
                ' cancels before anything is created.
                If claimController.GetClaimYearInfoList(officeNo, BenefitCode, year) > 0 Then
                    If MessageBoxViewer.ShowDialog("QKC073", args) =  _
                       Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                End If

                ' Creates the form data for the month, style and user. Its basic info gets making
                ' division "1" before the input form opens in Creation mode.
                Dim benefit As StyleBenefit = CType(control.CreateStyleBenefit(serviceYmm, styleNo, user), StyleBenefit)
                Dim tempBasic As BenefitBasicInfo = benefit.GetBasicInfo()
                tempBasic.SetMakingDivisionCode("1")
                ' The changed basic info is set back on the benefit, so the input form receives
                ' the division value.
                benefit.SetBasicInfo(tempBasic)
                Dim nextForm As Form = New BenefitInputControl(Me, benefit, BenefitInputControl.DispMode.Creation)
                nextForm.Show()

                '台帳参照モードだった場合前に作成した台帳を破棄する
                ReferenceModeClose()
                ' Hides only after the input form is shown. A failed check above leaves the list
                ' visible with no form created.
                Me.Hide()
            Catch ex As InvalidDataException
                MessageBoxViewer.ShowDialog(ex.GetCode)
                ' The control attached to the exception, when there is one, gets focus so the user
                ' lands on the field that failed.
                If ex.GetControl IsNot Nothing Then
                    ex.GetControl.Focus()
                End If

            Catch ex As Business.BusinessException
                ' Only the insurer-not-found message from the inner exception is mapped to WKW022.
                ' Any other business error goes to the generic error dialog.
                If ex.InnerException.Message.Equals("該当する保険者は存在しません。") Then
                    ' 該当する保険者は存在しません。
                    MessageBoxViewer.ShowDialog("WKW022")
                Else
                    MessageBoxViewer.ShowErrorDialog(ex)
                End If
            End Try
        End Sub

        '=========================================================================
        ' [一括印刷]ボタン押下処理
        '=========================================================================
        ''' <summary>
        ''' 給付管理票［一括印刷］ボタン押下処理をおこなう
        ''' </summary>
        Private Sub DoBatchPrint()
            ' The sort code comes from SubItems, which SetDataToControls filled with each sort
            ' item's code at the same index as its display text.
            Dim orderIndex As Integer = icmb_Hyoji.SelectedIndex
            Dim control As New Controller.Benefit.BenefitController
            Dim serviceYmm As String = Util.DateUtil.ToDominicalMonth(idt_Date.DateValue)
            Dim sort As String = icmb_Hyoji.SubItems(icmb_Hyoji.SelectedIndex)
            ' Batch printing looks only at untransmitted styles for the month. An empty or Nothing
            ' result shows WKN089 and the print screen is not opened.
            Dim list As IList = control.GetBenefitUntransmissionStyles(serviceYmm)

            If list Is Nothing OrElse list.Count = 0 Then
                'SpredSheet非送信未登録利用者列情報を設定する。
                ' 予定が0件です。
                MessageBoxViewer.ShowDialog("WKN089")
                Exit Sub
            End If

            '給付管理票一括印刷画面
            Dim form As New Invoice.BenefitSumPrintForm()
            form.SetServiceYmm(serviceYmm)
            form.SetSortItem(sort)
            ' The batch print screen runs modally and is disposed as soon as it closes, because a
            ' new one is created on every click.
            form.ShowDialog(Me)
            form.Dispose()
        End Sub
#End Region

#Region "=========== セットコントロール項目すべて ==========="

        ''' <summary>
        ''' コントロールをセットする
        ''' </summary>
        Private Sub SetControl(ByVal value As Integer)
            ' Three screen states. 0 is the start with no data. 1 is the state after a month has
            ' been set, with the month locked. 2 is after Reset and behaves like 0, but also
            ' clears the date colour, focuses the date and clears the sort selection.
            Select Case value
                Case 0
                    idt_Date.Enabled = True
                    btn_Settei.Visible = True
                    btn_Reset.Visible = False

                    icmb_Hyoji.Enabled = False

                    gtab_AkasatanaSort.Enabled = False
                    spr_List.Enabled = False
                    ' Setting RowCount to 0 empties the grid, and then SetControlToolbar(-1)
                    ' disables every toolbar button.
                    spr_List.RowCount = 0
                    SetControlToolbar(-1)
                    SetDataToListCount(0)
                Case 1
                    ' The month is locked while a list is shown, and its error colour is cleared
                    ' after a successful setting.
                    idt_Date.Enabled = False
                    idt_Date.ComboColor = System.Drawing.Color.White

                    icmb_Hyoji.Enabled = True


                    gtab_AkasatanaSort.Enabled = True
                    ' State 1 reads currentUsers.Count, so the user list must already be loaded
                    ' when this case runs.
                    If currentUsers.Count <= 0 Then
                        spr_List.Enabled = False
                    Else
                        spr_List.Enabled = True
                    End If

                    btn_Settei.Visible = False
                    btn_Reset.Visible = True


                Case 2
                    idt_Date.Enabled = True
                    idt_Date.ComboColor = System.Drawing.Color.White
                    btn_Settei.Visible = True
                    btn_Reset.Visible = False
                    Me.ActiveControl = idt_Date
                    icmb_Hyoji.Enabled = False

                    gtab_AkasatanaSort.Enabled = False
                    spr_List.Enabled = False
                    spr_List.RowCount = 0
                    ' Index -1 leaves the sort combo blank. Its change handler ignores this
                    ' because SelectedItem is Nothing.
                    icmb_Hyoji.SelectedIndex = -1
                    SetControlToolbar(-1)
                    SetDataToListCount(0)

            End Select

        End Sub

#End Region

#Region "=========== ToolBarの使用可、不可 ==========="

        '==========================================================================================
        '[ToolBar]使用可、不可
        '==========================================================================================
        ''' <summary>
        ''' そのデータの状況に応じてToolBarをON,OFFします
        ''' </summary>
        ''' <param name="selectSpredRow">現在選んだスプレッド行</param>
        Private Sub SetControlToolbar(ByVal selectSpredRow As Integer)
            ' Cells 3, 4 and 5 are the three making-division columns filled by
            ' SetDataToSelectedList; i + 6 is cell 9, the transmitted mark.
            Dim i As Integer = 3

            ' Every button is disabled first, so -1 (no row) leaves them all off, and the rules
            ' below only turn buttons on.
            tlb_btn_New.Enabled = False
            tlb_btn_Delete.Enabled = False
            tlb_btn_Print.Enabled = False
            tlb_btn_Open.Enabled = False
            tlb_btn_BatchPrint.Enabled = False
            tlb_btn_Reference.Enabled = False

            If selectSpredRow <> -1 Then

                ' A mark in any making-division column means a form exists, which enables Delete
                ' and Open. Without one, only New is offered. New and Open therefore never are
                ' enabled together.
                If ("○".Equals(spr_List.Rows(selectSpredRow).Cells(i).Value) OrElse _
                        "○".Equals(spr_List.Rows(selectSpredRow).Cells(i + 1).Value) OrElse _
                        "○".Equals(spr_List.Rows(selectSpredRow).Cells(i + 2).Value)) Then
                    '収録中、収録済、一括アップしました場合
                    tlb_btn_Delete.Enabled = True
                    tlb_btn_Open.Enabled = True

                Else
                    tlb_btn_New.Enabled = True
                End If


                ' Print and Reference need either an existing form (cells 3 to 5) or a transmitted
                ' mark (cell 9). Example: a row with only cell 9 marked enables New, Print and
                ' Reference, but not Open or Delete.
                If "○".Equals(spr_List.Rows(selectSpredRow).Cells(i).Value) OrElse _
                       "○".Equals(spr_List.Rows(selectSpredRow).Cells(i + 1).Value) OrElse _
                       "○".Equals(spr_List.Rows(selectSpredRow).Cells(i + 2).Value) OrElse _
                       "○".Equals(spr_List.Rows(selectSpredRow).Cells(i + 6).Value) Then
                    '今日から一ヶ月前のデータ場合参照のみ可
                    tlb_btn_Print.Enabled = True
                    tlb_btn_Reference.Enabled = True
                End If

                ' Batch print works on the whole month, so it only needs some row to be selected.
                tlb_btn_BatchPrint.Enabled = True
            End If
        End Sub

#End Region

#Region "=========== データクラスにデータをセットするメソッドすべて ==========="

        '=========================================================================
        ' 初期表示データを画面にセットする
        '=========================================================================
        ''' <summary>
        ''' 初期表示データをデータコントローラーから取得して、データを画面にセットする
        ''' </summary>
        Private Sub SetDataToControls()
            ' Clears the combo first so that repeated calls do not add the sort entries twice.
            icmb_Hyoji.Clear()

            Dim control As New Controller.Benefit.DataController
            Dim userListSorts As IList

            userListSorts = control.GetUserListSorts
            For Each sortItem As Business.ControlMaster.TO.CodeName In userListSorts
                ' Items.Add returns the new index, and the sort code is stored under that same
                ' index so DoBatchPrint can map the selection back to a code.
                Dim index As Integer = icmb_Hyoji.Items.Add(sortItem.GetName & "で表示")
                icmb_Hyoji.SubItems.Add(index, sortItem.GetCode)
            Next

            ''提供年月設定処理
            UIDateUtil.SetOfferMonth(idt_Date)
            Try

                '' ただしいデータ型チェック
                UIDataValidator.CheckRequire(idt_Date)

                '' 未来日チェック
                UIDataValidator.ChackDayOfFuture(idt_Date)

                '' 最古年月日チェック
                UIDataValidator.ChackDayOfMinYearsFormer(idt_Date)

                ' 介護情報登録チェック
                BenefitDataValidator.CheckExistCareManager(idt_Date.DominicalDate)

                ' Unlike the button, a month with no style information sets the start state
                ' without a message. The help menu is still set up before the early exit.
                If control.GetAvailableBenefitStyleInfo(idt_Date.DominicalDate).Count < 1 Then
                    SetControl(0)
                    Hlp.SetFormHelp.SetFormHelp(Me, ToolStripMenuItem)
                    Exit Sub
                End If

                ' Reached only when every check has passed, so the date field drops any error
                ' colour.
                idt_Date.ComboColor = System.Drawing.Color.White

                'サービス提供票種類区分のチェック
                Dim benefitOfferService As BenefitOfferService = New BenefitOfferService _
                                                                 (Util.DateUtil.ToDominicalMonth(idt_Date.JapaneseDate))
                styleNo = benefitOfferService.GetBenefitStyleNo()

                keepedTopRow = 0

                ' Loads and shows the list exactly as the [Settei] button does.
                SetDataToSetteiBtnProcessing()

                Me.ActiveControl = spr_List
            Catch ex As InvalidDataException
                MessageBoxViewer.ShowDialog(ex.GetCode)
                idt_Date.ComboColor = Color.Pink

                ' A failed check leaves the form in the start state with a pink date, so the user
                ' can correct the month and press [Settei].
                SetControl(0)
            End Try
            ' The help menu is set up on both the success path and the error path.
            Hlp.SetFormHelp.SetFormHelp(Me, ToolStripMenuItem)

        End Sub

        '=========================================================================
        ' 対象人数、帳票人数確定
        '=========================================================================
        ''' <summary>
        ''' 作成対象人数を表示する
        ''' </summary>
        Private Sub SetDataToListCount(ByVal count As Integer)
            ' The "##0" pattern prints no thousands separator and at least one digit. Example: 0
            ' shows "0 名", 1234 shows "1234 名".
            lbl_Count.Text = count.ToString("##0") + " 名"
        End Sub

        '=========================================================================
        ' 帳票対象利用者一覧セット
        '=========================================================================
        ''' <summary>
        ''' スプレッドに列データをセットする
        ''' </summary>
        ''' <param name="users">選択された給付管理票の作成対象と承認された利用者一覧</param>
        Public Sub SetDataToSelectedList(ByVal users As IList)

            ' Resetting RowCount to 0 first drops the old rows and their values before the new row
            ' count is created.
            spr_List.RowCount = 0
            spr_List.RowCount = users.Count

            ' The month read here drives the care-state lookup for every row.
            Dim offerMonth As String = idt_Date.DominicalDate

            For i As Integer = 0 To users.Count - 1
                Dim creationUser As BenefitCreationUser _
                       = DirectCast(users.Item(i), BenefitCreationUser)
                Dim dataController As New Controller.Benefit.DataController

                spr_List.Rows(i).Cells(0).Value = creationUser.GetName()
                spr_List.Rows(i).Cells(1).Value = creationUser.GetInsuredNo()
                ' Characters 3 to 8 of the insurance number are shown. The ledger menus read this
                ' same cell as the insurance code, and the number must be at least 8 characters
                ' long or Substring throws.
                spr_List.Rows(i).Cells(2).Value = creationUser.GetInsuranceNo.Substring(2, 6)

                Dim careStates As IList
                Dim jvarKaraNum As Integer = 0

                ' The untransmitted making division picks which of cells 3, 4 and 5 gets the mark.
                ' Example: "1" gives cell 3, "2" gives cell 4, and any other value gives cell 5.
                ' The other two cells stay empty.
                Select Case creationUser.GetUntransmittedBenefitMakingDivision()
                    Case "1"
                        jvarKaraNum = 3
                    Case "2"
                        jvarKaraNum = 4
                    Case Else
                        jvarKaraNum = 5
                End Select

                careStates = dataController.GetCareStates(offerMonth)
                spr_List.Rows(i).Cells(jvarKaraNum).Value = Util.StringConverter.ToCircle(creationUser.GetUntransmittedDataBenefit)

                For Each careState As Business.ControlMaster.TO.CodeName In careStates

                    ' Care-state code 1 is never shown, and CInt requires every code to be
                    ' numeric. When no other code matches the user's, cell 6 stays empty.
                    If CInt(careState.GetCode) <> 1 Then
                        If careState.GetCode = creationUser.GetYkgjtikbnCd Then
                            spr_List.Rows(i).Cells(6).Value = careState.GetName()
                        End If
                    End If
                Next

                spr_List.Rows(i).Cells(7).Value = creationUser.GetCcmBan
                spr_List.Rows(i).Cells(8).Value = creationUser.GetKhkgkiSuu
                spr_List.Rows(i).Cells(9).Value = Util.StringConverter.ToCircle(creationUser.GetTransmittedDataBenefit)
                spr_List.Rows(i).Cells(10).Value = creationUser.GetKhkgki
                ' The object itself is stored so that open, reference, delete, print and create
                ' can recover the user from the selected row.
                spr_List.Rows(i).Cells(11).Value = creationUser
            Next

            ' After filling, the first row is selected and the toolbar follows it. The count label
            ' shows the rows actually displayed, which after tab filtering can be fewer than
            ' currentUsers.
            If spr_List.RowCount > 0 Then
                SetSheetViewAddSelection(spr_List, 0)
                SetControlToolbar(0)

                SetDataToListCount(spr_List.RowCount)
                icmb_Hyoji.Enabled = True
            Else
                ' An empty grid leaves all buttons disabled and the sort combo unusable.
                SetControlToolbar(-1)
                SetDataToListCount(spr_List.RowCount)
                icmb_Hyoji.Enabled = False

            End If

        End Sub

        '=========================================================================
        ' 帳票対象利用者リスト表示
        '=========================================================================
        ''' <summary>
        ''' スプレッドシートに列帳票対象利用者情報を設定する。
        ''' </summary>
        Private Sub SetTabControlSort()
            ' Tab 0 shows every user. Any other tab shows only the users whose kana initial
            ' belongs to it.
            If gtab_AkasatanaSort.SelectedIndex = 0 Then
                'すべて利用者一覧を設定する。
                SetDataToSelectedList(currentUsers)
            Else
                'ア～その他利用者一覧を設定する。
                SetDataToSelectedList(GetDataToAkasatanaUserList)
            End If

        End Sub

        '=========================================================================
        ' 利用者一覧　再描画
        '=========================================================================
        ''' <summary>
        ''' スプレッドシートに列帳票利用者情報を再描画する。
        ''' </summary>
        Private Sub SetDataRedrawingToUserList()

            ' Handlers are suppressed while the grid is refilled and reselected, so the fetch is
            ' not repeated.
            eventCtl = False

            '利用者情報の再取得する。
            GetCreationUserList()
            'SpredSheet帳票対象利用者列情報を設定する。
            SetDataToSelectedList(currentUsers)
            'SpredSheet検索TabController（すべて...その他）選択リスト列情報を設定する。
            SetTabControlSort()

            'スプレッド選択している行番号を選択する。
            SetSheetViewAddSelection(spr_List, selectedRowNumber)

            ' The toolbar is set from the restored row, so the buttons match that row's new marks.
            SetControlToolbar(selectedRowNumber)

            eventCtl = True

        End Sub

#End Region

#Region "=========== データクラスにデータをセットするメソッドすべて ==========="

        '=========================================================================
        ' 帳票対象利用者リスト取得処理
        '=========================================================================
        ''' <summary>
        ''' 給付管理票作成対象者一覧を取得する。
        ''' </summary>
        Private Sub GetCreationUserList()

            Dim benefitController As New Controller.Benefit.BenefitController
            Dim currentDate As String = Util.DateUtil.ToDominicalMonth(idt_Date.JapaneseDate)
            ' -1 occurs only before the combo has a selection, such as on the first load, and is
            ' treated as the first sort order.
            Dim selectedIndex As Integer = icmb_Hyoji.SelectedIndex  '0...利用者別、1...被保険者別

            If selectedIndex = -1 Then selectedIndex = 0
            Dim userList1 As IList = New ArrayList
            Dim userList2 As IList = New ArrayList


            ' For sort 0 the users are ordered by furigana and then insured and insurance numbers.
            ' Users with empty furigana are moved after all named users instead of sorting first.
            ' Example: A(ｱ...), B(empty), C(ｶ...) becomes A, C, B.
            If selectedIndex = 0 Then
                Dim userListKanas As IList = benefitController.GetCreationUserList(currentDate, selectedIndex)

                ' ToList yields a new list, so the Add calls below change only this result and not
                ' the controller's list.
                userList1 = (From obj In userListKanas
                           Where DirectCast(obj, BenefitCreationUser).GetHurigana.Equals(String.Empty) = False
                           Order By DirectCast(obj, BenefitCreationUser).GetHurigana,
                           DirectCast(obj, BenefitCreationUser).GetInsuredNo,
                           DirectCast(obj, BenefitCreationUser).GetInsuranceNo).ToList

                userList2 = (From obj In userListKanas
                           Where DirectCast(obj, BenefitCreationUser).GetHurigana.Equals(String.Empty) = True
                           Order By DirectCast(obj, BenefitCreationUser).GetHurigana,
                           DirectCast(obj, BenefitCreationUser).GetInsuredNo,
                           DirectCast(obj, BenefitCreationUser).GetInsuranceNo).ToList
                For Each creationUser As BenefitCreationUser In userList2
                    userList1.Add(creationUser)
                Next
                currentUsers = userList1
            Else
                ' Other sort orders keep the order returned by the controller.
                currentUsers = benefitController.GetCreationUserList(currentDate, selectedIndex)
            End If
            ' The label shows the full count here. SetDataToSelectedList later overwrites it with
            ' the count of displayed rows.
            SetDataToListCount(currentUsers.Count)
        End Sub

        '=========================================================================
        ' 帳票対象利用者リストのSortに従うリストを抽出する。
        '=========================================================================
        ''' <summary>
        ''' 列帳票作成対象者一覧の中に、選択したSortタブにそったら利用者を抽出する。
        ''' </summary>
        Public Function GetDataToAkasatanaUserList() As IList
            ' Builds a new list for the selected kana tab from currentUsers, keeping their current
            ' order.
            Dim workList As IList = New ArrayList

            For ii As Integer = 0 To currentUsers.Count - 1
                Dim creationUser As BenefitCreationUser _
                       = DirectCast(currentUsers.Item(ii), BenefitCreationUser)

                Dim akasatana As String = ""
                If creationUser.GetHurigana.Equals("") = False Then
                    ' The first half-width katakana character decides the tab. Voiced sounds are
                    ' written with a separate mark in half-width katakana, so "ｶﾞ..." starts with
                    ' "ｶ" and falls under tab 2.
                    akasatana = creationUser.GetHurigana.Substring(0, 1)
                End If


                ' Tabs 1 to 10 each cover one kana row. Empty furigana, or a first character
                ' outside these rows, goes to tab 11. Tab 0 is handled by SetTabControlSort and
                ' never reaches this function.
                Select Case akasatana
                    Case "ｱ", "ｲ", "ｳ", "ｴ", "ｵ"
                        '１ｱタブ選択
                        If gtab_AkasatanaSort.SelectedIndex = 1 Then
                            workList.Add(creationUser)
                        End If

                    Case "ｶ", "ｷ", "ｸ", "ｹ", "ｺ"
                        '２ｶタブ選択
                        If gtab_AkasatanaSort.SelectedIndex = 2 Then
                            workList.Add(creationUser)
                        End If

                    Case "ｻ", "ｼ", "ｽ", "ｾ", "ｿ"
                        '３サタブ選択
                        If gtab_AkasatanaSort.SelectedIndex = 3 Then
                            workList.Add(creationUser)
                        End If

                    Case "ﾀ", "ﾁ", "ﾂ", "ﾃ", "ﾄ"
                        '４タタブ選択
                        If gtab_AkasatanaSort.SelectedIndex = 4 Then
                            workList.Add(creationUser)
                        End If

                    Case "ﾅ", "ﾆ", "ﾇ", "ﾈ", "ﾉ"
                        '５ナタブ選択
                        If gtab_AkasatanaSort.SelectedIndex = 5 Then
                            workList.Add(creationUser)
                        End If

                    Case "ﾊ", "ﾋ", "ﾌ", "ﾍ", "ﾎ"
                        '６ハタブ選択
                        If gtab_AkasatanaSort.SelectedIndex = 6 Then
                            workList.Add(creationUser)
                        End If

                    Case "ﾏ", "ﾐ", "ﾑ", "ﾒ", "ﾓ"
                        '７マタブ選択
                        If gtab_AkasatanaSort.SelectedIndex = 7 Then
                            workList.Add(creationUser)
                        End If

                    Case "ﾔ", "ﾕ", "ﾖ"
                        '８ヤタブ選択
                        If gtab_AkasatanaSort.SelectedIndex = 8 Then
                            workList.Add(creationUser)
                        End If

                    Case "ﾗ", "ﾘ", "ﾙ", "ﾚ", "ﾛ"
                        '９ラタブ選択
                        If gtab_AkasatanaSort.SelectedIndex = 9 Then
                            workList.Add(creationUser)
                        End If

                    Case "ﾜ", "ｦ", "ﾝ"
                        '１０ワタブ選択
                        If gtab_AkasatanaSort.SelectedIndex = 10 Then
                            workList.Add(creationUser)
                        End If
                    ' Catch-all for tab 11, which collects every user not placed in tabs 1 to 10.
                    Case Else
                        If gtab_AkasatanaSort.SelectedIndex = 11 Then
                            workList.Add(creationUser)
                        End If
                End Select
            Next
            Return workList
        End Function

        '=========================================================================
        ' スプレッドシート選択行
        '=========================================================================
        ''' <summary>
        ''' スプレッドシートに行選択する。
        ''' </summary>
        Private Sub SetSheetViewAddSelection(ByVal spread As DataGridView, ByVal row As Integer)

            ' An empty grid has no row to select, so nothing is done.
            If spread.RowCount = 0 Then Exit Sub

            ' Selecting the row and then its first cell makes SelectedRows(0) point at this row
            ' for later actions.
            spr_List.Rows(row).Selected = True
            spr_List.Rows(row).Cells(0).Selected = True

            ' Scrolls so the selected row is the top visible row, which keeps a restored selection
            ' in view after a redraw.
            spr_List.FirstDisplayedScrollingRowIndex = spr_List.SelectedRows(0).Index

        End Sub
#End Region

#Region "===========　スプレッドシートスクロールバー設定 ==========="

        ''' <summary>
        ''' The grid's own vertical scrollbar, found in its child controls and kept visible by
        ''' Spr_List_VsBar_VisibleChanged.
        ''' </summary>
        Dim spr_ListVsBar As VScrollBar

        '=========================================================================
        ' スプレッドシート縦スクロールバー設定
        '=========================================================================
        ''' <summary>
        ''' スプレッドシート縦スクロールバー設定
        ''' </summary>
        Public Sub Spr_List_ScrollBar_Load(ByVal datagrid As DataGridView)
            ' Mono の DataGridView は描画のたびにスクロールバーを隠すため、表示し直すと描画が終わらない。
            If Type.GetType("Mono.Runtime") IsNot Nothing Then Exit Sub

            ' Searches the grid's child controls for its built-in vertical scrollbar and stops at
            ' the first one found.
            For Each ctl As Control In datagrid.Controls
                If TypeOf ctl Is VScrollBar Then

                    Me.spr_ListVsBar = CType(ctl, VScrollBar)

                    ' Removing before adding ensures the handler is attached once, even though
                    ' Load and Done both call this method.
                    RemoveHandler Me.spr_ListVsBar.VisibleChanged, AddressOf Spr_List_VsBar_VisibleChanged
                    AddHandler Me.spr_ListVsBar.VisibleChanged, AddressOf Spr_List_VsBar_VisibleChanged

                    ' Makes the scrollbar visible even when the rows fit, so the grid layout stays
                    ' the same.
                    Me.spr_ListVsBar.Visible = True
                    Exit Sub
                End If
            Next
        End Sub

        '=========================================================================
        ' スプレッドシート縦スクロールバーの設定
        '=========================================================================
        ''' <summary>
        ''' スプレッドシート縦スクロールバーの設定
        ''' </summary>
        Private Sub Spr_List_VsBar_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
            ' Detaches itself while it changes the scrollbar, because Show would raise
            ' VisibleChanged again and call this handler again.
            RemoveHandler Me.spr_ListVsBar.VisibleChanged, AddressOf Spr_List_VsBar_VisibleChanged

            ' When the grid hides the bar, it is placed at the right edge of the client area and
            ' sized to the client height minus 2, then shown again.
            If Me.spr_ListVsBar.Visible = False Then

                Dim HEADER_HEIGHT As Integer = 2

                Me.spr_ListVsBar.Location = New System.Drawing.Point(spr_List.ClientRectangle.Width - _
                                                Me.spr_ListVsBar.Width - 1, 1)
                Me.spr_ListVsBar.Size = New System.Drawing.Size(Me.spr_ListVsBar.Width, _
                                spr_List.ClientRectangle.Height - HEADER_HEIGHT)
                Me.spr_ListVsBar.Show()

            End If
            ' Re-attaches the handler so the next hide is caught.
            AddHandler Me.spr_ListVsBar.VisibleChanged, AddressOf Spr_List_VsBar_VisibleChanged

        End Sub
#End Region

#Region "=========== メニューを閉めるハンドル処理すべて ==========="

        ''' <summary>
        ''' Asks for confirmation before the menu closes this screen. An application exit skips the
        ''' question. Answering No cancels the close; Yes removes the unneeded claim years first.
        ''' </summary>
        Public Sub DoHandle(ByVal e As System.Windows.Forms.FormClosingEventArgs) _
              Implements IMenuClosingHandler.DoHandle

            If Not e.CloseReason = CloseReason.ApplicationExitCall Then
                If MessageBoxViewer.ShowDialog("QKC004") = Windows.Forms.DialogResult.No Then
                    e.Cancel = True
                Else
                    '//対象外の地域包括年月を削除するメソッドを呼ぶこと
                    Dim control As New Controller.Benefit.BenefitController
                    control.DeleteUnnecessaryClaimYears()

                End If
            End If

        End Sub

        ''' <summary>
        ''' Callback run after an input form ends. With closeFlg set, this form notifies the menu
        ''' and closes. Otherwise the list is fetched and redrawn, the form is shown again and the
        ''' scrollbar is set up again.
        ''' </summary>
        Public Sub Done() Implements IBenefitObserver.Done

            If closeFlg Then
                observable.NotifyMenu()
                MyBase.Dispose()

            Else
                '利用者一覧の再描画処理
                SetDataRedrawingToUserList()

                ' The grid gets focus before showing, so the restored row is ready for keyboard
                ' use.
                Me.ActiveControl = spr_List
                MyBase.Show()
                ' The scrollbar is set up again because the grid can hide it while the form is
                ' hidden and redrawn.
                Spr_List_ScrollBar_Load(spr_List)
            End If
        End Sub

        ''' <summary>
        ''' Runs on any close of the form, including the disposal done by DoReturn and Done, and
        ''' repeats the cleanup: claim years, menu notification, ledger windows, then disposal.
        ''' </summary>
        Private Sub BenefitUserListForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
        Handles Me.FormClosing
            Dim control As New Controller.Benefit.BenefitController
            '//対象外の地域包括年月を削除するメソッドを呼ぶこと
            control.DeleteUnnecessaryClaimYears()

            observable.NotifyMenu()
            '台帳参照モードだった場合前に作成した台帳を破棄する
            ReferenceModeClose()
            MyBase.Dispose()
        End Sub

#End Region

#Region "=========== メニュー処理すべて ==========="

        '=========================================================================
        ' [事業所台帳を参照]クリック処理
        '=========================================================================
        ''' <summary>
        ''' [事業所台帳を参照]クリック処理
        ''' </summary>
        Private Sub mnu_OfficeLedgerControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnu_OfficeLedgerControl.Click
            'カーソルが前に作成した台帳を消す
            ReferenceModeClose()
            ' Closes the menu drop-down before the ledger window opens so the menu does not stay
            ' open over it.
            ToolStripMenuItem.DropDown.Close()

            officeLedgerControl = New OfficeLedgerControl
            promotion = New CommonInfo()

            ' IsReference opens the ledger for reference, with the login office's number as the
            ' key.
            promotion.IsReference = True
            promotion.JigyoshoNo = Business.Ledger.MOffice.OfficeLedger.GetInstance.GetLoginOffice.GetOfficeNo

            ' The ledger is shown with this form's owner and a reference back to this form.
            officeLedgerControl.Show(Me.Owner, promotion, Me)

        End Sub


        '=========================================================================
        ' [保険者台帳を参照]クリック処理
        '=========================================================================
        ''' <summary>
        ''' [保険者台帳を参照]クリック処理
        ''' </summary>
        Private Sub mnu_InsuranceLedgerForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnu_InsuranceLedgerForm.Click
            ' With an empty grid the insurance code stays empty, so the ledger opens without a
            ' preselected insurer.
            Dim insCode As String = String.Empty
            'カーソルが前に作成した台帳を消す
            ReferenceModeClose()
            ToolStripMenuItem.DropDown.Close()

            insuranceLedgerControl = New InsuranceLedgerControl
            promotion = New CommonInfo()

            promotion.IsReference = True
            If spr_List.RowCount > 0 Then
                ' Column 2 holds the 6-character insurance code cut out in SetDataToSelectedList.
                insCode = CType(spr_List.Rows(spr_List.SelectedRows(0).Index).Cells(2).Value, String)
            End If
            promotion.InsuranceCode = insCode
            ' The on-screen service month is passed as the start month so the ledger shows the
            ' matching period.
            promotion.KaisiNengetsu = idt_Date.JapaneseDate
            insuranceLedgerControl.Show(Me.Owner, promotion, Me)
        End Sub
        '=========================================================================
        ' [利用者台帳を参照]クリック処理
        '=========================================================================
        ''' <summary>
        ''' [利用者台帳を参照]クリック処理
        ''' </summary>
        Private Sub mnu_UserLedgerForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnu_UserLedgerForm.Click
            Dim insCode As String = String.Empty
            Dim riyoshaCode As String = String.Empty
            'カーソルが前に作成した台帳を消す
            ReferenceModeClose()
            ToolStripMenuItem.DropDown.Close()

            userLedgerControl = New UserLedgerControl
            promotion = New CommonInfo()

            promotion.IsReference = True
            ' Insurance code (column 2) and insured number (column 1) come from the selected row.
            ' Both stay empty when the grid has no rows.
            If spr_List.RowCount > 0 Then
                insCode = CType(spr_List.Rows(spr_List.SelectedRows(0).Index).Cells(2).Value, String)
                riyoshaCode = CType(spr_List.Rows(spr_List.SelectedRows(0).Index).Cells(1).Value, String)
            End If
            promotion.InsuranceCode = insCode
            promotion.RiyousyaCode = riyoshaCode
            userLedgerControl.Show(Me.Owner, promotion, Me)
        End Sub

        '=========================================================================
        ' 台帳参照モード終了処理
        '=========================================================================
        ''' <summary>
        ''' 台帳参照モードを終了する
        ''' </summary>
        ''' <remarks>前に作成した台帳を消す</remarks>
        Private Sub ReferenceModeClose()

            ' Each ledger window that was ever created is disposed. Opening a ledger from the menu
            ' always calls this first, so at most one window stays open.
            If officeLedgerControl IsNot Nothing Then
                officeLedgerControl.Dispose()
            End If
            If insuranceLedgerControl IsNot Nothing Then
                insuranceLedgerControl.Dispose()
            End If
            If userLedgerControl IsNot Nothing Then
                userLedgerControl.Dispose()
            End If
        End Sub

#End Region

        ''' <summary>
        ''' A single click on a data row selects its first cell, the same as a double-click; header
        ''' clicks (row -1) are ignored.
        ''' </summary>
        Private Sub spr_List_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_List.CellClick
            If e.RowIndex = -1 Then
                Exit Sub
            End If

            Me.spr_List.Rows(e.RowIndex).Cells(0).Selected = True
        End Sub

        ''' <summary>
        ''' Fills the manual item of the help menu each time the menu opens.
        ''' </summary>
        Private Sub ToolStripMenuItem_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem.DropDownOpening
            Hlp.SetFormHelp.SetSubItem(mnu_Manual)
        End Sub


        ''' <summary>
        ''' Lime and bold mark the month label while the month can still be entered. Once the month
        ''' is locked, the label turns light cyan (RGB 192, 255, 255) and uses regular weight.
        ''' </summary>
        Private Sub SetLabelColor()
            If idt_Date.Enabled Then
                lbl_Teikyo.BackColor = System.Drawing.Color.Lime
                lbl_Teikyo.Font = New Font("ＭＳ ゴシック", 9.75!, FontStyle.Bold)
            Else
                lbl_Teikyo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
                lbl_Teikyo.Font = New Font("ＭＳ ゴシック", 9.75!)

            End If
        End Sub

    End Class
End Namespace
