' Code-behind for the form's service-month validation, invoice list loading, reference-window
' menus and grid scroll bars. When the month passes validation, ServiceMonth_check calls
' SendFlieCheck, which may ask for confirmation before DoCreation2 loads both invoice grids.
' DoCreation2 first locks the search groups, lists and buttons, fills the lists, then unlocks them
' in a set order. The three menu handlers share the promotion field and the reference-window
' fields, and each one closes all earlier windows through ReferenceModeClose. The scroll-bar
' helpers keep each grid's vertical bar visible by re-showing it whenever the grid hides it.
Imports UI.Common
Imports UI.Util
Imports UI.UIInfoManager
Imports UI.UIUtility
Imports Util.Logger
Imports Util.DataIOUtil
Imports Business.Common
Imports Business.Benefit.TO

Namespace UI.Benefit
Partial Public Class InvoiceSevenUserListControl
    Inherits System.Windows.Forms.Form
    Implements IMenuClosingHandler

#Region "Fields"

    ''' <summary>
    ''' テキストボックスが入力されているか検索条件テキストボックスフォーカスアウトし検証
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ServiceMonth_check()

        ' A validator that fails throws InvalidDataException, so the later checks and the loading
        ' steps run only when every earlier check has passed.
        Try
            Call UI.UIDataValidator.CheckRequire(Me.idt_ServiceMonth)
            Call UI.UIDataValidator.ChackDayOfFuture(Idt_ServiceMonth)
            Call UI.UIDataValidator.ChackDayOfMinYearsFormer(Idt_ServiceMonth)

            Dim ctrlFact As New Controller.Benefit.DataController()
            Dim opt As Business.Ledger.MOffice.TO.Office = ctrlFact.GetLoginOffice()
            ' The Japanese-era month in the input is converted to a Western yyyyMM value before it
            ' is passed to the controller.
            Dim invoiceList As System.Collections.IList = ctrlFact.GetAvailableInvoicesSevenStyleInfo(Util.DateUtil.ToDominicalMonth(Idt_ServiceMonth.JapaneseDate))
            Dim invoiceKubun As String() = New String(0) {}
            'テキストボックスフォーカスアウトし事業所情報を検証
            If invoiceList.Count < 1 Then
                ' With no invoices available for the month, nothing is loaded and the focus goes
                ' back to the month input.
                Idt_ServiceMonth.ComboColor = Color.White
                Idt_ServiceMonth.Focus()
            Else
                ' The order matters here. The care-manager check can still throw, and it must pass
                ' before the month is applied and the lists are built.
                InvoiceSevenDataValidator.CheckExistCareManager(Util.DateUtil.ToDominicalMonth(Idt_ServiceMonth.JapaneseDate), serviceKindCode)
                DoSetServiceMonth()

                SendFlieCheck()
            End If
        Catch e As InvalidDataException
            ' Any validation failure, including one from CheckExistCareManager, resets the input
            ' colour and returns focus without loading anything.
            Idt_ServiceMonth.ComboColor = Color.White
            Idt_ServiceMonth.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' 送信ファイル出力チェック
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SendFlieCheck()

        Dim OfficeFact As New Controller.Benefit.DataController()
        Dim OfficeInfo As Business.Ledger.MOffice.TO.Office = OfficeFact.GetLoginOffice()
        Dim ClaimYear As Business.Sender.ClaimYearInfo = Business.Sender.ClaimYearInfo.GetInstance()
        Dim ClaimYearTo As Business.Sender.TO.ClaimYear
        Dim workDate As Date
        Dim workStr As String = String.Empty

        ' Characters 6–7 of yyyyMMdd are the day of the month, and both sides are two-digit
        ' zero-padded strings, so the text comparison works like a numeric one. For example, day
        ' 25 compares greater than "20" and uses next month, while day 20 does not and uses the
        ' current month.
        If Now.ToString("yyyyMMdd").Substring(6, 2) > "20" Then
            workDate = Now.AddMonths(1)
        Else
            workDate = Now
        End If
        Dim messageArgs(0) As String
        workStr = workDate.ToString("yyyyMM")

        ' When this lookup returns an entry, a claim already exists for the chosen service month
        ' and the computed target month, and the user is asked before the data is built.
        ClaimYearTo = ClaimYear.FindSevenClaimYearInfo(OfficeInfo, Me.idt_ServiceMonth.DominicalDate, workStr, "7111")
        messageArgs(0) = Util.DateUtil.ToJapaneseMonth(workStr)

        If Not ClaimYearTo Is Nothing Then
            '7様式一覧チェック               
            If MessageBoxViewer.ShowDialog("QKC073", messageArgs) <> System.Windows.Forms.DialogResult.No Then
                Call DoCreation2()
            End If
        Else
            ' With no existing entry, the data is built with no confirmation step.
            Call DoCreation2()
        End If

    End Sub

    ''' <summary>
    ''' 生成ボタン
    ''' </summary>
    ''' <remarks>請求キーに対象する請求データ作成　請求額一覧既存データ削除</remarks>
    Private Sub DoCreation2()

        '処理中フラグ

        editting = True

        ' The wait form is created outside the Try so that the Finally block can always close it,
        ' including when loading throws.
        Dim waitForm As WaitingForm = New WaitingForm()
        Try

            '特定事業所の金額文言を変更するか？
            If CInt(idt_ServiceMonth.DominicalDate.Replace(" ", String.Empty)) < 202104 Then
                lbl_TtjgskytType123.Text = "特定事業所加算ⅠⅡⅢ"
                lbl_TtjgskytType.Text = "特定事業所加算Ⅳ"
            Else
                lbl_TtjgskytType123.Text = "特定事業所加算"
                lbl_TtjgskytType.Text = "特定事業所医療介護連携加算"
            End If

            waitForm.Show()
            ' DoEvents lets the wait form paint before the long synchronous load begins on the UI
            ' thread.
            System.Windows.Forms.Application.DoEvents()

            ''事業所検索グループ
            Call SetControlToOfficeSearchGroup(2)
            ''利用者検索グループ
            Call SetControlToUserSearchGroup(2)
            '請求対象利用者リスト
            Call SetControlToBeforeInvoiceSevenList(0)

            '未発行一覧 未送信請求額一覧
            Call SetControlToAfterInvoiceSevenList(0)
            '入力ボタン
            Call SetControlToInputBtn(False)
            '参照ボタン
            Call SetControlToReferenceBtn(False)
            'コミットボタン
            Call SetControlToCommitBtn(False)

            ' The result flag is set after the controls are locked and before the lists are
            ' filled.
            resultInvoiceSeven = True

            ''請求対象利用者リスト
            Call SetDataToBeforeInvoceSevenList()
            ''未発行一覧 未送信請求額一覧
            Call SetUntransmissonInvoiceSevenInfoDataToAfterInvoceSevenList()

            ''利用者検索グループ
            Call SetControlToUserSearchGroup(0)
            ''事業所検索グループ
            Call SetControlToOfficeSearchGroup(1)
            '未発行一覧 未送信請求額一覧
            Call SetControlToAfterInvoiceSevenList(1)

            ' The display selector is reset to its first entry after reloading, before the count
            ' titles are refreshed.
            icmb_Hyoji.SelectedIndex = 0

            Call SetDataToCountTitle()

            '事業所請求管理タブ選択処理
            SetControlToTabInvoceSevenBefore(True)

            ' The After grid gets its initial selection before the reference button is re-enabled,
            ' so that a later menu action has a selected row to read.
            Call SetSheetViewAddSelection(spr_AfterInvoiceSeven, 0)
            '参照ボタン
            Call SetControlToReferenceBtn(True)

            'タブの切り替え
            Call tab_InvoiceSevenSelected(0)

            'スプレッドスクロール設定
            Call spr_BeforeInvoiceSeven_ScrollBar_Load(Me.spr_BeforeInvoiceSeven)
            ' The scroll bars are refreshed last because the After grid's enable decision depends
            ' on the row count loaded above.
            Call spr_AfterInvoiceSeven_ScrollBar_Load(Me.spr_AfterInvoiceSeven)


        Catch ex As Exception
            LogUtil.WriteLog(ex, Nothing)
            ' The original exception is logged with its stack, and then only its message is
            ' carried on in BusinessException.
            Throw New Business.BusinessException(ex.Message, Nothing)

        Finally
            waitForm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' 処理対象選択時イベント
    ''' </summary>
    ''' <param name="observer"></param>
    ''' <remarks></remarks>
    Public Overloads Sub Show(ByVal observer As IUIObserver)
        ' The observer is registered before the form is shown, so it is already attached when the
        ' form starts raising notifications.
        Me.observable.AddObserver(observer)
        MyBase.Show()
    End Sub

    ''' <summary>
    ''' メニューバー[事業所台帳]クリック時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnu_OfficeLedgerControl_Click(
            ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles mnu_OfficeLedgerControl.Click
        ' Every open reference window is disposed first, so opening one closes any other reference
        ' window this form opened.
        Call ReferenceModeClose()
        Me.ToolStripMenuItem.DropDown.Close()
        Me.officeLedgerControl = New Ledger.OfficeLedgerControl()

        Me.promotion = New CommonInfo()
        Me.promotion.IsReference = True
        'ログインＩＤ
        Dim ctrlFact As New Controller.Benefit.DataController()

        Dim loginOffice As Business.Ledger.MOffice.TO.Office = ctrlFact.GetLoginOffice()
        ' The office ledger opens in reference mode on the logged-in office's number.
        Me.promotion.JigyoshoNo = loginOffice.GetOfficeNo()

        Me.officeLedgerControl.Show(Me.Owner, Me.promotion, Me)

    End Sub

    ''' <summary>
    ''' メニューバー[利用者台帳]クリック時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnu_UserLedgerForm_Click(
            ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles mnu_UserLedgerForm.Click

        Call ReferenceModeClose()
        Me.ToolStripMenuItem.DropDown.Close()
        Me.userLedgerControl = New Ledger.UserLedgerControl()

        Me.promotion = New CommonInfo()
        Me.promotion.IsReference = True
        '遷移
        If tab_InvoiceSeven.SelectedIndex = 0 Then
            '利用者番号,保険者番号セット
            If spr_BeforeInvoiceSeven.RowCount > 0 Then
                If spr_BeforeInvoiceSeven.SelectedRows.Count > 0 Then
                    Me.promotion.RiyousyaCode = spr_BeforeInvoiceSeven.Rows(spr_BeforeInvoiceSeven.SelectedRows(0).Index).Cells(2).Value.ToString()
                    Me.promotion.InsuranceCode = spr_BeforeInvoiceSeven.Rows(spr_BeforeInvoiceSeven.SelectedRows(0).Index).Cells(3).Value.ToString()
                End If
            End If
        Else
            '利用者番号,保険者番号セット
            If spr_AfterInvoiceSeven.RowCount > 0 Then
                If spr_AfterInvoiceSeven.SelectedRows.Count > 0 Then
                    Me.promotion.RiyousyaCode = spr_AfterInvoiceSeven.Rows(spr_AfterInvoiceSeven.SelectedRows(0).Index).Cells(1).Value.ToString()
                    Me.promotion.InsuranceCode = spr_AfterInvoiceSeven.Rows(spr_AfterInvoiceSeven.SelectedRows(0).Index).Cells(2).Value.ToString()
                End If
            End If
        End If
        Me.userLedgerControl.Show(Me.Owner, Me.promotion, Me)

    End Sub

    ''' <summary>
    ''' メニューバー[サービス名称マスタ]クリック時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnu_ServiceMasterControl_Click(
            ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles mnu_ServiceMasterControl.Click

        Call ReferenceModeClose()
        Me.ToolStripMenuItem.DropDown.Close()
        Me.serviceMasterControl = New SCR.ServiceMasterControl()

        Me.promotion = New CommonInfo()
        Me.promotion.IsReference = True
        Me.serviceMasterControl.Show(Me.Owner, Me.promotion, Me)

    End Sub

    ''' <summary>
    ''' Disposes whichever reference windows were created. The fields still point to the disposed
    ''' objects afterwards, and each menu handler replaces its own field with a new instance.
    ''' </summary>
    Private Sub ReferenceModeClose()
        If Me.officeLedgerControl IsNot Nothing Then
            Me.officeLedgerControl.Dispose()
        End If

        If Me.userLedgerControl IsNot Nothing Then
            Me.userLedgerControl.Dispose()
        End If

        If Me.serviceMasterControl IsNot Nothing Then
            Me.serviceMasterControl.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' スプレッドのスクロールバーがtrueに変わった時の処理
    ''' </summary>
    ''' <param name="datagrid"></param>
    ''' <remarks></remarks>
    Private Sub spr_BeforeInvoiceSeven_ScrollBar_Load(ByVal datagrid As DataGridView)
        ' Mono の DataGridView は描画のたびにスクロールバーを隠すため、表示し直すと描画が終わらない。
        If Type.GetType("Mono.Runtime") IsNot Nothing Then Exit Sub


        ' Only the first VScrollBar among the grid's child controls is taken. If there is none,
        ' nothing is hooked up.
        For Each cnt As Control In datagrid.Controls

            If TypeOf cnt Is VScrollBar Then

                'スプレッドの一覧にスクロールバーにイベントを追加
                Me.spr_BeforeInvoiceSevenVsBar = DirectCast(cnt, VScrollBar)

                ' The handler is removed and then added again so that it stays attached exactly
                ' once when this method runs again after each reload.
                RemoveHandler spr_BeforeInvoiceSevenVsBar.VisibleChanged _
                        , New EventHandler(AddressOf spr_BeforeInvoiceSeven_VsBar_VisibleChanged)

                AddHandler spr_BeforeInvoiceSevenVsBar.VisibleChanged _
                        , New EventHandler(AddressOf spr_BeforeInvoiceSeven_VsBar_VisibleChanged)

                ' Setting Visible triggers the handler just attached, and the handler re-shows the
                ' bar if the grid later hides it.
                Me.spr_BeforeInvoiceSevenVsBar.Visible = True

                Exit For
            End If
        Next cnt

    End Sub

    ''' <summary>
    ''' スクロールバーに変更不可能なように取得’外からスクロールバーを操作不可能にする
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub spr_BeforeInvoiceSeven_VsBar_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs)

        ' The handler detaches itself while it changes the bar, so that Show() below does not
        ' re-enter it, and it reattaches at the end.
        RemoveHandler spr_BeforeInvoiceSevenVsBar.VisibleChanged _
                , New EventHandler(AddressOf spr_BeforeInvoiceSeven_VsBar_VisibleChanged)

        If Me.spr_BeforeInvoiceSevenVsBar.Visible = False Then

            Dim intVsBarWidth As Integer = 2

            'スクロールが外されている場合（つまりスクロールしない場合）
            Dim vRect As Rectangle = Me.spr_BeforeInvoiceSeven.ClientRectangle

            ' The bar is pinned inside the grid's right edge with 1 px margins. For example, a
            ' 400×300 client area and a 17 px bar give location (382, 1) and size 17×298.
            Me.spr_BeforeInvoiceSevenVsBar.Location = New Point(vRect.Width - Me.spr_BeforeInvoiceSevenVsBar.Width - 1, 1)
            Me.spr_BeforeInvoiceSevenVsBar.Size = New Size(Me.spr_BeforeInvoiceSevenVsBar.Width, vRect.Height - intVsBarWidth)

            '外してスクロールバーが消えた分だけ左詰めしたり、上に詰めたりする
            '微調整が必要となる
            Me.spr_BeforeInvoiceSevenVsBar.Show()
        End If

        AddHandler spr_BeforeInvoiceSevenVsBar.VisibleChanged _
                , New EventHandler(AddressOf spr_BeforeInvoiceSeven_VsBar_VisibleChanged)
    End Sub

    ''' <summary>
    ''' スプレッドのスクロールバーがtrueに変わった時の処理
    ''' </summary>
    ''' <param name="datagrid"></param>
    ''' <remarks></remarks>
    Private Sub spr_AfterInvoiceSeven_ScrollBar_Load(ByVal datagrid As DataGridView)
        ' Mono の DataGridView は描画のたびにスクロールバーを隠すため、表示し直すと描画が終わらない。
        If Type.GetType("Mono.Runtime") IsNot Nothing Then Exit Sub


        For Each cnt As Control In datagrid.Controls

            If TypeOf cnt Is VScrollBar Then

                'スプレッドの一覧にスクロールバーにイベントを追加
                Me.spr_AfterInvoiceSevenVsBar = DirectCast(cnt, VScrollBar)

                '無事挿入されればOK
                RemoveHandler spr_AfterInvoiceSevenVsBar.VisibleChanged _
                        , New EventHandler(AddressOf spr_AfterInvoiceSeven_VsBar_VisibleChanged)

                AddHandler spr_AfterInvoiceSevenVsBar.VisibleChanged _
                        , New EventHandler(AddressOf spr_AfterInvoiceSeven_VsBar_VisibleChanged)

                'スクロールバーが有効かのチェックを行い
                'スプレッドのデータ件数（Row）が<一覧の表示件数より多ければ、スクロールバーの表示と有効を行う
                If Me.spr_AfterInvoiceSeven.RowCount <= 0 OrElse _
                        (Me.spr_AfterInvoiceSeven.RowCount <= Int((Me.spr_AfterInvoiceSeven.Height - spr_AfterInvoiceSeven.ColumnHeadersHeight) / Me.spr_AfterInvoiceSeven.Rows(0).Height)) Then
                    Me.spr_AfterInvoiceSevenVsBar.Visible = True
                    Me.spr_AfterInvoiceSevenVsBar.Enabled = False

                Else
                    Me.spr_AfterInvoiceSevenVsBar.Visible = True
                    Me.spr_AfterInvoiceSevenVsBar.Enabled = True
                End If

                Exit For
            End If
        Next cnt

    End Sub

    ''' <summary>
    ''' スクロールバーに変更不可能なように取得’外からスクロールバーを操作不可能にする
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub spr_AfterInvoiceSeven_VsBar_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Same re-entry guard and pinned layout as the Before grid's handler.
        RemoveHandler spr_AfterInvoiceSevenVsBar.VisibleChanged _
                , New EventHandler(AddressOf spr_AfterInvoiceSeven_VsBar_VisibleChanged)

        If Me.spr_AfterInvoiceSevenVsBar.Visible = False Then
            Dim intVsBarWidth As Integer = 2

            'スクロールが外されている場合（つまりスクロールしない場合）
            Dim vRect As Rectangle = Me.spr_AfterInvoiceSeven.ClientRectangle

            Me.spr_AfterInvoiceSevenVsBar.Location = New Point(vRect.Width - Me.spr_AfterInvoiceSevenVsBar.Width - 1, 1)
            Me.spr_AfterInvoiceSevenVsBar.Size = New Size(Me.spr_AfterInvoiceSevenVsBar.Width, vRect.Height - intVsBarWidth)

            '外してスクロールバーが消えた分だけ左詰めしたり、上に詰めたりする
            '微調整が必要となる
            Me.spr_AfterInvoiceSevenVsBar.Show()
        End If

        AddHandler spr_AfterInvoiceSevenVsBar.VisibleChanged _
            , New EventHandler(AddressOf spr_AfterInvoiceSeven_VsBar_VisibleChanged)
    End Sub


    ''' <summary>
    ''' スプレッドに連番を表示
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub spr_BeforeInvoiceSeven_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles spr_BeforeInvoiceSeven.RowPostPaint
        '描画枠を取得
        Dim _strBounds As Rectangle = New Rectangle(e.RowBounds.Location.X, e.RowBounds.Location.Y + 4, Me.spr_BeforeInvoiceSeven.RowHeadersWidth, e.RowBounds.Height)

        'フォント色を作成
        Dim _strColor As Color
        If Me.spr_BeforeInvoiceSeven.Enabled = True Then
            _strColor = Color.Black
        Else
            _strColor = Color.Gray
        End If

        'テキストを描画
        TextRenderer.DrawText(e.Graphics, (e.RowIndex + 1).ToString(), Me.spr_BeforeInvoiceSeven.DefaultCellStyle.Font, _strBounds, _strColor, TextFormatFlags.Right)
    End Sub

#End Region


End Class
End Namespace
