' A modal dialog that lists the detail rows of one invoice record in a grid, lets the user edit
' each row's count and summary text in Open mode, and saves them. ShowDialog clones the caller's
' record, fills the header fields and grid through SetDataToUserAndServiceGroup, then enables or
' hides editing according to the display mode. Each grid row carries its own record object in
' column 6. Edits to column 3 are recomputed in spr_Kinkyu_Change, which also rolls the new totals
' into basicInfo and into rows with service number "99". After the dialog closes, the caller reads
' GetCommitResult and GetInvoiceSevenBasicInfo.
Imports Business.Benefit
Imports Business.Benefit.TO
Imports Business.Common
Imports Controller.Benefit
Imports Util

Namespace UI.Benefit
Public Class InvoiceSevenDetailReferenceForm2

    ''' <summary>
    ''' Open makes columns 3 and 5 editable and shows the save button; Reference makes both columns
    ''' read-only and hides the button.
    ''' </summary>
    Public Enum DispMode As Integer
        Open
        Reference
    End Enum

#Region "メンバー変数"
    ''' <summary>
    ''' A clone of the record passed to ShowDialog; the change-time recalculation writes its totals
    ''' here rather than to the caller's object.
    ''' </summary>
    Private basicInfo As InvoiceSevenBasicInfo2
    Private offerService As InvoiceSevenOfferService = Nothing
    Private screenDispMode As DispMode
    Private CommitResult As Boolean = False
    ''' <summary>
    ''' Row last clicked or edited; it is -1 until the grid is filled, then 0.
    ''' </summary>
    Private beforeInvoiceSevenActiveRow As Integer = -1
#End Region

#Region "コンストラクタ"

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

#End Region

#Region "メソッド"
    Public Overloads Function ShowDialog(ByVal owner As IWin32Window, ByVal basic As InvoiceSevenBasicInfo2, ByVal offerService As InvoiceSevenOfferService, ByVal dispMode As DispMode) As DialogResult

        basicInfo = DirectCast(basic.Clone(), InvoiceSevenBasicInfo2)
        screenDispMode = dispMode
        Me.offerService = offerService

        ' Loading happens before the modal call, so the grid is complete when the form first
        ' appears.
        SetDataToUserAndServiceGroup()
        SetControlToCommitBtn(dispMode)
        SetControlToTekiyo(dispMode)

        ShowDialog = MyBase.ShowDialog(owner)

    End Function

    '＜キャンセルボタン押下時の処理＞

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        ' Closing here leaves CommitResult False, so the caller can tell a cancel from a save.
        Me.Close()
    End Sub

    '＜保存時の処理＞

    Private Sub btn_Commit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Commit.Click

        Try

            Dim ctrl As New InvoiceSevenController
            Dim i As Integer = 0
            Dim to1 As InvoiceSevenBasicInfo2 = Nothing
            ' The style object is obtained for the dialog's cloned record and then used to save
            ' each row's own record.
            Dim info As IStyleInvoiceSeven2 = ctrl.GetStyleInvoiceSeven2(basicInfo)
            For i = 0 To spr_Kinkyu.RowCount - 1
                ' Column 6 holds the record object placed there while loading, and column 5 holds
                ' the summary text; an empty summary cell is saved as an empty string.
                to1 = DirectCast(spr_Kinkyu.Rows(i).Cells(6).Value, InvoiceSevenBasicInfo2)
                to1.SetRecapitulation(IIf(spr_Kinkyu.Rows(i).Cells(5).Value Is Nothing, String.Empty, spr_Kinkyu.Rows(i).Cells(5).Value).ToString)
                info.SaveStyle(to1)
            Next

            ' This line is reached only when every row saved without an exception, so CommitResult
            ' becomes True only after a full save.
            CommitResult = True
            Me.Close()

        Catch ex As InvalidDataException
            ' The message is built from the exception's code and parameters, and the dialog stays
            ' open so the user can correct the input.
            MessageBoxViewer.ShowDialog(ex.GetCode, ex.GetParams)
            If ex.GetControl IsNot Nothing Then ex.GetControl.Focus()
        End Try

    End Sub
    Private Sub spr_Kinkyu_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_Kinkyu.CellClick

        ' RowIndex is -1 for a header click, which is ignored.
        If e.RowIndex <> -1 Then

            'クリックされた事を視覚的にわかるようにする
            Me.spr_Kinkyu.Rows(e.RowIndex).Cells(e.ColumnIndex).Selected = True
            beforeInvoiceSevenActiveRow = e.RowIndex

        End If

    End Sub

    '---------------------------------------------------------------------------------
    '   機能：コントロールの表示制御（摘要項目）
    '   引数：mode              ：DispMode　画面表示モード
    '---------------------------------------------------------------------------------

    Private Sub SetControlToTekiyo(ByVal mode As DispMode)
        ' Column 3 is the count and column 5 the summary text, the only two columns the user may
        ' edit, and only in Open mode.
        Select Case mode
            Case DispMode.Open
                spr_Kinkyu.Columns(3).ReadOnly = False
                spr_Kinkyu.Columns(5).ReadOnly = False
            Case DispMode.Reference
                spr_Kinkyu.Columns(3).ReadOnly = True
                spr_Kinkyu.Columns(5).ReadOnly = True
        End Select
    End Sub

    '---------------------------------------------------------------------------------
    '   機能：コントロールの表示制御（保存ボタン）
    '   引数：mode              ：DispMode　画面表示モード
    '---------------------------------------------------------------------------------

    Private Sub SetControlToCommitBtn(ByVal mode As DispMode)
        ' In Reference mode the save button is both disabled and hidden, so btn_Commit_Click
        ' cannot run.
        Select Case mode
            Case DispMode.Open
                btn_Commit.Enabled = True           '保存ボタン
                btn_Commit.Visible = True           '保存ボタン
            Case DispMode.Reference
                btn_Commit.Enabled = False           '保存ボタン
                btn_Commit.Visible = False           '保存ボタン
        End Select
    End Sub

    '---------------------------------------------------------------------------------
    '   機能：データを取得してセット（ユーザー情報、サービスグループ）
    '---------------------------------------------------------------------------------

    Private Sub SetDataToUserAndServiceGroup()

        Dim invoiceControl As New InvoiceSevenController
        Dim dataControl As New DataController
        ' Header data come from the record returned by the style object, not directly from
        ' basicInfo.
        Dim info As IStyleInvoiceSeven2 = invoiceControl.GetStyleInvoiceSeven2(basicInfo)
        Dim toList As IList = info.GetInvoiceSevenInfoList()
        Dim basicTo As InvoiceSevenBasicInfo2 = info.GetInvoiceSevenBasicInfo()
        Dim listTo As InvoiceSevenBasicInfo2 = Nothing
        Dim i As Integer = 0

        ied_HihokensyaNo.Text = basicTo.GetInsuredNo
        ied_HihokensyaName.Text = basicTo.GetName
        ' The first two characters of the insurer number are dropped, so the value must be at
        ' least two characters long.
        ied_HokensyaNo.Text = basicTo.GetInsuranceNo.Substring(2)
        ied_FutansyaNo.Text = basicTo.GetDefrayerNo
        ied_JukyushaNo.Text = basicTo.GetBeneficiaryNo
        ied_Yokaigodo.Text = basicTo.GetCareStateName
        ied_NinteiYukoKikanFrom.Text = DateUtil.ToJapaneseDate(basicTo.GetUserInsuranceStartYmd)
        ied_NinteiYukoKikanTo.Text = DateUtil.ToJapaneseDate(basicTo.GetUserInsuranceEndYmd)
        ied_SakuseiIraiTodokedeDate.Text = DateUtil.ToJapaneseDate(basicTo.GetCreationDate)
        ' The care manager number and office are read from the first detail record, so the list
        ' must hold at least one entry. The name field is set from the last matching care manager
        ' and stays unchanged when none matches.
        ied_CareManagerNo.Text = (DirectCast(toList(0), InvoiceSevenBasicInfo2)).GetChargeCareManagerNumber
        For Each careManagerTO As Business.Ledger.MOffice.TO.CareManager In (DirectCast(toList(0), InvoiceSevenBasicInfo2)).GetOffice.GetCareManagers()
            If careManagerTO.GetCareManagerNo.Equals((DirectCast(toList(0), InvoiceSevenBasicInfo2)).GetChargeCareManagerNumber) Then
                ied_CareManagerName.Text = careManagerTO.GetCareManagerName
            End If
        Next

        ' Each detail record becomes one row: 0 service code, 1 service name, 2 unit count, 3
        ' count, 4 service units, 5 summary, 6 the record object itself, 7 the count limit.
        For i = 0 To toList.Count - 1
            listTo = DirectCast(toList(i), InvoiceSevenBasicInfo2)
            spr_Kinkyu.RowCount += 1
            spr_Kinkyu.Rows(spr_Kinkyu.RowCount - 1).Cells(0).Value = listTo.GetServiceCodeHyphen

            ' Any failure of the master lookup leaves the service name blank instead of stopping
            ' the load.
            Try
                Dim serviceTo As Business.Master.TO.CareService = dataControl.GetCareService(listTo.GetServiceKindCode, listTo.GetServiceItemCode, listTo.GetServiceMonth)
                spr_Kinkyu.Rows(spr_Kinkyu.RowCount - 1).Cells(1).Value = serviceTo.GetServiceName
            Catch ex As Exception
                spr_Kinkyu.Rows(spr_Kinkyu.RowCount - 1).Cells(1).Value = String.Empty
            End Try
            spr_Kinkyu.Rows(spr_Kinkyu.RowCount - 1).Cells(2).Value = StringConverter.ToCommaEditZeroToZero(listTo.GetUnitage)
            spr_Kinkyu.Rows(spr_Kinkyu.RowCount - 1).Cells(3).Value = listTo.GetTimes
            spr_Kinkyu.Rows(spr_Kinkyu.RowCount - 1).Cells(4).Value = StringConverter.ToCommaEditZeroToZero(listTo.GetServiceUnitage)
            spr_Kinkyu.Rows(spr_Kinkyu.RowCount - 1).Cells(5).Value = listTo.GetRecapitulation
            spr_Kinkyu.Rows(spr_Kinkyu.RowCount - 1).Cells(6).Value = listTo
            spr_Kinkyu.Rows(spr_Kinkyu.RowCount - 1).Cells(7).Value = listTo.GetLimitCount
        Next

        ' Totals shown here come from the loaded header record; later edits recompute them from
        ' basicInfo.
        ied_Tannisuu.Text = StringConverter.ToCommaEditZeroToZero(basicTo.GetServiceUnitageTotal)
        ied_TanisuuTanka.Text = basicTo.GetUnitPricePoint
        ied_SeikyuuGaku.Text = StringConverter.ToCommaEditZeroToZero(basicTo.GetAmountClaimed)

        beforeInvoiceSevenActiveRow = 0

    End Sub

    ''' <summary>
    ''' True only after btn_Commit_Click saved every row.
    ''' </summary>
    Public Function GetCommitResult() As Boolean
        Return CommitResult
    End Function

    ''' <summary>
    ''' Returns the clone, whose totals reflect any count changes made in the grid.
    ''' </summary>
    Public Function GetInvoiceSevenBasicInfo() As InvoiceSevenBasicInfo2
        Return basicInfo
    End Function
#End Region

    Private Sub spr_Kinkyu_Change(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_Kinkyu.CellValueChanged

        If Not spr_Kinkyu.RowCount > 0 Then
            Return
        End If

        If e.RowIndex < 0 Then
            Return
        End If

        If e.ColumnIndex <> 3 Then
            Return
        End If

        If screenDispMode <> DispMode.Open Then
            Return
        End If

        'イベントハンドラを無効化
        'セルの値を変更するとCellValueChangedイベントが発生するため
        Dim prevUnitage As Integer = 0
        Dim newTime As Integer = 1
        Dim newServiceUnitage As Integer = 0
        Dim limitCount As Integer = 0

        '単位数と回数がどっちも入った後で計算しはじめる。
        Dim listTo As InvoiceSevenBasicInfo2 = DirectCast(spr_Kinkyu.Rows(e.RowIndex).Cells(6).Value, InvoiceSevenBasicInfo2)
        ' While loading, column 3 is filled before column 6 holds the record, so the change event
        ' raised then stops here.
        If listTo Is Nothing Then Return

        ' The previous service units and the limit are read back from the display text, after
        ' stripping the commas added by ToCommaEditZeroToZero.
        prevUnitage = CInt(StringConverter.Replace(Me.spr_Kinkyu.Rows(e.RowIndex).Cells(4).Value.ToString(), ",", ""))
        limitCount = CInt(StringConverter.Replace(Me.spr_Kinkyu.Rows(e.RowIndex).Cells(7).Value.ToString(), ",", ""))

        ' An empty cell counts as zero, which the next branch treats as a request to restore the
        ' previous count.
        If Me.spr_Kinkyu.Rows(e.RowIndex).Cells(e.ColumnIndex).Value Is Nothing OrElse IsDBNull(Me.spr_Kinkyu.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
            newTime = 0
        Else
            newTime = CInt(StringConverter.Replace(Me.spr_Kinkyu.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString(), ",", ""))

        End If

        ' Writing back to the grid raises CellValueChanged again, so the handler is detached until
        ' the writes below are done; each exit path reattaches it.
        RemoveHandler Me.spr_Kinkyu.CellValueChanged, AddressOf Me.spr_Kinkyu_Change

        ' A zero or cleared count is rejected by putting back the count stored in the row's
        ' record.
        If newTime = 0 Then

            Me.spr_Kinkyu.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = listTo.GetTimes()
            AddHandler Me.spr_Kinkyu.CellValueChanged, AddressOf Me.spr_Kinkyu_Change
            Return

        ElseIf newTime > limitCount AndAlso _
        Not "07".Equals(listTo.GetCalcPriod()) Then

            ' A count above the row's limit is rejected the same way, with message WKN042, unless
            ' the record's calculation period is "07", in which case no limit is checked.
            Me.spr_Kinkyu.Rows(e.RowIndex).Cells(4).Selected = True
            beforeInvoiceSevenActiveRow = e.RowIndex
            Me.spr_Kinkyu.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = listTo.GetTimes()
            MessageBoxViewer.ShowDialog("WKN042")
            AddHandler Me.spr_Kinkyu.CellValueChanged, AddressOf Me.spr_Kinkyu_Change
            Return

        End If

        ' Example: a unit count of 200 and a new count of 3 give 600 service units. If the row
        ' showed 400 and the total was 1000, the total becomes 1200, and with a unit price of 1050
        ' the claimed amount is floor(1200 × 1050 / 100) = 12600.
        newServiceUnitage = newTime * listTo.GetUnitage()

        basicInfo.SetServiceUnitageTotal(basicInfo.GetServiceUnitageTotal - prevUnitage + newServiceUnitage)
        basicInfo.SetAmountClaimed(CLng(Math.Floor(basicInfo.GetServiceUnitageTotal * basicInfo.GetUnitPrice() / 100)))
        Me.spr_Kinkyu.Rows(e.RowIndex).Cells(4).Value = StringConverter.ToCommaEditZeroToZero(newServiceUnitage)

        ' The record in column 6 is updated so that the next change and the save both use the
        ' accepted count.
        listTo.SetTimes(newTime)    '前処理でIntegerにキャストされるので、強制的にintにする
        listTo.SetServiceUnitage(newServiceUnitage)   '前処理でLongにキャストされる
        Me.spr_Kinkyu.Rows(e.RowIndex).Cells(6).Value = listTo

        Me.ied_Tannisuu.Text = StringConverter.ToCommaEditZeroToZero(basicInfo.GetServiceUnitageTotal)
        Me.ied_TanisuuTanka.Text = basicInfo.GetUnitPricePoint
        Me.ied_SeikyuuGaku.Text = StringConverter.ToCommaEditZeroToZero(basicInfo.GetAmountClaimed)

        ' Rows whose service number is "99" carry the total figures, so their records receive the
        ' new total units and claimed amount.
        For j As Integer = 0 To Me.spr_Kinkyu.RowCount - 1

            listTo = DirectCast(spr_Kinkyu.Rows(j).Cells(6).Value, InvoiceSevenBasicInfo2)

            If listTo.GetServiceNo().Equals("99") Then

                listTo.SetAmountClaimed(basicInfo.GetAmountClaimed())
                listTo.SetServiceUnitageTotal(basicInfo.GetServiceUnitageTotal())
                Me.spr_Kinkyu.Rows(j).Cells(6).Value = listTo

            End If

        Next

        'イベントハンドラの有効化
        AddHandler Me.spr_Kinkyu.CellValueChanged, AddressOf Me.spr_Kinkyu_Change

    End Sub

    ''' <summary>
    ''' This handles the grid and, through EditingControlShowing, the editing text box. The filter
    ''' depends on the current cell's column, so keys in other columns pass unfiltered.
    ''' </summary>
    Private Sub spr_Kinkyu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles spr_Kinkyu.KeyPress

        Dim Column As Integer

        ' Mono の DataGridView は最後の表示列から右へ移ると現在のセルを無くす（そのままだと例外でプログラムが落ちる）
        If spr_Kinkyu.CurrentCell Is Nothing Then Return
        Column = spr_Kinkyu.CurrentCell.ColumnIndex

        Select Case Column

            Case 3
                ' Only digits, Backspace and Ctrl+C (character 3) reach the count cell; setting
                ' Handled discards any other key.
                If e.KeyChar Like "[0-9]" OrElse e.KeyChar = ControlChars.Back OrElse e.KeyChar = ChrW(3) Then

                    e.Handled = False

                Else

                    e.Handled = True

                End If

            Case 5
                ' The summary cell also accepts Latin letters, comma and period.
                If e.KeyChar Like "[a-zA-Z,.]" OrElse e.KeyChar Like "[0-9]" OrElse e.KeyChar = ControlChars.Back OrElse e.KeyChar = ChrW(3) Then

                    e.Handled = False

                Else

                    e.Handled = True

                End If

        End Select

    End Sub

    Private Sub spr_Kinkyu_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles spr_Kinkyu.EditingControlShowing

        Dim Column As Integer
        Column = spr_Kinkyu.CurrentCell.ColumnIndex
        If (Column = 3) OrElse (Column = 5) Then

            ' The grid reuses its editing text box between edits, so the handler is removed before
            ' being added to keep a single subscription.
            Dim tb As DataGridViewTextBoxEditingControl = DirectCast(e.Control, DataGridViewTextBoxEditingControl)
            RemoveHandler tb.KeyPress, AddressOf spr_Kinkyu_KeyPress
            AddHandler tb.KeyPress, AddressOf spr_Kinkyu_KeyPress

        End If


    End Sub

    ''' <summary>
    ''' Double-clicking a body cell selects it, as a single click does, but does not record the row.
    ''' </summary>
    Private Sub spr_Kinkyu_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_Kinkyu.CellDoubleClick

        If e.RowIndex <> -1 Then

            Me.spr_Kinkyu.Rows(e.RowIndex).Cells(e.ColumnIndex).Selected = True
        End If

    End Sub

End Class
End Namespace
