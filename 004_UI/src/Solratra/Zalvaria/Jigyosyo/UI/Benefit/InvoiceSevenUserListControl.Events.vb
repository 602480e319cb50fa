' Handles the events of a user control that lists users for a selected service month and invoice
' kind. The toolbar, buttons, drop-downs, two spreadsheets and tab control each pass control to
' Do* routines and SetControlTo* helpers. offerService.GetOffer picks the print and reference
' variant, and it also picks which drop-downs are paired. The control keeps shared state across
' events: the sort column and direction, the remembered active row of the list of users without
' invoices, the editing flag, and flags that gate tab selection and the Delete button. At load
' time the control starts in its initial mode. The service month must pass validation before
' DoSetServiceMonth runs, and Reset reopens it for input.
Imports GrapeCity.Win.Editors

Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO.InvoiceSevenOfferService
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.Logic
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO
Imports Solratra.Zalvaria.Jigyosyo.Data.Benefit.TO

Imports Solratra.Zalvaria.Jigyosyo.Controller.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Util
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports GrapeCity.Win.Containers


Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
Partial Public Class InvoiceSevenUserListControl
    Inherits System.Windows.Forms.UserControl
    Implements IMenuClosingHandler


#Region "コンストラクタ"
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="observer">観察者</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal observer As IUIObserver)
        ' MyClass.New calls this class's own parameterless constructor, so the control's designer
        ' setup runs before the observer is added to observable.
        MyClass.New()

        'オブザーバーを登録
        Me.observable.AddObserver(observer)
    End Sub
#End Region

#Region " Windows フォーム デザイナで生成されたコード "


    ''' <summary>
    ''' [ロード]イベントハンドラ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub InvoiceSevenUserListControl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'ガイダンスを表示
        SetGuide()
        'サービス提供年月の初期値をヘルパーから取得する
        SetDataToServiceMonthGroup()

        'コントロールの設定
        SetControlToServiceMonthGroup(0)
        ' These group setters receive a bare 0, not a named ControlMode value, so the branch they
        ' take depends on which constant equals 0.
        SetControlToOfficeSearchGroup(0)
        SetControlToUserSearchGroup(Constant.ControlMode.MODE_Init)
        SetControlToBeforeInvoiceSevenList(Constant.ControlMode.MODE_Init)
        SetControlToAfterInvoiceSevenList(Constant.ControlMode.MODE_Init)
        SetControlToToolbar(Constant.ControlMode.MODE_Init)
        ' The Input, Reference and Commit buttons start disabled and are enabled later by other
        ' routines as the user makes progress.
        SetControlToInputBtn(False)
        SetControlToReferenceBtn(False)
        SetControlToCommitBtn(False)
        'タブの設定
        tab_LeftSelected(1)

        'ACtiveControl＝サービス提供年月
        Me.ActiveControl = idt_ServiceMonth
    End Sub
#End Region


    ''' <summary>
    ''' ツールバーボタン押下時イベントハンドラを行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tlb_Menu_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlb_Menu.ButtonClick

        ' The position of the clicked button in tlb_Menu.Buttons selects the action. Only indices
        ' 0, 2, 4, 6, 8 and 10 are handled, so a click at any other index does nothing.
        Select Case tlb_Menu.Buttons.IndexOf(e.Button)
            'btn_Return
            Case 0
                DoReturn()
                'btn_New
            Case 2
                DoCreation()
                'btn_Open
            Case 4
                DoOpen()
                'btn_Delete
            Case 6
                DoDelete()
                'btn_Print
            Case 8
                ' Six offer kinds use the second print routine and every other offer uses DoPrint.
                ' Because Or does not short-circuit, GetOffer is called once for each comparison.
                ' The same six-kind list appears in the batch print, reference and double-click
                ' handlers, so all copies must change together.
                If offerService.GetOffer = InvoiceSevenService.NINTEI_KYOUTAKU Or _
                    offerService.GetOffer = InvoiceSevenService.NINTEI_KODO_KYOTAKU_RYOYOUKANRI Or _
                    offerService.GetOffer = InvoiceSevenService.NINTEI_YOBOU_KYOUTAKU Or _
                    offerService.GetOffer = InvoiceSevenService.NINTEI_GENKAI_KYOUKI Or _
                    offerService.GetOffer = InvoiceSevenService.NINTEI_HOUMON_KANGO Or _
                    offerService.GetOffer = InvoiceSevenService.NINTEI_YOBOU_HOUMON_KANGO Then
                    DoPrint2()
                Else
                    DoPrint()
                End If

            Case 10
                ' Batch print uses the same six-kind split as the single print above: those kinds
                ' go to DoBatchPrint2, and all others go to DoBatchPrint.
                If offerService.GetOffer = InvoiceSevenService.NINTEI_KYOUTAKU Or _
                    offerService.GetOffer = InvoiceSevenService.NINTEI_KODO_KYOTAKU_RYOYOUKANRI Or _
                    offerService.GetOffer = InvoiceSevenService.NINTEI_YOBOU_KYOUTAKU Or _
                    offerService.GetOffer = InvoiceSevenService.NINTEI_GENKAI_KYOUKI Or _
                    offerService.GetOffer = InvoiceSevenService.NINTEI_HOUMON_KANGO Or _
                    offerService.GetOffer = InvoiceSevenService.NINTEI_YOBOU_HOUMON_KANGO Then
                    DoBatchPrint2()
                Else
                    DoBatchPrint()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' サービス提供年月設定ボタンを押下した場合のイベントハンドラを行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_SetServiceMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_SetServiceMonth.Click

        '入力チェック
        Try
            ' The checks run in order, and the first one that fails throws InvalidDataException,
            ' which skips every later check and DoSetServiceMonth. Exceptions of any other type
            ' are not caught here.
            UIDataValidator.CheckRequire(idt_ServiceMonth) '必須チェック
            UIDataValidator.ChackDayOfFuture(idt_ServiceMonth) '未来日に入力されてないかチェック
            UIDataValidator.ChackDayOfMinYearsFormer(idt_ServiceMonth) ' 5年以上前でないかチェック
            Dim work As DateTime = idt_ServiceMonth.Value
            InvoiceSevenDataValidator.CheckExistCareManager(DateUtil.ToDominicalMonth(work))
            '4/21 【バグ】得意技能が1覧に表示されないという現象が発生したので追加
            Dim dc As New DataController
            ' This loads the benefit style rows available for the month. An empty result is
            ' rejected here, so the list is never set up for a month that has no selectable
            ' entries.
            Dim benefitInfo As IList = dc.GetAvailableBenefitStyleInfo(DateUtil.ToDominicalMonth(idt_ServiceMonth.Value))
            '一覧から得意技能を選択した際に0件となると後で問題が発生するため追加します
            If benefitInfo.Count < 1 Then
                ' The exception carries idt_ServiceMonth together with code N062; the catch block
                ' below uses only the code.
                Throw New InvalidDataException("N062", idt_ServiceMonth)
            End If
            work = idt_ServiceMonth.Value
            ' The area style check is the last gate before the month is applied.
            InvoiceSevenDataValidator.CheckAreaStyle(DateUtil.ToDominicalMonth(work))
            'サービス提供年月の設定を行う
            DoSetServiceMonth()
        Catch ex As InvalidDataException
            ' Every failed check is reported the same way: a dialog for the exception's code, then
            ' the month field is tinted pink and focused so the user can correct it.
            MessageBoxViewer.ShowDialog(ex.GetCode)
            idt_ServiceMonth.BackColor = Color.Pink
            idt_ServiceMonth.Focus()
        End Try
    End Sub

    ''' <summary>
    '''  リセットした場合のイベントハンドラを行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_Reset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Reset.Click
        'コントロールにフォーカスの設定がされない為ActiveControlにnullをセットします
        Me.ActiveControl = Nothing
        ' DoReset runs first, then focus returns to the month field, and finally editting is
        ' cleared so the control no longer counts as being edited.
        DoReset()
        idt_ServiceMonth.Focus()
        editting = False

    End Sub

    ''' <summary>
    ''' 事業所を設定するボタンを押下した場合のイベントハンドラを行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_SetOffice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_SetOffice.Click

        '事業所情報を設定する
        DoSetOffice()

    End Sub

    ''' <summary>
    ''' ユーザを設定するボタンを押下した場合のイベントハンドラを行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_SetUser_Click(ByVal sender As Object, _
                                  ByVal e As System.EventArgs) Handles btn_SetUser.Click
        ' DoSetUser does all the work, so this button behaves the same as any other call path into
        ' that routine.
        DoSetUser()
    End Sub

    ''' <summary>
    '''  参照ボタン押下時イベントハンドラを行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_Reference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Reference.Click
        ' Reference follows the same six-kind rule as printing: those kinds open DoReference2, and
        ' all other kinds open DoReference.
        If offerService.GetOffer = InvoiceSevenService.NINTEI_KYOUTAKU Or _
            offerService.GetOffer = InvoiceSevenService.NINTEI_KODO_KYOTAKU_RYOYOUKANRI Or _
            offerService.GetOffer = InvoiceSevenService.NINTEI_YOBOU_KYOUTAKU Or _
            offerService.GetOffer = InvoiceSevenService.NINTEI_GENKAI_KYOUKI Or _
            offerService.GetOffer = InvoiceSevenService.NINTEI_HOUMON_KANGO Or _
            offerService.GetOffer = InvoiceSevenService.NINTEI_YOBOU_HOUMON_KANGO Then
            DoReference2()
        Else
            DoReference()
        End If
    End Sub

    ''' <summary>
    '''  入力ボタン押下時イベントハンドラを行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_Input_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Input.Click

        ' The button and a double-click on the list of users without invoices both call DoInput,
        ' so both paths behave the same.
        DoInput()
    End Sub

    ''' <summary>
    '''  確定ボタン押下時イベントハンドラを行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_Commit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Commit.Click

        ' The Commit button calls only the preprocessing step; the save itself is reached from
        ' DoPreservationPreprocessing.
        DoPreservationPreprocessing()
    End Sub
    ''' <summary>
    ''' 請求名称ドロップダウン選択イベントハンドラを行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub icmb_ManagementStandard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles icmb_ManagementStandard.SelectedIndexChanged
        ' This handler fires when the combo's selection is cleared as well as when it changes, so
        ' a missing item ends it before any index is read.
        If icmb_ManagementStandard.SelectedItem Is Nothing Then
            Return
        End If
        ' For each offer kind, index 0 of this combo maps to value 1 on its partner combo, and any
        ' other index maps to value 2. For example, under the special medical fee kind, choosing
        ' index 2 sets icmb_EachKind with 2.
        If offerService.GetOffer = InvoiceSevenService.NINTEI_YOUKAIGO_TOKUBETSU_RYOUYOU_HI Then
            '要介護・特別療養費の請求の場合
            If icmb_ManagementStandard.SelectedIndex = 0 Then
                SetControlToComboBox(icmb_EachKind, 1)
            Else
                SetControlToComboBox(icmb_EachKind, 2)
            End If
        ElseIf offerService.GetOffer = InvoiceSevenService.NINTEI_YOUKAIGO_KASAN Then
            '要介護・加算の請求の場合
            '閉鎖への移行の場合項目を自動で設定しないための制御
            If icmb_HomeNursingSupportExpense.SelectedIndex = 3 Then
                Exit Sub
            End If
            If icmb_ManagementStandard.SelectedIndex = 0 Then
                ' icmb_FirstTime_SelectedIndexChanged applies the reverse mapping for these offer
                ' kinds, so the two combos are kept paired from either side.
                SetControlToComboBox(icmb_FirstTime, 1)
            Else
                SetControlToComboBox(icmb_FirstTime, 2)
            End If
        ElseIf offerService.GetOffer = InvoiceSevenService.NINTEI_KYOUTAKU Then
            '閉鎖への移行の場合項目を自動で設定しないための制御
            If icmb_HomeNursingSupportExpense.SelectedIndex = 3 Or icmb_HomeNursingSupportExpense.SelectedIndex = 4 Then
                Exit Sub
            End If
            If icmb_ManagementStandard.SelectedIndex = 0 Then
                SetControlToComboBox(icmb_FirstTime, 1)
            Else
                SetControlToComboBox(icmb_FirstTime, 2)
            End If
        ElseIf offerService.GetOffer = InvoiceSevenService.NINTEI_KODO_KYOTAKU_RYOYOUKANRI Then
            '高度医療介護・加算の請求の場合
            '閉鎖への移行の場合項目を自動で設定しないための制御
            If icmb_HomeNursingSupportExpense.SelectedIndex = 3 Or icmb_HomeNursingSupportExpense.SelectedIndex = 4 Then
                Exit Sub
            End If
            If icmb_ManagementStandard.SelectedIndex = 0 Then
                SetControlToComboBox(icmb_FirstTime, 1)
            Else
                SetControlToComboBox(icmb_FirstTime, 2)
            End If
        ElseIf offerService.GetOffer = InvoiceSevenService.NINTEI_HOUMON_KANGO Then
            '訪問看護請求の場合
            '閉鎖への移行の場合項目を自動で設定しないための制御
            If icmb_HomeNursingSupportExpense.SelectedIndex = 3 Or icmb_HomeNursingSupportExpense.SelectedIndex = 4 Or icmb_HomeNursingSupportExpense.SelectedIndex = 5 Then
                Exit Sub
            End If
            If icmb_ManagementStandard.SelectedIndex = 0 Then
                SetControlToComboBox(icmb_FirstTime, 1)
            Else
                SetControlToComboBox(icmb_FirstTime, 2)
            End If
        End If
    End Sub
    ''' <summary>
    ''' 初回月ドロップダウン選択イベントハンドラを行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub icmb_FirstTime_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles icmb_FirstTime.SelectedIndexChanged
        ' The reverse direction maps icmb_FirstTime index 0 to ManagementStandard value 1 and any
        ' other index to 2.
        If icmb_FirstTime.SelectedItem Is Nothing Then
            Return
        End If

        '要介護・加算の請求の場合
        If offerService.GetOffer = InvoiceSevenService.NINTEI_YOUKAIGO_KASAN Or _
           offerService.GetOffer = InvoiceSevenService.NINTEI_KYOUTAKU Or _
           offerService.GetOffer = InvoiceSevenService.NINTEI_KODO_KYOTAKU_RYOYOUKANRI Or _
           offerService.GetOffer = InvoiceSevenService.NINTEI_HOUMON_KANGO Then


            '閉鎖への移行の場合項目を自動で設定しないための制御
            If icmb_HomeNursingSupportExpense.SelectedIndex = 3 Or icmb_HomeNursingSupportExpense.SelectedIndex = 4 Or icmb_HomeNursingSupportExpense.SelectedIndex = 5 Then
                Exit Sub
            End If

            '要介護・加算
            If icmb_FirstTime.SelectedIndex = 0 Then
                SetControlToComboBox(icmb_ManagementStandard, 1)
            Else
                SetControlToComboBox(icmb_ManagementStandard, 2)
            End If
        End If


    End Sub

    ''' <summary>
    ''' 請求区分ドロップダウン選択イベントハンド
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub icmb_EachKind_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles icmb_EachKind.SelectedIndexChanged
        ' This pairing applies only to the special medical fee kind and is the reverse of the
        ' icmb_ManagementStandard branch for that kind. Other offers ignore changes here.
        If icmb_EachKind.SelectedItem Is Nothing Then
            Return
        End If

        If offerService.GetOffer = InvoiceSevenService.NINTEI_YOUKAIGO_TOKUBETSU_RYOUYOU_HI Then
            '要介護・特別療養費の請求の場合
            If icmb_EachKind.SelectedIndex = 0 Then
                SetControlToComboBox(icmb_ManagementStandard, 1)
            Else
                SetControlToComboBox(icmb_ManagementStandard, 2)
            End If
        End If
    End Sub

    ''' <summary>
    '''体制名称ドロップダウン選択イベントハンドをを行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub icmb_TaiinKasan_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles icmb_TaiinKasan.SelectedIndexChanged
        ' Apart from returning early on a cleared selection, this handler makes no further
        ' changes.
        If icmb_TaiinKasan.SelectedItem Is Nothing Then
            Return
        End If
    End Sub

    ''' <summary>
    '''特別地域加算ドロップダウン選択イベントハンドルを行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub icmb_SpecialRegionValue_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles icmb_SpecialRegionValue.SelectedIndexChanged
        ' For the three listed kinds, the special region combo and the small office combo mirror
        ' each other. Index 0 sets the partner to 1, index 1 sets it to 2, and any higher index
        ' leaves the partner unchanged.
        If icmb_SpecialRegionValue.SelectedItem Is Nothing Then
            Return
        End If
        If offerService.GetOffer = InvoiceSevenService.NINTEI_KYOUTAKU Or _
            offerService.GetOffer = InvoiceSevenService.NINTEI_KODO_KYOTAKU_RYOYOUKANRI Or _
            offerService.GetOffer = InvoiceSevenService.NINTEI_HOUMON_KANGO Then


            If icmb_SpecialRegionValue.SelectedIndex = 1 Then
                SetControlToComboBox(icmb_SyokiboOfficeType, 2)
            ElseIf icmb_SpecialRegionValue.SelectedIndex = 0 Then
                SetControlToComboBox(icmb_SyokiboOfficeType, 1)
            End If
        End If

    End Sub
    ''' <summary>
    '''小規模事業所の区分ドロップダウン選択イベントハをを行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub icmb_SyokiboOfficeType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles icmb_SyokiboOfficeType.SelectedIndexChanged
        ' This is the mirror of the special region handler, with the same index mapping: 0 sets 1,
        ' 1 sets 2, and other indices do nothing.
        If icmb_SyokiboOfficeType.SelectedItem Is Nothing Then
            Return
        End If
        If offerService.GetOffer = InvoiceSevenService.NINTEI_KYOUTAKU Or _
            offerService.GetOffer = InvoiceSevenService.NINTEI_KODO_KYOTAKU_RYOYOUKANRI Or _
            offerService.GetOffer = InvoiceSevenService.NINTEI_HOUMON_KANGO Then


            If icmb_SyokiboOfficeType.SelectedIndex = 1 Then
                SetControlToComboBox(icmb_SpecialRegionValue, 2)
            ElseIf icmb_SyokiboOfficeType.SelectedIndex = 0 Then
                SetControlToComboBox(icmb_SpecialRegionValue, 1)
            End If
        End If
    End Sub

#Region "途中のエラーチェック用"
    ''' <summary>
    ''' 編集モードになった時に発生します。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub spr_BeforeInvoiceSeven_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles spr_BeforeInvoiceSeven.EditModeOn
        ' While a checkbox cell is being edited, its editing control reports each check change,
        ' and SetCheckBackColorToBeforeInvoiceSevenList recolors the row right away instead of
        ' waiting for the edit to end.
        Dim fc As FarPoint.Win.FpCheckBox

        'アクティブ行を取得
        Dim activeRow As Integer = spr_BeforeInvoiceSeven.ActiveSheet.ActiveRowIndex
        Dim activeColumn As Integer = spr_BeforeInvoiceSeven.ActiveSheet.ActiveColumnIndex
        Dim activeCellType As CellType.BaseCellType = spr_BeforeInvoiceSeven.ActiveSheet.GetCellType(activeRow, activeColumn)

        ' Only checkbox cells get the extra handler. This guard also keeps the DirectCast below
        ' from receiving an editing control of another type.
        If Not TypeOf activeCellType Is CellType.CheckBoxCellType Then
            Exit Sub
        End If

        fc = DirectCast(spr_BeforeInvoiceSeven.EditingControl, FarPoint.Win.FpCheckBox)
        ' EditModeOff removes this handler from the same editing control. Keeping the pair matched
        ' stops the handler from being attached several times, which would run the recolor once
        ' per extra attachment.
        AddHandler fc.CheckChanged, AddressOf SetCheckBackColorToBeforeInvoiceSevenList
    End Sub
    ''' <summary>
    ''' 編集モードが終了した時に発生します。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub spr_BeforeInvoiceSeven_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles spr_BeforeInvoiceSeven.EditModeOff
        Dim fc As FarPoint.Win.FpCheckBox

        'アクティブ行を取得
        Dim activeRow As Integer = spr_BeforeInvoiceSeven.ActiveSheet.ActiveRowIndex
        Dim activeColumn As Integer = spr_BeforeInvoiceSeven.ActiveSheet.ActiveColumnIndex
        Dim activeCellType As CellType.BaseCellType = spr_BeforeInvoiceSeven.ActiveSheet.GetCellType(activeRow, activeColumn)

        ' This mirrors the guard in EditModeOn, so a handler is removed only from a checkbox
        ' editing control, just as one was only added to such a control.
        If Not TypeOf activeCellType Is CellType.CheckBoxCellType Then
            Exit Sub
        End If

        fc = DirectCast(spr_BeforeInvoiceSeven.EditingControl, FarPoint.Win.FpCheckBox)
        RemoveHandler fc.CheckChanged, AddressOf SetCheckBackColorToBeforeInvoiceSevenList
    End Sub
#End Region


#Region "請求未作成一覧のイベント"
    ''' <summary>
    ''' 請求未作成ユーザの一覧でマウスクリック時のイベントハンドラを行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub spr_BeforeInvoiceSeven_CellClick(ByVal sender As Object, ByVal e As CellClickEventArgs) Handles spr_BeforeInvoiceSeven.CellClick
        ' Row header clicks are cancelled outright.
        If e.RowHeader Then
            e.Cancel = True
            Exit Sub
        End If
        'ユーザが存在しない場合は抜ける
        If spr_BeforeInvoiceSeven_Sheet1.RowCount = 0 Then
            Exit Sub
        End If

        If e.ColumnHeader Then
            '列ヘッダークリック時

            'チェックボックス設定列はソート処理を行わない
            If e.Column = 0 Then
                Exit Sub
            End If

            Dim sheetView As FarPoint.Win.Spread.SheetView

            sheetView = spr_BeforeInvoiceSeven.ActiveSheet
            'ソート対象列が前回と異なっている場合
            If Not Me.beforeSortColumn.Equals(e.Column.ToString()) Then
                ' Clicking the header of column 1 sorts by the values in sheet column 7 instead of
                ' column 1.
                If e.Column = 1 Then
                    '事業所でソートした場合
                    sheetView.SortRows(7, True, False)
                Else
                    sheetView.SortRows(e.Column, True, False)
                End If
                Me.beforeSortColumn = e.Column.ToString()
                beforeSortFlag = False
            ElseIf Me.beforeSortFlag Then
                If e.Column = 1 Then
                    '事業所でソートした場合
                    sheetView.SortRows(7, True, False)
                Else
                    sheetView.SortRows(e.Column, True, False)
                End If
                beforeSortFlag = False
            ElseIf beforeSortFlag = False Then
                If e.Column = 1 Then
                    '事業所でソートした場合
                    sheetView.SortRows(7, False, False)
                Else
                    sheetView.SortRows(e.Column, False, False)
                End If
                beforeSortFlag = True
            End If
            ' After sorting, every cell's back color is cleared and the active row's highlight is
            ' reapplied before the row loop repaints the checked rows.
            spr_BeforeInvoiceSeven_Sheet1.Cells(0, 0, spr_BeforeInvoiceSeven_Sheet1.RowCount - 1, spr_BeforeInvoiceSeven_Sheet1.ColumnCount - 1).BackColor = Nothing
            Dim activeRow As Integer = spr_BeforeInvoiceSeven_Sheet1.ActiveRowIndex
            Call SetSelectBackColorToBeforeInvoiceSevenList(activeRow)
            Dim startColumn As Integer
            Dim endColumn As Integer

            startColumn = 0
            endColumn = spr_BeforeInvoiceSeven_Sheet1.ColumnCount - 1

            Dim c As Integer
            Dim enableFlag As Boolean
            Dim lineColor As Color

            ' Each row is repainted from its checkbox in column 0. Checked rows get alternating
            ' blue shades: rows 0, 2 and so on get (220,230,255), and odd rows get (180,200,255).
            ' Unchecked rows get no color.
            For c = 0 To spr_BeforeInvoiceSeven_Sheet1.RowCount - 1
                enableFlag = False
                '各行にユーザ数を設定していく
                SetDataToBeforeUserCount(spr_BeforeInvoiceSeven_Sheet1.RowCount)
                If CType(spr_BeforeInvoiceSeven_Sheet1.Cells(c, 0).Value, Boolean) Then
                    enableFlag = True
                End If

                ' A row whose column-0 cell already has the color FromArgb(255,199,60) is left
                ' unchanged; the colors are compared through their hash codes.
                If spr_BeforeInvoiceSeven_Sheet1.Cells(c, 0).BackColor.GetHashCode <> System.Drawing.Color.FromArgb(255, 199, 60).GetHashCode Then
                    If enableFlag Then
                        If c Mod 2 = 0 Then
                            lineColor = System.Drawing.Color.FromArgb(220, 230, 255)
                        Else
                            lineColor = System.Drawing.Color.FromArgb(180, 200, 255)
                        End If
                        spr_BeforeInvoiceSeven_Sheet1.Cells(c, startColumn, c, endColumn).BackColor = lineColor
                    Else
                        spr_BeforeInvoiceSeven_Sheet1.Cells(c, startColumn, c, endColumn).BackColor = Nothing
                    End If
                End If
            Next

            Exit Sub

        End If
        ' An ordinary cell click highlights the clicked row and stores its index in
        ' beforeInvoiceSevenActiveRow, which other routines use as the current row.
        SetSelectBackColorToBeforeInvoiceSevenList(e.Row)
        beforeInvoiceSevenActiveRow = e.Row
    End Sub

    ''' <summary>
    ''' キーボードを押下した場合のイベントハンドラを行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub spr_BeforeInvoiceSeven_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles spr_BeforeInvoiceSeven.KeyDown
        'CTRL+V
        If e.Control AndAlso e.KeyCode = System.Windows.Forms.Keys.V Then
            ' Ctrl+V is marked handled so that nothing can be pasted into the list.
            e.Handled = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' 請求未作成ユーザの一覧でマウスダブルクリック時のイベントハンドラを行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub spr_BeforeInvoiceSeven_CellDoubleClick(ByVal sender As Object, ByVal e As CellClickEventArgs) Handles spr_BeforeInvoiceSeven.CellDoubleClick
        ' Header double-clicks are ignored, and the double-click does nothing unless the Input
        ' button is enabled, so the action is available only when the button is.
        If e.ColumnHeader Then
            Exit Sub
        ElseIf e.RowHeader Then
            Exit Sub
        ElseIf btn_Input.Enabled = False Then
            Exit Sub
        End If

        DoInput()
        ' Cancelling stops the grid's own double-click handling from running after DoInput.
        e.Cancel = True

    End Sub
    ''' <summary>
    ''' キーボードを離した時、背景色をセットする
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub spr_BeforeInvoiceSeven_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles spr_BeforeInvoiceSeven.KeyUp
        ' Rows can be changed with the keyboard, so the highlight and the stored active row are
        ' refreshed on each key release, just as they are on a click.
        Dim activeRow As Integer = spr_BeforeInvoiceSeven.ActiveSheet.ActiveRowIndex
        Call SetSelectBackColorToBeforeInvoiceSevenList(activeRow)
        beforeInvoiceSevenActiveRow = activeRow

    End Sub

#End Region

    ''' <summary>
    ''' 請求済み一覧ユーザ情報を選択時マウスダブルクリックイベントハンドラを行う
    ''' </summary>
    ''' <param name="sender">dg_AfterNinteiKihon</param>
    ''' <param name="e">CellClickEventArgs</param>
    ''' <remarks></remarks>
    Private Sub spr_AfterInvoiceSeven_CellDoubleClick(ByVal sender As Object, ByVal e As CellClickEventArgs) Handles spr_AfterInvoiceSeven.CellDoubleClick


        ' Only column-header double-clicks and a disabled Reference button stop this handler, so
        ' it follows the same gate as the button.
        If e.ColumnHeader Then
            Exit Sub
            'btn_Reference
        ElseIf btn_Reference.Enabled = False Then
            Exit Sub
        End If

        If offerService.GetOffer = InvoiceSevenService.NINTEI_KYOUTAKU Or _
            offerService.GetOffer = InvoiceSevenService.NINTEI_KODO_KYOTAKU_RYOYOUKANRI Or _
            offerService.GetOffer = InvoiceSevenService.NINTEI_YOBOU_KYOUTAKU Or _
            offerService.GetOffer = InvoiceSevenService.NINTEI_GENKAI_KYOUKI Or _
            offerService.GetOffer = InvoiceSevenService.NINTEI_HOUMON_KANGO Or _
            offerService.GetOffer = InvoiceSevenService.NINTEI_YOBOU_HOUMON_KANGO Then
            DoReference2()
        Else
            DoReference()
        End If


        ' The grid's own double-click handling is cancelled after the reference screen opens.
        e.Cancel = True

    End Sub


    ''' <summary>
    ''' 事業所分担管理画面を選択イベントハンドラを行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tab_InvoiceSeven_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tab_InvoiceSeven.SelectedIndexChanged
        DoInvoiceSevenTabSelectedIndexChanged()
    End Sub

    ''' <summary>
    ''' 請求未作成一覧タブが選択できる状態か設定する
    ''' </summary>
    ''' <param name="sender">tab_Care</param>
    ''' <param name="e">TabControlCancelEventArgs</param>
    ''' <remarks></remarks>
    Private Sub tab_InvoiceSeven_Selecting(ByVal sender As Object, ByVal e As GrapeCity.Win.Containers.TabControlCancelEventArgs) Handles tab_InvoiceSeven.Selecting

        'タブバー非活性の状態で、まだウィザードが動作している場合
        If tabBeforeDispMode = False AndAlso e.TabPageIndex = 0 Then
            e.Cancel = True
        Else
            e.Cancel = False
        End If

    End Sub

    ''' <summary>自動ソート時のイベント</summary>
    ''' <param name="sender">spr_UnConfirmed_Sheet1</param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub spr_BeforeInvoiceSeven_AutoSortedColumn(ByVal sender As Object, ByVal e As AutoSortedColumnEventArgs) Handles spr_BeforeInvoiceSeven.AutoSortedColumn

        ' After the grid's built-in sort, the colors tied to the old row order are cleared, and
        ' the highlight and stored active row are reset to the sheet's active row.
        spr_BeforeInvoiceSeven_Sheet1.Cells(0, 0, e.Sheet.RowCount - 1, e.Sheet.ColumnCount - 1).BackColor = Nothing

        '選択中の行に色付け
        SetSelectBackColorToBeforeInvoiceSevenList(e.Sheet.ActiveRowIndex)

        beforeInvoiceSevenActiveRow = e.Sheet.ActiveRowIndex

    End Sub

    ''' <summary>
    ''' ツールバーのコントロール制御を行う関数です。
    ''' </summary>
    ''' <param name="mode">Constant.ControlMode</param>
    ''' <remarks></remarks>
    Private Sub SetControlToToolbar(ByVal mode As Short)
        ' Only the Init and Input modes are handled, and a mode other than those two leaves every
        ' button as it was. Init disables all five buttons, while Input enables only New and Open.
        Select Case mode
            Case Constant.ControlMode.MODE_Init
                '初期状態
                Me.tlb_btn_New.Enabled = False
                Me.tlb_btn_Open.Enabled = False
                Me.tlb_btn_Delete.Enabled = False
                Me.tlb_btn_Print.Enabled = False
                Me.tlb_btn_BatchPrint.Enabled = False
            Case Constant.ControlMode.MODE_Input
                '利用者入力状態
                Me.tlb_btn_New.Enabled = True
                Me.tlb_btn_Open.Enabled = True
                Me.tlb_btn_Delete.Enabled = False
                Me.tlb_btn_Print.Enabled = False
                Me.tlb_btn_BatchPrint.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' 選択されている請求情報内容に応じて、ツールバーのボタン制御を行う関数です
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetControlToToolbarBySpreadActiveRow()
        ' An empty list of users with invoices falls back to Input mode. With rows and a valid
        ' active row, Print and Batch Print are always enabled and Delete follows
        ' resultInvoiceSeven. New and Open are left as they are, and if no row is active nothing
        ' changes.
        If spr_AfterInvoiceSeven.ActiveSheet.RowCount <= 0 Then
            SetControlToToolbar(Constant.ControlMode.MODE_Input)
        ElseIf spr_AfterInvoiceSeven_Sheet1.RowCount > 0 AndAlso spr_AfterInvoiceSeven_Sheet1.ActiveRowIndex >= 0 Then
            If Me.resultInvoiceSeven Then
                Me.tlb_btn_Delete.Enabled = True
                Me.tlb_btn_Print.Enabled = True
                Me.tlb_btn_BatchPrint.Enabled = True
            Else
                Me.tlb_btn_Delete.Enabled = False
                Me.tlb_btn_Print.Enabled = True
                Me.tlb_btn_BatchPrint.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' サービス提供年IMコントロール編集モードを制御する
    ''' </summary>
    ''' <param name="mode">Integer</param>
    ''' <remarks></remarks>
    Private Sub SetControlToServiceMonthGroup(ByVal mode As Short)

        ' The two modes are opposites. Init unlocks the month and its Set button, disables Reset
        ' and focuses the month field, while Input locks the month in and enables Reset.
        Select Case mode
            Case Constant.ControlMode.MODE_Init
                'サービス提供年月設定前
                idt_ServiceMonth.Enabled = True
                btn_SetServiceMonth.Enabled = True
                btn_Reset.Enabled = False
                idt_ServiceMonth.Focus()
            Case Constant.ControlMode.MODE_Input
                'サービス提供年月設定後
                idt_ServiceMonth.Enabled = False
                btn_SetServiceMonth.Enabled = False
                btn_Reset.Enabled = True
        End Select


    End Sub

End Class
End Namespace
