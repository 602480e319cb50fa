' Drives the actions of a billing form that works over two grids: spr_BeforeInvoiceSeven, whose
' rows hold an InvoiceSevenCreationUser in cell 7 and a check flag in cell 0, and
' spr_AfterInvoiceSeven, whose rows hold an InvoiceSevenBasicInfo2 in cell 6. Users are loaded, a
' fresh billing list is built or a saved one is opened from a history dialog, and then rows can be
' edited, viewed, printed, deleted or checked before saving. The actions share form state:
' editting, resultInvoiceSeven (whether detail views may edit), offerService (which of service 7
' or 8 applies) and the remembered active row of each grid. Long steps show a WaitingForm, call
' DoEvents so it paints, and close it in Finally. Unexpected exceptions are logged and rethrown as
' BusinessException carrying only the message.
Imports Util
Imports Util.Logger
Imports Business
Imports Business.Benefit.TO
Imports UI.Print

Namespace UI.Benefit

    Partial Public Class InvoiceSevenUserListControl
        Inherits System.Windows.Forms.Form
        Implements IMenuClosingHandler

        '編集中かどうかの判定

        '請求管理仮保存一覧の行判定

        '請求被保険者一覧の行判定

        'TOクラスのサービス種別

        'プレビューフォーム

        Private Sub DoSetUser()
            ' Loads the user search data, then the before list, and only after that selects row 0
            ' and enables the input and commit buttons. The selection needs rows that already
            ' exist.
            Try
                '請求者情報を検索します。
                SetControlToUserSearchGroup(0)
                '請求管理を検索します。
                SetControlToBeforeInvoiceSevenList(1)

                ' Row 0 is selected and highlighted, and beforeInvoiceSevenActiveRow is set to
                ' match, so the remembered row agrees with what is shown.
                SetSheetViewAddSelection(spr_BeforeInvoiceSeven, 0)
                SetSelectBackColorToBeforeInvoiceSevenList(0)
                beforeInvoiceSevenActiveRow = 0
                SetControlToInputBtn(True)
                SetControlToCommitBtn(True)

                tab_InvoiceSevenSelected(0)

                '事業所情報を検索します。
                SetControlToOfficeSearchGroup(0)
                ' Runs after the list is filled, because the scroll bar handling reads RowCount
                ' and row heights.
                Set_spr_BeforeInvoiceSeven_ScrollBar()

                'ここで、減算閾値の初期表示を設定する
                SetSyoguKaizenKasanListSelect()
            Catch ex As InvalidDataException
                ' Some validation codes carry message parameters and some do not, so the overload
                ' is chosen by whether GetParams is Nothing.
                If Nothing IsNot ex.GetParams Then
                    MessageBoxViewer.ShowDialog(ex.GetCode, ex.GetParams)
                Else
                    MessageBoxViewer.ShowDialog(ex.GetCode)
                End If
                ' Moves focus to the control named by the exception, when one is given, so the
                ' user lands on the field at fault.
                If ex.GetControl IsNot Nothing Then
                    ex.GetControl.Focus()
                End If

                'ボタン操作の変更
                SetControlToUserSearchGroup(1)
                ' On validation failure, the input and commit buttons are turned off and the
                ' before list is set back with flag 0 and reloaded. These are the opposite values
                ' to those the success path uses.
                SetControlToInputBtn(False)
                SetControlToCommitBtn(False)
                SetControlToBeforeInvoiceSevenList(0)
                SetDataToBeforeInvoceSevenList()
            Catch ex As Business.BusinessException
                ' Business errors only show the error dialog and leave the controls as they are.
                MessageBoxViewer.ShowErrorDialog(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Finds the grid's child VScrollBar and keeps it in spr_BeforeInvoiceSevenVsBar. When
        ''' every row fits on screen, or there are no rows, the bar is forced visible but disabled.
        ''' When rows overflow, the bar is left alone.
        ''' </summary>
        Friend Sub Set_spr_BeforeInvoiceSeven_ScrollBar()
            Dim con As Control
            For Each con In spr_BeforeInvoiceSeven.Controls
                If TypeOf con Is System.Windows.Forms.VScrollBar Then
                    spr_BeforeInvoiceSevenVsBar = CType(con, System.Windows.Forms.VScrollBar)
                    If spr_BeforeInvoiceSeven.RowCount > 0 Then
                        ' Counts how many whole rows fit below the header, using row 0's height
                        ' for every row. For example, height 300, header 30 and row height 27 give
                        ' Int(270/27)=10. With 12 rows the loop exits untouched; with 8 the bar
                        ' becomes visible and disabled. Rows(0) is read only when RowCount > 0.
                        If spr_BeforeInvoiceSeven.RowCount > Int((spr_BeforeInvoiceSeven.Height - spr_BeforeInvoiceSeven.ColumnHeadersHeight) / spr_BeforeInvoiceSeven.Rows(0).Height) Then
                            Exit For
                        End If
                    End If
                    spr_BeforeInvoiceSevenVsBar.Visible = True
                    spr_BeforeInvoiceSevenVsBar.Enabled = False
                    Exit For
                End If
            Next
        End Sub

        ''' <summary>
        ''' Builds a new billing list for the login office and the chosen service month. It first
        ''' works out the claim month and, if a claim year record exists, asks for confirmation
        ''' before it clears and reloads both grids.
        ''' </summary>
        Private Sub DoCreation()
            Dim con As New Controller.Benefit.DataController

            Dim office As Business.Ledger.MOffice.TO.Office
            office = con.GetLoginOffice
            Dim claimYearinfo As Business.Sender.ClaimYearInfo = Business.Sender.ClaimYearInfo.GetInstance
            Dim targetFiscalYear As String = String.Empty
            Dim claimBase As Date
            ' Compares the two-digit day of the month as a string against "20". This matches a
            ' numeric comparison only because the day is zero-padded. Day 25 gives next month as
            ' the base, and day 20 keeps this month.
            If Now.ToString("yyyyMMdd").Substring(6, 2) > "20" Then
                '21日以降の場合、翌月を基準とする。
                claimBase = Now.AddMonths(1)
            Else
                '上記以外の場合、今月を基準とする。
                claimBase = Now
            End If
            ' Becomes a yyyyMM string. A December day after the 20th rolls over to the next year
            ' with month 01.
            targetFiscalYear = claimBase.ToString("yyyyMM")
            '請求先年度情報を検索
            Dim claimYear As Business.Sender.TO.ClaimYear = claimYearinfo.FindSevenClaimYearInfo(office, idt_ServiceMonth.DominicalDate, targetFiscalYear, "7111")

            Dim form As WaitingForm
            Dim msgParams(0) As String
            ' The claim month is turned into a Japanese-era month text, which is the parameter for
            ' confirmation message QKC073.
            msgParams(0) = Util.DateUtil.ToJapaneseMonth(targetFiscalYear)

            ' If no claim year record is found, the work goes ahead without asking. Otherwise any
            ' answer except No goes ahead.
            If claimYear Is Nothing OrElse MessageBoxViewer.ShowDialog("QKC073", msgParams) <> System.Windows.Forms.DialogResult.No Then

                ' The editing flag is set before any grid is touched.
                editting = True
                form = New WaitingForm
                Try
                    form.Show()
                    ' DoEvents lets the wait form paint before the work below blocks the UI
                    ' thread.
                    System.Windows.Forms.Application.DoEvents()

                    '事業所情報を削除します。
                    SetControlToOfficeSearchGroup(2)

                    '請求者情報を削除します。
                    SetControlToUserSearchGroup(2)

                    '請求管理仮保存一覧を削除します。
                    SetControlToBeforeInvoiceSevenList(0)
                    '請求管理提供分一覧を削除します。
                    SetControlToAfterInvoiceSevenList(0)

                    ' All action buttons are turned off while both lists are rebuilt. Only the
                    ' reference button is turned back on further down.
                    SetControlToInputBtn(False)
                    SetControlToReferenceBtn(False)
                    SetControlToCommitBtn(False)

                    ' A freshly built list is editable, so DoReference2 will open details in Open
                    ' mode rather than Reference mode.
                    resultInvoiceSeven = True

                    '請求管理仮保存一覧にデータを設定します。
                    SetDataToBeforeInvoceSevenList()
                    '請求被保険者一覧にデータを設定します。
                    SetUntransmissonInvoiceSevenInfoDataToAfterInvoceSevenList()

                    '請求者情報を検索します。
                    SetControlToUserSearchGroup(0)

                    '事業所情報を検索します。
                    SetControlToOfficeSearchGroup(1)

                    SetControlToAfterInvoiceSevenList(1)
                    ' Resets the display selector to its first entry after the after list is
                    ' filled.
                    icmb_Hyoji.SelectedIndex = 0

                    'タイトル行
                    SetDataToCountTitle()
                    ' Passes True here, while DoOpen passes False for a list loaded from history.
                    SetControlToTabInvoceSevenBefore(True)

                    SetSheetViewAddSelection(spr_AfterInvoiceSeven, 0)
                    SetControlToReferenceBtn(True)

                    tab_InvoiceSevenSelected(0)

                    ' The scroll bars are set up last, once both grids have their final row
                    ' counts.
                    spr_BeforeInvoiceSeven_ScrollBar_Load(spr_BeforeInvoiceSeven)
                    spr_AfterInvoiceSeven_ScrollBar_Load(spr_AfterInvoiceSeven)

                    '減算閾値初期選択
                    Dim claimMonth As String = Util.DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.JapaneseDate)
                    ' The reduction threshold group is keyed on the service month entered on
                    ' screen, not on the claim month worked out above.
                    SetSyoguKiazenKasanGroup(claimMonth)
                Catch ex As Exception
                    LogUtil.WriteLog(ex, Nothing)
                    ' Only the message goes on in the new exception. The full exception is kept
                    ' only in the log entry written above.
                    Throw New Business.BusinessException(ex.Message, Nothing)
                Finally
                    ' Closes the wait form on both success and failure.
                    form.Close()
                End Try

            End If
        End Sub

        ''' <summary>
        ''' Shows the history dialog for the service month and serviceKindCode. If the user picks an
        ''' entry, its list goes into transmissionInvoiceSevenList and the after grid is rebuilt
        ''' from it.
        ''' </summary>
        Private Sub DoOpen()

            Dim serviceMonth As String = Util.DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.JapaneseDate)
            Dim InvoiceSevenHistoryForm As New InvoiceSevenHistoryForm
            InvoiceSevenHistoryForm.ShowDialog(Me, serviceMonth, serviceKindCode)

            If InvoiceSevenHistoryForm.IsSelectedInvoiceSeven = True Then

                Dim tmpTransmissionInvoiceSevenList As IList = InvoiceSevenHistoryForm.GetInvoiceSevenInfoList
                ' Stored even when the dialog returns Nothing. In that case the grid work below is
                ' skipped.
                transmissionInvoiceSevenList = tmpTransmissionInvoiceSevenList
                ' Whether the picked entry is untransmitted decides resultInvoiceSeven, so details
                ' open as editable or read-only.
                resultInvoiceSeven = InvoiceSevenHistoryForm.IsUnTransmissionInvoiceSeven
                If tmpTransmissionInvoiceSevenList IsNot Nothing Then
                    editting = True
                    Dim form As New WaitingForm
                    Try
                        form.Show()
                        System.Windows.Forms.Application.DoEvents()
                        ' The after grid is filled only for services 7 and 8. For any other
                        ' service the grid keeps its old rows while the controls below are still
                        ' reset.
                        If offerService.GetOffer = Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.InvoiceSevenService7 _
                        Or offerService.GetOffer = Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.InvoiceSevenService8 Then
                            Dim seven2List As IList = tmpTransmissionInvoiceSevenList
                            SetDataToAfterInvoceSevenList2(seven2List)
                        End If

                        '事業所選択グループを非活性にする。
                        SetControlToOfficeSearchGroup(2)

                        '利用者選択グループを非活性にする。
                        SetControlToUserSearchGroup(2)

                        '請求管理仮保存一覧を非活性にする。
                        Call SetControlToBeforeInvoiceSevenList(0)
                        '請求被保険者一覧を活性にする。
                        Call SetControlToAfterInvoiceSevenList(1)

                        ' Runs the tab-change handling directly, because the tab is switched in
                        ' code rather than by the user.
                        DoInvoiceSevenTabSelectedIndexChanged()

                        'Spreadのヘッダー部
                        SetDataToCountTitle()

                        SetControlToTabInvoceSevenBefore(False)

                        SetSheetViewAddSelection(spr_BeforeInvoiceSeven, 0)
                        SetSheetViewAddSelection(spr_AfterInvoiceSeven, 0)
                        Call SetControlToReferenceBtn(True)
                        ' Moves to tab 1, the after list, whereas a new list in DoCreation stays
                        ' on tab 0.
                        tab_InvoiceSevenSelected(1)
                        spr_AfterInvoiceSeven_ScrollBar_Load(spr_AfterInvoiceSeven)
                    Catch ex As Exception
                        LogUtil.WriteLog(ex, Nothing)
                        Throw New Business.BusinessException(ex.Message, Nothing)
                    Finally
                        form.Close()
                    End Try
                End If
            End If

        End Sub

        ''' <summary>
        ''' Prints the single selected after-list row. It builds the style object from that row's
        ''' InvoiceSevenBasicInfo2 and then closes PrintPreviewForm on the thread that owns it.
        ''' </summary>
        Private Sub DoPrint2()
            Try
                Dim seven2cont As New Controller.Benefit.InvoiceSevenController
                Dim _reportDatas As IList = New ArrayList
                Dim control As New Controller.Benefit.DataController


                Dim invoiceSeven2Print As New Print.InvoiceSeven2ReportPrint
                ' Reads the data object kept in cell 6 of the first selected row. This needs at
                ' least one row selected.
                Dim invoiceSeven2BasicInfo As Business.Benefit.TO.InvoiceSevenBasicInfo2 = CType(Me.spr_AfterInvoiceSeven.Rows(Me.spr_AfterInvoiceSeven.SelectedRows(0).Index).Cells(6).Value, Business.Benefit.TO.InvoiceSevenBasicInfo2)
                Dim styleInvoiceSeven2 As Business.Benefit.IStyleInvoiceSeven2 = seven2cont.GetStyleInvoiceSeven2(invoiceSeven2BasicInfo)
                _reportDatas.Add(styleInvoiceSeven2)

                invoiceSeven2Print.Print(_reportDatas)
            Catch ex As Exception
                If PrintPreviewForm.InvokeRequired Then
                    ' When PrintPreviewForm belongs to another thread, the exception is passed to
                    ' that thread and raised there by onThrowException.
                    PrintPreviewForm.BeginInvoke(New ThrowExceptionsDelegate(AddressOf onThrowException), ex)
                Else
                    ' On this branch the close code after End Try is not reached.
                    Throw ex
                End If
            End Try
            ' Close is marshalled through BeginInvoke because a form must be closed on the thread
            ' that created it.
            If PrintPreviewForm.InvokeRequired Then
                PrintPreviewForm.BeginInvoke(New VoidDelegate(AddressOf PrintPreviewFormClose))
            Else

                PrintPreviewForm.Close()
            End If
        End Sub

        ''' <summary>
        ''' Raises a new Exception with only the original message, on whichever thread runs this
        ''' method.
        ''' </summary>
        Public Sub onThrowException(ex As Exception)
            Throw New Exception(ex.Message)
        End Sub

        ''' <summary>
        ''' Target of the VoidDelegate that DoPrint2 posts to the preview form's thread.
        ''' </summary>
        Public Sub PrintPreviewFormClose()
            PrintPreviewForm.Close()
        End Sub

        ''' <summary>
        ''' Opens the detail input dialog for the selected before-list row. If the dialog returns a
        ''' user, the row's cells are refreshed.
        ''' </summary>
        Private Sub DoInput()
            Dim serviceMonth As String = Util.DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.JapaneseDate)
            Dim creationUser As Business.Benefit.TO.InvoiceSevenCreationUser = CType(Me.spr_BeforeInvoiceSeven.Rows(Me.spr_BeforeInvoiceSeven.SelectedRows(0).Index).Cells(7).Value, Business.Benefit.TO.InvoiceSevenCreationUser)

            Dim form As New InvoiceSevenDetailInputForm
            Call form.ShowDialog(Me, offerService, creationUser)

            ' A non-Nothing return is the signal that the dialog committed. The cells below are
            ' then read from creationUser, the object that was passed in.
            Dim returnCreationUser As Business.Benefit.TO.InvoiceSevenCreationUser = form.GetReturnCreationUser
            If returnCreationUser IsNot Nothing Then
                Me.spr_BeforeInvoiceSeven.Rows(Me.spr_BeforeInvoiceSeven.SelectedRows(0).Index).Cells(1).Value = creationUser.GetName
                Me.spr_BeforeInvoiceSeven.Rows(Me.spr_BeforeInvoiceSeven.SelectedRows(0).Index).Cells(2).Value = creationUser.GetInsuredNo

                ' Drops the first two characters of the insurance number. This throws if the
                ' number is shorter than two characters.
                Me.spr_BeforeInvoiceSeven.Rows(Me.spr_BeforeInvoiceSeven.SelectedRows(0).Index).Cells(3).Value = creationUser.GetUser.GetInsuranceNo.Substring(2)
                ' Service 7 fills both the care state kind name (with argument 1) and the care
                ' manager number. Service 8 fills only the care manager number in cell 5.
                If offerService.GetOffer = Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.InvoiceSevenService7 Then
                    Me.spr_BeforeInvoiceSeven.Rows(Me.spr_BeforeInvoiceSeven.SelectedRows(0).Index).Cells(4).Value = creationUser.GetCareStateKaindName(1)
                    Me.spr_BeforeInvoiceSeven.Rows(Me.spr_BeforeInvoiceSeven.SelectedRows(0).Index).Cells(5).Value = creationUser.GetChargeCareManagerNumber()
                ElseIf offerService.GetOffer = Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.InvoiceSevenService8 Then
                    Me.spr_BeforeInvoiceSeven.Rows(Me.spr_BeforeInvoiceSeven.SelectedRows(0).Index).Cells(5).Value = creationUser.GetChargeCareManagerNumber()
                End If
                ' The object goes back into cell 7, where CheckBeforeInvoceSevenList reads it
                ' later.
                Me.spr_BeforeInvoiceSeven.Rows(Me.spr_BeforeInvoiceSeven.SelectedRows(0).Index).Cells(7).Value = creationUser
            End If
        End Sub

        Private Sub DoReference2()
            ' Both modes read the data object from cell 6 of the selected after-list row.
            Dim invoiceSeven2BasicInfo As Business.Benefit.TO.InvoiceSevenBasicInfo2 = CType(Me.spr_AfterInvoiceSeven.Rows(Me.spr_AfterInvoiceSeven.SelectedRows(0).Index).Cells(6).Value, Business.Benefit.TO.InvoiceSevenBasicInfo2)
            Dim form As New InvoiceSevenDetailReferenceForm2()

            ' When resultInvoiceSeven is True, the detail opens in Open mode and a commit writes
            ' the result back into the row. Otherwise it opens in Reference mode and nothing is
            ' written back.
            If resultInvoiceSeven Then
                form.ShowDialog(Me, invoiceSeven2BasicInfo, offerService, InvoiceSevenDetailReferenceForm2.DispMode.Open)
                If form.GetCommitResult Then
                    Dim invoiceSeven2BasicInfo2 As Business.Benefit.TO.InvoiceSevenBasicInfo2 = form.GetInvoiceSevenBasicInfo
                    Me.spr_AfterInvoiceSeven.Rows(Me.spr_AfterInvoiceSeven.SelectedRows(0).Index).Cells(0).Value = invoiceSeven2BasicInfo2.GetName
                    Me.spr_AfterInvoiceSeven.Rows(Me.spr_AfterInvoiceSeven.SelectedRows(0).Index).Cells(1).Value = invoiceSeven2BasicInfo2.GetInsuredNo
                    ' Takes six characters starting at index 2, so the insurance number must be at
                    ' least eight characters long.
                    Me.spr_AfterInvoiceSeven.Rows(Me.spr_AfterInvoiceSeven.SelectedRows(0).Index).Cells(2).Value = invoiceSeven2BasicInfo2.GetInsuranceNo.Substring(2, 6)
                    Me.spr_AfterInvoiceSeven.Rows(Me.spr_AfterInvoiceSeven.SelectedRows(0).Index).Cells(4).Value = invoiceSeven2BasicInfo2.GetServiceUnitageTotal()
                    Me.spr_AfterInvoiceSeven.Rows(Me.spr_AfterInvoiceSeven.SelectedRows(0).Index).Cells(5).Value = invoiceSeven2BasicInfo2.GetChargeCareManagerNumber()
                    ' Cell 6 is replaced with the returned object, so later print, delete or
                    ' reference actions use the edited data.
                    Me.spr_AfterInvoiceSeven.Rows(Me.spr_AfterInvoiceSeven.SelectedRows(0).Index).Cells(6).Value = invoiceSeven2BasicInfo2
                End If
            Else
                form.ShowDialog(Me, invoiceSeven2BasicInfo, offerService, InvoiceSevenDetailReferenceForm2.DispMode.Reference)
            End If
            '編集中ステータスを戻すため、一覧をアクティブにする
            Me.ActiveControl = Me.spr_AfterInvoiceSeven
        End Sub

        'Style7、Style8の削除
        Private Sub DoDelete()
            ' For services 7 and 8, a confirmation is asked before anything changes, then the
            ' selected row's style is deleted and both lists are reloaded with the selection
            ' restored.
            Dim seven2cont As New Controller.Benefit.InvoiceSevenController
            If offerService.GetOffer = Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.InvoiceSevenService7 _
            Or offerService.GetOffer = Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.InvoiceSevenService8 Then
                Dim seven2Info2 As Business.Benefit.TO.InvoiceSevenBasicInfo2 = CType(Me.spr_AfterInvoiceSeven.Rows(Me.spr_AfterInvoiceSeven.SelectedRows(0).Index).Cells(6).Value, Business.Benefit.TO.InvoiceSevenBasicInfo2)
                Dim styleInvoiceSeven2 As Business.Benefit.IStyleInvoiceSeven2 = seven2cont.GetStyleInvoiceSeven2(seven2Info2)

                ' Style number "12" gets message QKC066 and every other style gets QKC067.
                ' Answering No returns before any state changes.
                If styleInvoiceSeven2.GetInvoiceSevenBasicInfo.GetStyleNo.Equals("12") Then
                    If MessageBoxViewer.ShowDialog("QKC066") = System.Windows.Forms.DialogResult.No Then Exit Sub
                Else
                    If MessageBoxViewer.ShowDialog("QKC067") = System.Windows.Forms.DialogResult.No Then Exit Sub
                End If
            End If

            Dim form As WaitingForm

            form = New WaitingForm
            Try

                ' The delete button is disabled before the wait form shows.
                tlb_btn_Delete.Enabled = False
                form.Show()
                System.Windows.Forms.Application.DoEvents()

                ' The selected index is saved before the reload so a nearby row can be selected
                ' afterwards.
                afterInvoiceSevenActiveRow = Me.spr_AfterInvoiceSeven.SelectedRows(0).Index

                Dim con As New Controller.Benefit.DataController

                'Style7、Style8を削除します。
                If offerService.GetOffer = Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.InvoiceSevenService7 _
                Or offerService.GetOffer = Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.InvoiceSevenService8 Then
                    ' The style object is built again from the grid here, rather than reusing the
                    ' one from the confirmation step.
                    Dim seven2Info As Business.Benefit.TO.InvoiceSevenBasicInfo2 = CType(Me.spr_AfterInvoiceSeven.Rows(Me.spr_AfterInvoiceSeven.SelectedRows(0).Index).Cells(6).Value, Business.Benefit.TO.InvoiceSevenBasicInfo2)
                    Dim styleInvoiceSeven2 As Business.Benefit.IStyleInvoiceSeven2 = seven2cont.GetStyleInvoiceSeven2(seven2Info)
                    styleInvoiceSeven2.DeleteStyle()
                End If

                '請求管理仮一覧にデータを設定します。
                SetDataToBeforeInvoceSevenList()

                '請求管理提供分一覧にデータを設定します。
                SetUntransmissonInvoiceSevenInfoDataToAfterInvoceSevenList()

                '入力ボタンの活性化
                SetControlToInputBtn(True)
                '確定ボタンの活性化
                SetControlToCommitBtn(True)
                'プレビュー・参照ボタンの活性化
                SetControlToReferenceBtn(True)

                '請求管理仮保存一覧の先頭を選択状態にする。
                SetSheetViewAddSelection(spr_BeforeInvoiceSeven, 0)
                ' The highlight color is applied only when the before list is enabled, but the
                ' active row is reset to 0 either way.
                If spr_BeforeInvoiceSeven.Enabled = True Then
                    SetSelectBackColorToBeforeInvoiceSevenList(0)
                End If
                beforeInvoiceSevenActiveRow = 0

                '請求被保険者一覧を選択状態にする。
                Dim scrollRow As Integer = 0

                ' Keeps the old selection within the reloaded rows. For example, old row 4 with 4
                ' rows left (0 to 3) gives 3. With zero rows RowCount-1 is -1, so this branch
                ' already yields -1.
                If afterInvoiceSevenActiveRow > Me.spr_AfterInvoiceSeven.RowCount - 1 Then
                    scrollRow = Me.spr_AfterInvoiceSeven.RowCount - 1
                Else
                    If Me.spr_AfterInvoiceSeven.RowCount = 0 Then
                        scrollRow = -1
                    Else
                        scrollRow = afterInvoiceSevenActiveRow
                    End If
                End If

                ' The value passed can be -1 when the after list is empty.
                SetSheetViewAddSelection(spr_AfterInvoiceSeven, scrollRow)
                spr_AfterInvoiceSeven_ScrollBar_Load(spr_AfterInvoiceSeven)

                'ツールバーボタン制御
                SetControlToToolbarBySpreadActiveRow()

            Catch ex As Exception
                LogUtil.WriteLog(ex, Nothing)
                Throw New Business.BusinessException(ex.Message, Nothing)
            Finally
                form.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Runs the row checks first, outside the wait form, so a check failure shows its message
        ''' without the wait form. Only then does it save for services 7 and 8.
        ''' </summary>
        Private Sub DoPreservationPreprocessing()
            Try
                ' Its InvalidDataException is caught by the outer handler below.
                CheckBeforeInvoceSevenList()
                Dim form As New WaitingForm
                Try
                    form.Show()
                    System.Windows.Forms.Application.DoEvents()

                    If offerService.GetOffer = Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.InvoiceSevenService7 _
                    Or offerService.GetOffer = Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.InvoiceSevenService8 Then
                        ' An InvalidDataException from here is handled by the inner Catch. Other
                        ' errors become BusinessException, which the outer handler does not catch.
                        DoPreservation2()
                    End If
                Catch ex As InvalidDataException
                    ' GetParams is passed here even when it is Nothing, unlike in DoSetUser.
                    MessageBoxViewer.ShowDialog(ex.GetCode(), ex.GetParams)
                    If Not ex.GetControl Is Nothing Then
                        ex.GetControl.Focus()
                    End If
                Catch ex As Exception
                    LogUtil.WriteLog(ex, Nothing)
                    Throw New Business.BusinessException(ex.Message, Nothing)
                Finally
                    form.Close()
                End Try
            Catch ex As InvalidDataException
                MessageBoxViewer.ShowDialog(ex.GetCode(), ex.GetParams)
                If Not ex.GetControl Is Nothing Then
                    ex.GetControl.Focus()
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Walks the before list top to bottom and checks only the rows whose cell 0 is true. At
        ''' the first checked row that fails, it selects and highlights that row, updates
        ''' beforeInvoiceSevenActiveRow and throws a coded InvalidDataException. If no row is
        ''' checked at all, it throws WKN105.
        ''' </summary>
        Private Sub CheckBeforeInvoceSevenList()
            Dim serviceDate As String = Util.DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.JapaneseDate)

            Dim uncheck As Boolean = False
            For i As Integer = 0 To spr_BeforeInvoiceSeven.RowCount - 1
                ' CBool turns an empty cell into False, so such rows are skipped.
                If CBool(spr_BeforeInvoiceSeven.Rows(i).Cells(0).Value) Then
                    uncheck = True
                    Dim creationUser As Business.Benefit.TO.InvoiceSevenCreationUser = CType(spr_BeforeInvoiceSeven.Rows(i).Cells(7).Value, Business.Benefit.TO.InvoiceSevenCreationUser)
                    Dim user As Business.Ledger.MUser.TO.User = creationUser.GetUser

                    ' The return value is not kept. The call runs before IsLifeInsurance is read.
                    user.GetUserCareStateByEndOfMonth(serviceDate)
                    If user.IsLifeInsurance Then
                        ' Starts as True, meaning no public expense with law number "12" has been
                        ' found yet. An empty expense list leaves it True and raises WKN123.
                        Dim iscjyouki As Boolean = True
                        Dim userPublicExpenseList As IList
                        userPublicExpenseList = user.GetUserPublicExpenses(serviceDate)

                        For Each userPublicExpense As Business.Ledger.MUser.TO.UserPublicExpense In userPublicExpenseList
                            If userPublicExpense.GetPublicExpense().GetLawNo().Equals("12") Then
                                iscjyouki = False
                                Exit For
                            End If
                        Next

                        If iscjyouki = True Then
                            SetSheetViewAddSelection(spr_BeforeInvoiceSeven, i)
                            SetSelectBackColorToBeforeInvoiceSevenList(i)
                            beforeInvoiceSevenActiveRow = i
                            Throw New InvalidDataException("WKN123")
                        End If
                    Else
                        ' Users who are not on life insurance need a user service creation date
                        ' for the service month, or WKN124 is raised.
                        If user.GetUserService.GetCreationDate.Equals("") Then
                            SetSheetViewAddSelection(spr_BeforeInvoiceSeven, i)
                            SetSelectBackColorToBeforeInvoiceSevenList(i)
                            beforeInvoiceSevenActiveRow = i
                            Throw New InvalidDataException("WKN124")
                        End If
                    End If

                    ' Only service 7 also requires a care state kind code (WKN099) and a care
                    ' manager number (WKN100).
                    If offerService.GetOffer = Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.InvoiceSevenService7 Then
                        '介護者区分が存在しない場合、エラー
                        If creationUser.GetCareStateKaindCode.Equals("") Then
                            SetSheetViewAddSelection(spr_BeforeInvoiceSeven, i)
                            SetSelectBackColorToBeforeInvoiceSevenList(i)
                            beforeInvoiceSevenActiveRow = i
                            Throw New InvalidDataException("WKN099")
                        End If

                        '担当ケアマネージャー氏名番号が存在しない場合、エラー
                        If creationUser.GetChargeCareManagerNumber.Equals("") Then
                            SetSheetViewAddSelection(spr_BeforeInvoiceSeven, i)
                            SetSelectBackColorToBeforeInvoiceSevenList(i)
                            beforeInvoiceSevenActiveRow = i
                            Throw New InvalidDataException("WKN100")
                        End If
                    End If

                End If
            Next

            ' The flag is set by any checked row, even one that fails a check, but a failing row
            ' throws before this point.
            If Not uncheck Then
                Throw New InvalidDataException("WKN105")
            End If
        End Sub

    End Class

End Namespace
