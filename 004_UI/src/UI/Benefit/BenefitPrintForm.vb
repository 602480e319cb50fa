' Lets the user choose one benefit creation record for an insured person and service month, then
' either returns it to the caller or prints it. The caller calls SetMode, SetCreationUser,
' SetStyleNo and SetServiceYmm before ShowDialog. ShowDialog loads the history through
' BenefitController, fills the labels, radio buttons and grid, and sets aside the entry that the
' grid does not show. A selection stores the record in objectCreationInfo and sets nextMode, which
' the caller reads through GetCreationInfo and GetNextMode after the dialog closes. In print mode
' the report is built on a worker thread while a preview form is shown modally; that thread closes
' the preview through BeginInvoke when it finishes.
Imports Controller.Benefit
Imports Business.Benefit.TO
Imports Business.Ledger.MUser.TO
Imports Util

Namespace UI.Benefit
Public Class BenefitPrintForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by SetMode before ShowDialog; BenefitPrint changes the captions and makes a selection
    ''' print the report as well as return it.
    ''' </summary>
    Private mode As dispMode
    ''' <summary>
    ''' Result for the caller: dataNothing from the start of ShowDialog and after cancel,
    ''' dataReference after a selection, so closing the window any other way leaves dataNothing.
    ''' </summary>
    Private nextMode As nextDispMode
    ''' <summary>
    ''' True while SetDataToControls resets the radio buttons, so any CheckedChanged those resets
    ''' raise does not rebuild the grid in SetDataToHistoryList.
    ''' </summary>
    Private eventCtl As Boolean = False
    ''' <summary>
    ''' Must be set before ShowDialog; its insurance and insured numbers key both the history query
    ''' and the user lookup in PrintReport.
    ''' </summary>
    Private creationUser As BenefitCreationUser = Nothing
    Private styleNo As String = ""
    Private serviceYmm As String = ""
    ''' <summary>
    ''' Reloaded on every ShowDialog call; holds BenefitCreationInfo items, including any whose
    ''' claim month is "999999".
    ''' </summary>
    Private historyList As IList = Nothing
    Private creationController As BenefitController = New BenefitController()
    ''' <summary>
    ''' Entry of historyList whose claim month is "999999"; the last such entry wins, and it stays
    ''' Nothing when there is none.
    ''' </summary>
    Private transmissionCreationInfo As BenefitCreationInfo = Nothing
    ''' <summary>
    ''' Record chosen in DoSelectOepnCommon, returned by GetCreationInfo and passed to the report.
    ''' </summary>
    Private objectCreationInfo As BenefitCreationInfo = Nothing

    Private Delegate Sub ThrowExceptionsDelegate(ByVal ex As Exception)
    Private Delegate Sub VoidDelegate()

#Region "列挙体"

    Enum dispMode As Integer
        BenefitSelect = 0 ' 参照データ選択
        BenefitPrint = 1  ' 印刷データ選択
    End Enum

    Enum nextDispMode As Integer
        dataOpen = 0      ' データ新規作成
        dataReference = 1 ' データ参照
        dataNothing = 2   ' データなし
    End Enum

#End Region
    ''' <summary>
    ''' Resets all state and reloads the data on each call, so one instance can be shown again after
    ''' the setters are called with new values. The radio buttons are set before
    ''' SetControlHistoryList so the grid's visibility follows them.
    ''' </summary>
    Public Function ShowDialog(ByVal owner As System.Windows.Forms.IWin32Window) As DialogResult

        Dim insuredUser As User = New User
        insuredUser.SetInsuranceNo(creationUser.GetInsuranceNo)
        insuredUser.SetInsuredNo(creationUser.GetInsuredNo)
        historyList = Nothing
        historyList = creationController.GetCreationInfoListBenefit(insuredUser, styleNo, serviceYmm)

        transmissionCreationInfo = Nothing
        objectCreationInfo = Nothing

        nextMode = nextDispMode.dataNothing

        ' SetDataToControls unchecks this again right away, so its final state comes from the
        ' flags read in SetDataToRadioButton.
        rdo_UnTransmission.Checked = True

        SetDataToControls()
        SetDataToSelectedInfomartion()
        SetDataToRadioButton()
        SetControlHistoryList()

        GetDataToTransmissionCreationInfo()

        Return MyBase.ShowDialog(owner)
    End Function

    Private Sub spr_HistoryList_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_HistoryList.CellDoubleClick
        ' Row index -1 is the header row, which holds no record.
        If e.RowIndex <> -1 Then
            spr_HistoryList.Rows(e.RowIndex).Cells(0).Selected = True

            If (spr_HistoryList.SelectedRows.Count > 0 AndAlso btn_Select.Enabled AndAlso e.RowIndex <> -1) Then
                DoSelect()
            End If
        End If
    End Sub

    Private Sub btn_Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Select.Click
        ' The untransmitted choice needs no grid row; the transmitted choice needs a selected row,
        ' otherwise the click does nothing.
        If rdo_UnTransmission.Checked = True OrElse spr_HistoryList.SelectedRows.Count > 0 Then
            DoSelect()
        End If
    End Sub

    Private Sub DoSelect()
        nextMode = nextDispMode.dataReference
        DoSelectOepnCommon()
    End Sub

    Private Sub DoSelectOepnCommon()
        'データ参照・印刷
        If rdo_UnTransmission.Checked = True Then
            objectCreationInfo = transmissionCreationInfo
        Else
            Dim rowsCount As Integer = spr_HistoryList.SelectedRows.Item(0).Index
            ' Column 2 holds the BenefitCreationInfo object itself, stored by
            ' SetDataToHistoryList, so no lookup back into historyList is needed.
            objectCreationInfo = spr_HistoryList.Rows(rowsCount).Cells(2).Value
        End If

        If mode = dispMode.BenefitPrint Then
            ' Printing runs on a worker thread because the preview's ShowDialog blocks this thread
            ' until PrintReport closes the preview.
            Dim blThread As New System.Threading.Thread(AddressOf PrintReport)
            blThread.Start()
            PrintPreviewForm.ShowDialog()
            Application.DoEvents()
        End If

        ' 終了
        Me.Close()
    End Sub

    ''' <summary>
    ''' One preview instance, created with this form and used from both the UI thread and the
    ''' PrintReport thread.
    ''' </summary>
    Dim PrintPreviewForm As New PrintPreviewForm

    Private Sub PrintReport()
        Try
            Dim dc As DataController = New DataController
            Dim insuredUser As User = dc.GetUser(creationUser.GetInsuredNo, creationUser.GetInsuranceNo)

            Dim printList As IList = New ArrayList
            ' The report list holds exactly one entry: the selected record resolved against the
            ' user freshly loaded above.
            printList.Add(creationController.ReferenceStyleBenefit(objectCreationInfo, insuredUser))
            Dim p As Print.BenefitReportPrint = New Print.BenefitReportPrint(Me)
            p.Print(printList, True)

        Catch ex As Exception
            ' On the worker thread the exception is posted to the UI thread through
            ' onThrowException instead of being thrown on this thread.
            If PrintPreviewForm.InvokeRequired Then
                PrintPreviewForm.BeginInvoke(New ThrowExceptionsDelegate(AddressOf Me.onThrowException), New Object() {ex})
            Else
                Throw ex
            End If
        End Try

        ' Runs after a failure as well, so the modal preview in DoSelectOepnCommon always gets a
        ' close request.
        If PrintPreviewForm.InvokeRequired Then
            PrintPreviewForm.BeginInvoke(New VoidDelegate(AddressOf PrintPreviewFormClose))
        Else
            PrintPreviewForm.Close()
        End If
    End Sub
    ''' <summary>
    ''' Runs on the UI thread; the new exception carries only the message, not the original type or
    ''' stack trace.
    ''' </summary>
    Public Sub onThrowException(ByVal ex As Exception)
        Throw New Exception(ex.Message)
    End Sub

    Public Sub PrintPreviewFormClose()
        PrintPreviewForm.Close()
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        nextMode = nextDispMode.dataNothing

        ' 終了
        Me.Close()
    End Sub

    Private Sub rdo_UnTransmission_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdo_UnTransmission.CheckedChanged

        SetControlHistoryList()
    End Sub

    '**************************************
    '*           データコントロール設定
    '**************************************

    ''' <summary>
    ''' 画面項目デフォルト値設定
    ''' </summary>
    Private Sub SetDataToControls()
        ' Captions default to reference mode; print mode replaces them below.
        Dim title As String = "参照データ選択"
        Dim buttonText As String = "参照"

        If mode = dispMode.BenefitPrint Then
            title = "印刷データ選択"
            buttonText = "印刷"
            Me.Text = title
            grp_Taisyo.Text = "印刷対象"
            btn_Select.Text = buttonText
        End If

        Me.Text = title
        ' In print mode buttonText is "印刷", giving "印刷対象".
        grp_Taisyo.Text = buttonText & "対象"
        btn_Select.Text = buttonText

        eventCtl = True '(変更中)

        ' Both radio buttons start unchecked and disabled; SetDataToRadioButton enables only those
        ' whose data flag is set.
        rdo_UnTransmission.Checked = False
        rdo_UnTransmission.Enabled = False
        rdo_Transmission.Checked = False
        rdo_Transmission.Enabled = False

        eventCtl = False '(変更終了)
    End Sub

    Private Sub SetDataToSelectedInfomartion()
        lbl_Nengetsu.Text = DateUtil.ToJapaneseMonth(serviceYmm)
        lbl_HHNum.Text = creationUser.GetInsuredNo
        lbl_Name.Text = creationUser.GetName
    End Sub

    Private Sub SetDataToRadioButton()

        Dim unTransmissionFlag As Boolean = creationUser.GetUntransmittedDataBenefit

        ' When both flags are true, rdo_UnTransmission is checked after rdo_Transmission, and its
        ' CheckedChanged then runs SetControlHistoryList.
        If creationUser.GetTransmittedDataBenefit Then
            rdo_Transmission.Checked = True
            rdo_Transmission.Enabled = True
        End If

        If unTransmissionFlag Then
            rdo_UnTransmission.Checked = True
            rdo_UnTransmission.Enabled = True
        End If

    End Sub

    Private Sub GetDataToTransmissionCreationInfo()
        For i As Integer = 0 To historyList.Count - 1
            Dim creationInfo As BenefitCreationInfo = historyList(i)
            If creationInfo.GetClaimYmm.Equals("999999") Then
                transmissionCreationInfo = creationInfo
            End If
        Next
    End Sub

    Private Sub SetDataToHistoryList()
        ' Skips the rebuild while SetDataToControls is changing the radio buttons.
        If eventCtl = True Then Return

        ' The grid is cleared and refilled on each call; j counts grid rows separately because
        ' entries are skipped.
        Me.spr_HistoryList.RowCount = 0

        Dim j As Integer = 0

        For i As Integer = 0 To historyList.Count - 1
            Dim creationInfo As BenefitCreationInfo = historyList(i)
            ' Example: claim months 202301, 999999, 202302 give two rows, j = 0 and 1, and the
            ' middle entry goes to transmissionCreationInfo instead.
            If creationInfo.GetClaimYmm.Equals("999999") = False Then

                spr_HistoryList.RowCount += 1
                spr_HistoryList.Rows(j).Cells(0).Value = DateUtil.ToJapaneseMonth(creationInfo.GetClaimYmm)
                spr_HistoryList.Rows(j).Cells(1).Value = creationInfo.GetMakingDivisionName
                spr_HistoryList.Rows(j).Cells(2).Value = creationInfo
                j += 1
            End If
        Next

        ' Preselects the first row so the select button works without a click.
        SetSheetViewAddSelection(spr_HistoryList, 0)
    End Sub

    ''' <summary>
    ''' The grid is hidden for untransmitted data and refilled each time the transmitted choice is
    ''' shown.
    ''' </summary>
    Private Sub SetControlHistoryList()
        ' 表示制御
        If rdo_UnTransmission.Checked = True Then
            Me.spr_HistoryList.Visible = False
        Else
            Me.spr_HistoryList.Visible = True
            Spr_HistoryList_ScrollBar_Load(spr_HistoryList)
            SetDataToHistoryList()
        End If
    End Sub

    Private Sub SetSheetViewAddSelection(ByVal spread As DataGridView, ByVal row As Integer)
        ' An empty grid has no row 0 to select.
        If spread.RowCount <> 0 Then
            spread.Rows(row).Selected = True
            spread.Rows(row).Cells(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' 表示モード取得
    ''' </summary>
    ''' <returns>表示モード</returns>
    Public Function GetMode() As dispMode
        Return mode
    End Function

    ''' <summary>
    ''' 次処理モード取得
    ''' </summary>
    ''' <returns>次処理モード</returns>
    Public Function GetNextMode() As nextDispMode
        Return nextMode
    End Function

    ''' <summary>
    ''' 作成ユーザTO取得
    ''' </summary>
    ''' <returns>作成ユーザTO</returns>
    Public Function GetCreationUser() As BenefitCreationUser
        Return Me.creationUser
    End Function

    ''' <summary>
    ''' 作成情報TO取得
    ''' </summary>
    ''' <returns>作成情報TO</returns>
    Public Function GetCreationInfo() As BenefitCreationInfo
        Return objectCreationInfo
    End Function

    Public Sub SetMode(ByVal mode As dispMode)
        Me.mode = mode
    End Sub

    Public Sub SetCreationUser(ByVal creationUser As BenefitCreationUser)
        Me.creationUser = creationUser
    End Sub

    Public Sub SetStyleNo(ByVal styleNo As String)
        Me.styleNo = styleNo
    End Sub

    Public Sub SetServiceYmm(ByVal serviceYmm As String)
        Me.serviceYmm = serviceYmm
    End Sub

    'スプレッドリストのスクロールバー制御
    Private spr_ListVsBar As VScrollBar

    ''' <summary>
    ''' Takes the first VScrollBar in the grid and forces it visible; removing before adding keeps
    ''' one handler however often this runs (form Load and each SetControlHistoryList).
    ''' </summary>
    Public Sub Spr_HistoryList_ScrollBar_Load(ByVal datagrid As DataGridView)
        ' Mono の DataGridView は描画のたびにスクロールバーを隠すため、表示し直すと描画が終わらない。
        If Type.GetType("Mono.Runtime") IsNot Nothing Then Exit Sub
        For Each ctrl As Control In datagrid.Controls
            If TypeOf ctrl Is VScrollBar Then
                spr_ListVsBar = DirectCast(ctrl, VScrollBar)
                RemoveHandler spr_ListVsBar.VisibleChanged, AddressOf Spr_HistoryList_VsBar_VisibleChanged
                AddHandler spr_ListVsBar.VisibleChanged, AddressOf Spr_HistoryList_VsBar_VisibleChanged
                spr_ListVsBar.Visible = True
                Return
            End If
        Next
    End Sub

    Private Sub Spr_HistoryList_VsBar_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Detached while adjusting so Show below does not re-enter this handler.
        RemoveHandler spr_ListVsBar.VisibleChanged, AddressOf Spr_HistoryList_VsBar_VisibleChanged

        If spr_ListVsBar.Visible = False Then
            '可視にする
            Dim VScroll_Left As Integer = spr_HistoryList.ClientRectangle.Width - spr_ListVsBar.Width
            Dim VScroll_Top As Integer = 0
            Dim scr_Width As Integer = spr_ListVsBar.Width
            ' Two pixels shorter than the client area.
            Dim scr_Height As Integer = spr_HistoryList.ClientRectangle.Height - 2
            spr_ListVsBar.Location = New Point(VScroll_Left, VScroll_Top)
            spr_ListVsBar.Size = New Size(scr_Width, scr_Height)
            spr_ListVsBar.Show()
        End If

        AddHandler spr_ListVsBar.VisibleChanged, AddressOf Spr_HistoryList_VsBar_VisibleChanged
    End Sub

    Private Sub BenefitPrintForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Spr_HistoryList_ScrollBar_Load(Me.spr_HistoryList)
    End Sub

    Private Sub spr_HistoryList_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_HistoryList.CellClick
        If e.RowIndex <> -1 Then
            ' Same selection as the double-click handler, so SelectedRows follows a single click
            ' too.
            spr_HistoryList.Rows(e.RowIndex).Cells(0).Selected = True
        End If
    End Sub
End Class
End Namespace
