' Wires up the form's event handlers. Load puts the controls in their starting state, sets the
' title and help menu, stores the scroll bars of the two invoice grids and focuses the
' service-month input. Toolbar clicks are routed by button index to the Do routines. The set
' buttons first check their input and then call DoSetServiceMonth or DoSetServiceCode. Check
' failures arrive as InvalidDataException, are shown through MessageBoxViewer, and leave the focus
' on the control at fault.
Imports Business.Benefit

Namespace UI.Benefit
Partial Public Class InvoiceSevenSOUserListControl
    Inherits System.Windows.Forms.Form
    Implements IMenuClosingHandler

#Region "変数"

    '退避スクロールバー
#End Region

#Region "コンストラクタ"
    ''' <summary>イベント追加</summary>
    ''' <param name="observer">在宅給付用オブザーバー</param>
    Public Sub New(ByVal observer As IUIObserver)

        ' The parameterless constructor runs first, so the form is set up before the observer is
        ' added.
        Me.New()

        '在宅FORM閉じるイベント追加
        Me.observable.AddObserver(observer)

    End Sub
#End Region

#Region "画面ロードイベントハンドラ"

    ''' <summary>
    ''' 画面ロードイベントハンドラ
    ''' </summary>
    Private Sub InvoiceSevenSOUserListControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'データバインド
        SetDataToControls()

        'サービス提供年月のセット
        SetDataToServiceMonthGroup()
        ' At load, each of these setters is given 0 or False as its state value.
        SetControlToServiceMonthGroup(0)
        '絞込条件のコントロール状態設定
        SetControlToConditionInvoiceSevenSOList(0)
        SetControlToSetServiceCodeBtn(False)

        '処理前のコントロール状態設定
        SetControlToBeforeInvoiceSevenSOList(0)

        '処理後のコントロール状態設定
        SetControlToAfterInvoiceSevenSOList(0)

        '処理後のコントロール状態設定
        SetControlToToolbar(0)
        SetControlToInputBtn(False)
        SetControlToReferenceBtn(False)
        SetControlToCommitBtn(False)


        'タイトル設定
        promotion.GamenName = FormName.FormName_SevenSO
        Me.Text = UI.Hlp.SetFormTitle.SetTitle(promotion)

        'MDI親フォームのメニューにヘルプ用のメニューを追加する
        UI.Hlp.SetFormHelp.SetFormHelp(Me, ToolStripMenuItem)

        '所定請求スクロールバー用のコントロールを変数に保持する
        Call spr_BeforeInvoiceSevenSO_ScrollBar_Load(spr_BeforeInvoiceSevenSO)
        '追加請求スクロールバー用のコントロールを変数に保持する
        Call spr_AfterInvoiceSevenSO_ScrollBar_Load(spr_AfterInvoiceSevenSO)

        'ActiveControlを変更
        Me.ActiveControl = Me.idt_ServiceMonth
    End Sub

#End Region

#Region "ツールバークリックイベント"

    ''' <summary>ツールバークリックイベント</summary>
    Private Sub tlb_Menu_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlb_Menu.ButtonClick

        ' Only the even indexes 0 to 12 are handled, and a click on any other index does nothing.
        Select Case Me.tlb_Menu.Buttons.IndexOf(e.Button) '処理分岐
            Case 0

                '戻る
                Call DoReturn()

            Case 2

                '追加
                Call DoCreation()


            Case 4

                '削除
                Call DoDelete()

            Case 6

                '開く
                Call DoOpen()

            Case 8

                '印刷
                Call DoPrint()

            Case 10

                '一括印刷
                Call DoBatchPrint()

            ' The form's class name is passed as a string to pick which manual to open.
            Case 12

                'マニュアル
                Hlp.SetFormHelp.DoManual("InvoiceSevenSOUserListControl")

        End Select

    End Sub

#End Region

#Region "サービス提供年月（西暦）"
    ''' <summary>設定ボタンクリックイベント</summary>
    Private Sub btn_SetServiceMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_SetServiceMonth.Click

        ' The checks run in order, and the first failure throws, which skips the later checks and
        ' DoSetServiceMonth.
        Try

            '提供年月の必須チェック
            UIDataValidator.CheckRequire(idt_ServiceMonth)

            '提供年月の未来日時チェック
            UIDataValidator.ChackDayOfFuture(idt_ServiceMonth)
            '提供年月の○年以前チェック
            UIDataValidator.ChackSODayOfMinYearsFormer(idt_ServiceMonth)

            '請求対象月見出し用業務チェッククラスのインスタンス生成
            Dim check As New Controller.Benefit.InvoiceSevenSOController

            '指定したサービス提供年月西暦に予防ケアマネのサービス提供年月があるかをチェックする
            Dim serviceDate As String = Util.DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.JapaneseDate)
            ' This one-element array carries the single message parameter for WKW093.
            Dim MsgParam(0) As String

            ' If checkOfficeService returns Nothing for the converted month, the month is rejected
            ' with WKW093 before anything is set.
            If IsNothing(check.checkOfficeService(serviceDate)) = True Then
                MsgParam(0) = "AF:予防ケアマネ"
                Throw New InvalidDataException("WKW093", MsgParam)
            End If

            'セット処理
            DoSetServiceMonth()

        Catch ex As InvalidDataException

            'Catch開始
            If IsNothing(ex.GetParams) Then

                ' Exceptions with no parameters are shown by code alone.
                MessageBoxViewer.ShowDialog(ex.GetCode)

            Else

                MessageBoxViewer.ShowDialog(ex.GetCode, ex.GetParams)

            End If

            ' On any failure in this handler, the month input is marked pink and given focus so it
            ' can be re-entered.
            Me.idt_ServiceMonth.ComboColor = Color.Pink
            Me.idt_ServiceMonth.Focus()

        End Try

    End Sub
#End Region

#Region "リセット／編集確認"
    ''' <summary>リセットボタンクリックイベント :  メインパネルアクティブフラグによって処理分岐</summary>
    Private Sub btn_Reset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Reset.Click

        '全てのコントロールのフォーカスを外す
        Me.ActiveControl = Nothing
        'リセット処理
        Call DoReset()
        'サービス提供年月へセット
        Me.idt_ServiceMonth.Focus()
        '編集フラグをfalseにする
        editting = False

    End Sub
#End Region

#Region "サービスコード設定（請求対象月）"
    ''' <summary>設定ボタンクリックイベント</summary>
    Private Sub btn_SetServiceCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_SetServiceCode.Click

        Try

            '対象チェックを行う
            Dim isChecked As Boolean = False
            ' The scan stops at the first checked row. An empty grid, or one with no checked rows,
            ' leaves isChecked False and throws WKN164.
            For idx As Integer = 0 To spr_ConditionInvoiceSevenSO.RowCount - 1
                ' Column 0 holds the row's check box, and its value is converted to Boolean.
                If CType(spr_ConditionInvoiceSevenSO.Rows(idx).Cells(0).Value, Boolean) = True Then
                    isChecked = True
                    Exit For
                End If
            Next

            '対象が全くない場合は
            If isChecked = False Then
                Throw New InvalidDataException("WKN164")
            End If

            'セット処理
            DoSetServiceCode()
            'セット処理後は所定請求一覧を再描画する
            Call Set_spr_BeforeInvoiceSevenSO_ScrollBar()

        Catch ex As InvalidDataException

            'MessageBoxにエラーメッセージを表示する
            MessageBoxViewer.ShowDialog(ex.GetCode)
            'セットすべきコントロールがある場合は、フォーカスをセットする
            If ex.GetControl Is Nothing = False Then
                ' Focus moves only when the exception names a control. WKN164 is thrown here
                ' without one, so the focus stays where it was.
                ex.GetControl.Focus()
            End If

        Catch ex As Business.BusinessException

            'MessageBoxにエラーメッセージを表示する
            MessageBoxViewer.ShowErrorDialog(ex)

        End Try

    End Sub
#End Region

    ''' <summary>
    ''' 所定請求一覧のスクロールバーの再設定を行う。
    ''' </summary>
    Friend Sub Set_spr_BeforeInvoiceSevenSO_ScrollBar()
        '所定請求スクロールバー用のコントロールを変数に保持する
        Dim ctrl As Control
        ' Looks through the grid's child controls for its vertical scroll bar and keeps the first
        ' one found in spr_BeforeInvoiceSevenSOVsBar.
        For Each ctrl In spr_BeforeInvoiceSevenSO.Controls
            If TypeOf ctrl Is VScrollBar Then
                spr_BeforeInvoiceSevenSOVsBar = CType(ctrl, VScrollBar)
                ' The number of rows that fit is the height below the headers divided by the first
                ' row's height, rounded down. For example, with a height of 300, headers of 30 and
                ' rows of 27, Int(270 / 27) = 10 rows fit, so 11 rows exit and leave the bar
                ' untouched. AndAlso stops Rows(0) from being read when the grid is empty.
                If spr_BeforeInvoiceSevenSO.RowCount > 0 AndAlso _
                   spr_BeforeInvoiceSevenSO.RowCount > Int((spr_BeforeInvoiceSevenSO.Height - spr_BeforeInvoiceSevenSO.ColumnHeadersHeight) / spr_BeforeInvoiceSevenSO.Rows(0).Height) Then
                    Exit For
                End If
                ' When the grid is empty or all rows fit, the bar is still shown but disabled.
                spr_BeforeInvoiceSevenSOVsBar.Visible = True
                spr_BeforeInvoiceSevenSOVsBar.Enabled = False
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' 参照ボタンのクリックイベント制御<br/>
    ''' </summary>
    Private Sub btn_Reference_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Reference.Click

        '参照処理
        Call DoReference()

    End Sub

    Private Sub btn_Input_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Input.Click
        'セット処理
        DoInput()
    End Sub

    ''' <summary>
    ''' After the commit preprocessing, the after-invoice grid's scroll bar is stored again by the
    ''' same routine Load uses.
    ''' </summary>
    Private Sub btn_Commit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Commit.Click
        '反映処理
        DoPreservationPreprocessing()
        'セット処理後は所定請求一覧を再描画する
        Call spr_AfterInvoiceSevenSO_ScrollBar_Load(spr_AfterInvoiceSevenSO)
    End Sub

End Class
End Namespace
