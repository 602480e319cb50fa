' Implements the button and menu actions of a claim-list form that has three grids: a condition
' grid, a pre-claim target grid and a post-claim result grid. Creation and Open load the grids.
' Each loader first disables the areas with mode 0, fills them, then re-enables them with mode 1
' and selects row 0. The post-claim grid keeps each InvoiceSevenSOResult in cell 5 and the target
' grid keeps each InvoiceSevenSOCreationUser in cell 6, and Reference, Print and Delete read the
' selected object back from there. The resultInvoiceSevenSO flag, set on reset, creation and open,
' decides whether Reference allows committing changes.
Imports System.Resources

Imports Business.Benefit
Imports Business.Benefit.TO
Imports Business

Namespace UI.Benefit
''' <summary>
''' 制御マスタ機能の国保請求一覧クラスです
''' </summary>
Partial Public Class InvoiceSevenSOUserListControl
    Inherits Form
    Implements IMenuClosingHandler

    '----------------------------------------------------------------------
    ' 変数定義
    '----------------------------------------------------------------------

#Region "変数定義"
    '前

    '後

    '予定如何

    '基本帳票行数
    '明細帳票行数
    '基本帳票行数(施設入居者用)
    '明細帳票行数(施設入居者用)


    '削除した情報を保持する

    '表示の選択状況

#End Region


#Region "国保請求情報をシート(請求後)に設定する"
    ''' <summary>
    ''' 国保請求情報をシート(請求後)に設定する
    ''' </summary>
    ''' <param name="invoiceSevenSOInfoList">国保請求情報リスト</param>
    ''' <remarks></remarks>
    Private Sub SetDataToAfterInvoceSevenSOList(ByVal invoiceSevenSOInfoList As IList)

        ' The same counter is later reused as the row index that fills the grid.
        Dim count As Integer = 0

        ' A Nothing list only resets the displayed count to 0 and leaves the grid rows as they
        ' were.
        If invoiceSevenSOInfoList Is Nothing Then
            '件数を0に設定
            SetDataToAfterUserCount(0)
        Else
            Dim afterInvoiceSevenSOCnt As Integer
            afterInvoiceSevenSOCnt = invoiceSevenSOInfoList.Count

            ' Sizing the grid to the list first means Rows(count) exists for every index the fill
            ' loop visits.
            spr_AfterInvoiceSevenSO.RowCount = afterInvoiceSevenSOCnt

            Dim sortTextCol As String = String.Empty

            ' With an empty list sortTextCol stays empty, so no sort branch runs and the fill loop
            ' does nothing.
            If invoiceSevenSOInfoList.Count = 0 Then
                icmb_Hyoji.Enabled = False
            Else
                ' hyojiSelected picks the order: "1" is by furigana, "2" is by insured number and
                ' "3" is by insurance number.
                sortTextCol = hyojiSelected
            End If

            Dim afterTKKLList As IList = New ArrayList
            Dim nameSortKana As IList = New ArrayList
            Dim nameSort As IList = New ArrayList

            If sortTextCol.Equals("1") Then
                ' Entries with a furigana are sorted by furigana, then insured number, then
                ' insurance number. Entries with an empty furigana are appended after them, so a
                ' blank reading never sorts ahead of "ア".
                nameSortKana = (From invoiceSevenInfo As InvoiceSevenSOResult In invoiceSevenSOInfoList
                                Where Not invoiceSevenInfo.GetHurigana().Equals(String.Empty)
                                Order By invoiceSevenInfo.GetHurigana(), invoiceSevenInfo.GetInsuredNo(), invoiceSevenInfo.GetInsuranceNo()
                                ).ToList
                ' All furigana here are empty, so in practice these rows are ordered by insured
                ' number and then insurance number.
                nameSort = (From invoiceSevenInfo As InvoiceSevenSOResult In invoiceSevenSOInfoList
                            Where invoiceSevenInfo.GetHurigana().Equals(String.Empty)
                            Order By invoiceSevenInfo.GetHurigana(), invoiceSevenInfo.GetInsuredNo(), invoiceSevenInfo.GetInsuranceNo()
                            ).ToList

                ' Appending keeps the kana-sorted block first and the blank-furigana block after
                ' it, each in its own order.
                For Each tkkl As InvoiceSevenSOResult In nameSort
                    nameSortKana.Add(tkkl)
                Next
                afterTKKLList = nameSortKana

            ElseIf sortTextCol.Equals("2") Then

                ' Insured number is the primary key here, with insurance number breaking ties.
                afterTKKLList = (From invoiceSevenInfo As InvoiceSevenSOResult In invoiceSevenSOInfoList
                                 Order By invoiceSevenInfo.GetInsuredNo(), invoiceSevenInfo.GetInsuranceNo()
                                 ).ToList()
            ElseIf sortTextCol.Equals("3") Then

                ' Same keys as option "2" in reverse priority, which groups rows by insurance
                ' number.
                afterTKKLList = (From invoiceSevenInfo As InvoiceSevenSOResult In invoiceSevenSOInfoList
                                    Order By invoiceSevenInfo.GetInsuranceNo(), invoiceSevenInfo.GetInsuredNo()
                                    ).ToList()
            End If

            count = 0
            While count < afterTKKLList.Count
                ' The row index and list index match because RowCount was set to the list count
                ' above.
                Dim invoiceSevenSO As InvoiceSevenSOResult = CType(afterTKKLList(count), InvoiceSevenSOResult)
                With spr_AfterInvoiceSevenSO.Rows(count)
                    .Cells(0).Value = invoiceSevenSO.GetName
                    .Cells(1).Value = invoiceSevenSO.GetInsuredNo()
                    ' Takes six characters from the third onward, so "12345678" shows as "345678".
                    ' A number shorter than eight characters makes Substring throw
                    ' ArgumentOutOfRangeException.
                    .Cells(2).Value = invoiceSevenSO.GetInsuranceNo().Substring(2, 6)
                    .Cells(3).Value = invoiceSevenSO.GetServiceCode()
                    .Cells(4).Value = invoiceSevenSO.GetUnitage()
                    ' The whole result object is stored in the row so later actions can recover it
                    ' from the selected row.
                    .Cells(5).Value = invoiceSevenSO
                End With
                count = count + 1
            End While

            ' The displayed count comes from the grid's row count, which equals the list count.
            SetDataToAfterUserCount(spr_AfterInvoiceSevenSO.RowCount)

        End If

    End Sub
#End Region

    ''' <summary>
    ''' 国保請求情報のデータをシート(請求後)に設定します
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetUntransmissonInvoiceSevenSOInfoDataToAfterInvoceSevenSOList()

        Dim nendo As String = Util.DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.JapaneseDate())
        Dim invoiceSevenSOController As New Controller.Benefit.InvoiceSevenSOController
        ' Looks up the claim year that has not yet been transmitted for that month.
        Dim claimYear As Sender.TO.ClaimYear = invoiceSevenSOController.GetUntransmissionClaimYear(nendo)

        ' With no such claim year the post-claim grid is left unchanged.
        If claimYear Is Nothing Then
            Return
        End If

        ' Loads that claim year's results and sends them through the sorting and filling routine
        ' above.
        Me.SetDataToAfterInvoceSevenSOList(invoiceSevenSOController.GetInvoiceSevenSOResult(claimYear))

    End Sub


#Region "サービス提供年月設定"
    ''' <summary>
    ''' サービス提供年月を設定します。
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DoSetServiceMonth()

        'Grid前制御
        SetControlToServiceMonthGroup(1)
        'ツールバー制御
        SetControlToToolbar(1)

    End Sub

#End Region

#Region "リセット"
    ''' <summary>
    ''' 画面を初期化します。
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DoReset()

        ' Mode 0 is applied to every area and the toolbar, returning the form to its pre-search
        ' state before the buttons are disabled.
        Me.SetControlToServiceMonthGroup(0)
        Me.SetControlToBeforeInvoiceSevenSOList(0)
        Me.SetControlToConditionInvoiceSevenSOList(0)
        Me.SetControlToAfterInvoiceSevenSOList(0)
        Me.SetControlToToolbar(0) ''ツールバー制御

        'ボタン
        Me.SetControlToSetServiceCodeBtn(False)
        Me.SetControlToInputBtn(False)
        Me.SetControlToReferenceBtn(False)
        Me.SetControlToCommitBtn(False)

        '予定取得フラグ
        Me.resultInvoiceSevenSO = True

        ' The count titles are refreshed after all grids have been reset.
        Me.SetDataToCountTitle()

        Me.SetControlToTabInvoceSevenSOBefore(True)

        ' Brings the first tab to the front after the reset.
        Me.tab_InvoiceSevenSOSelected(0)

    End Sub

#End Region

#Region "サービスコード設定ボタン押下"
    ''' <summary>
    ''' 「サービスコード設定」ボタンを押したときの処理を制御します。
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DoSetServiceCode()

        ' An InvalidDataException shows its message code and focuses the control it names. A
        ' BusinessException shows the error dialog instead.
        Try
            'コントロール制御
            Me.SetControlToSetServiceCodeBtn(False)
            ' The condition grid's fore colour is updated and its selection cleared, so only the
            ' target grid shows a selected row afterwards.
            Me.SetForeColorToConditionInvoiceSevenSOList()

            Me.spr_ConditionInvoiceSevenSO.ClearSelection()

            ' The target grid is enabled with row 0 selected and highlighted.
            ' beforeInvoiceSevenSOActiveRow is set to 0 so the stored active row matches the
            ' visible selection.
            Me.SetControlToBeforeInvoiceSevenSOList(1)
            Me.SetSheetViewAddSelection(Me.spr_BeforeInvoiceSevenSO, 0)


            'データ設定を背景色設定するのであれば下記の行が必要
            Me.SetSelectBackColorToBeforeInvoiceSevenSOList(0)

            '行を選択
            Me.beforeInvoiceSevenSOActiveRow = 0

            'ボタン
            Me.SetControlToInputBtn(True)

            ' Input and Commit become available only once the target grid is active.
            Me.SetControlToCommitBtn(True)


            ' Switches back to the first tab after the controls change.
            Me.tab_InvoiceSevenSOSelected(0)

        Catch ex As InvalidDataException

            MessageBoxViewer.ShowDialog(ex.GetCode)
            If ex.GetControl IsNot Nothing Then
                ex.GetControl.Focus()
            End If

        Catch ex As BusinessException

            MessageBoxViewer.ShowErrorDialog(ex)

        End Try

    End Sub

#End Region

#Region "作成ボタン押下"
    ''' <summary>
    ''' 「サービス」ボタンを押したときの処理を制御します。
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DoCreation()

        '年度の取得
        '請求情報リスト
        Dim controllerData As New Controller.Benefit.DataController()

        ' The logged-in office is one of the inputs for finding the claim year.
        Dim tmpJigyousya As Global.Business.Ledger.MOffice.TO.Office
        tmpJigyousya = controllerData.GetLoginOffice

        Dim cy As Sender.ClaimYearInfo
        cy = Sender.ClaimYearInfo.GetInstance()

        Dim claimYM As String = String.Empty

        ' Compares the day of the month as a two-character string. Days "21" to "31" are greater
        ' than "20", so a day of "25" claims next month's year-month, while "20" or earlier claims
        ' the current one.
        If Now.ToString("yyyyMMdd").Substring(6, 2) > "20" Then
            claimYM = Now.AddMonths(1).ToString("yyyyMM")
        Else
            claimYM = Now.ToString("yyyyMM")
        End If

        '国保請求分の対象年度を取得する処理
        Dim claimYear As Sender.TO.ClaimYear = cy.FindSevenClaimYearInfo(tmpJigyousya, Me.idt_ServiceMonth.DominicalDate, claimYM, _
                                                                          "7113")

        ' The claim month in Japanese form is the single parameter of the confirmation message.
        Dim messageList(0) As String
        messageList(0) = Util.DateUtil.ToJapaneseMonth(claimYM)
        ' With no existing claim year the load proceeds without asking. If one exists a
        ' confirmation is shown, and only a No answer skips the reload.
        If claimYear Is Nothing OrElse MessageBoxViewer.ShowDialog("QKC073", _
                        messageList) <> DialogResult.No Then

            ' Marks the form as having loaded data.
            Me.editting = True

            ' DoEvents lets the waiting form paint before the long, synchronous loading on the UI
            ' thread.
            Dim waiting As New WaitingForm
            Try
                waiting.Show()
                Application.DoEvents()
                '請求
                Me.SetControlToConditionInvoiceSevenSOList(0)
                '請求対象
                Me.SetControlToSetServiceCodeBtn(False)
                ' Every area is disabled before loading so the user cannot act on half-filled
                ' grids.
                Me.SetControlToBeforeInvoiceSevenSOList(0)
                '請求後
                Me.SetControlToAfterInvoiceSevenSOList(0)
                'ボタン
                Me.SetControlToInputBtn(False)
                Me.SetControlToReferenceBtn(False)
                Me.SetControlToCommitBtn(False)
                '予定取得フラグ
                Me.resultInvoiceSevenSO = True
                ''表示データをセット
                '請求
                Me.SetDataToConditionInvoiceSevenSOList()
                '請求対象
                Me.SetDataToBeforeInvoceSevenSOList()
                '請求後
                Me.SetUntransmissonInvoiceSevenSOInfoDataToAfterInvoceSevenSOList()

                ' After loading, the condition grid is enabled first with its first row selected,
                ' then the service-code button and the post-claim grid.
                Me.SetControlToConditionInvoiceSevenSOList(1)
                Me.SetSheetViewAddSelection(Me.spr_ConditionInvoiceSevenSO, 0)

                Me.SetControlToSetServiceCodeBtn(True)
                Me.SetControlToAfterInvoiceSevenSOList(1)

                '表示の初期化
                Me.icmb_Hyoji.SelectedIndex = 0

                ' The titles are refreshed only after all three grids hold their new rows, so the
                ' counts match the data.
                Me.SetDataToCountTitle()

                Me.SetControlToTabInvoceSevenSOBefore(True)

                Me.SetSheetViewAddSelection(Me.spr_AfterInvoiceSevenSO, 0)
                Me.SetControlToReferenceBtn(True)
                'データ取得後に初期化されるので先頭のタブを選択します。
                Me.tab_InvoiceSevenSOSelected(0)

            Catch ex As Exception
                ' Any failure is logged and rethrown as a BusinessException carrying the same
                ' message. The Finally still closes the waiting form.
                Util.Logger.LogUtil.WriteLog(ex, Nothing)
                Throw New BusinessException(ex.Message, Nothing)

            Finally
                waiting.Close()
            End Try

        End If

    End Sub

#End Region

#Region "開くボタン押下"
    ''' <summary>
    ''' 「開く」クリックイベント発生処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DoOpen()

        ' The same converted service month used by the loaders is handed to the history dialog.
        Dim nendo As String = Util.DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.JapaneseDate())

        Dim invoiceSevenSOHistoryForm As New InvoiceSevenSOHistoryForm
        invoiceSevenSOHistoryForm.ShowDialog(Me, nendo)

        ' If the dialog closes without a selection, the form keeps its current state.
        If invoiceSevenSOHistoryForm.IsSelectedInvoiceSevenSO() = False Then

            Return
        End If

        ' The chosen list is stored before the Nothing check. IsUnTransmissionInvoiceSevenSO then
        ' sets the flag that lets DoReference commit edits.
        Dim invoiceSevenSOInfoList As IList = invoiceSevenSOHistoryForm.GetInvoiceSevenSOInfoList()
        '請求分である国保請求情報リストを保持
        Me.transmissionInvoiceSevenSOList = invoiceSevenSOInfoList
        '予定を取得したか、しないかをセット
        Me.resultInvoiceSevenSO = invoiceSevenSOHistoryForm.IsUnTransmissionInvoiceSevenSO()

        ' A selection with no list stops here, after the stored list and the flag have already
        ' been updated.
        If invoiceSevenSOInfoList Is Nothing Then

            Return
        End If

        Me.editting = True

        Dim waiting As New WaitingForm
        Try
            waiting.Show()
            Application.DoEvents()

            ''表示データをセット
            Me.SetDataToAfterInvoceSevenSOList(invoiceSevenSOInfoList)

            '検索対象グリッド制御 
            Me.SetControlToConditionInvoiceSevenSOList(0)

            '請求対象グリッド制御 
            Me.SetControlToBeforeInvoiceSevenSOList(0)

            '請求後グリッド制御 
            Me.SetControlToAfterInvoiceSevenSOList(1)

            Me.SetControlToSetServiceCodeBtn(False)

            ' The tab-change handler is called directly so the tab-dependent state matches the
            ' data just loaded.
            Me.DoInvoiceSevenSOTabSelectedIndexChanged()

            Me.SetDataToCountTitle()

            ' Passes False, whereas Creation and Reset pass True.
            Me.SetControlToTabInvoceSevenSOBefore(False)

            '選択状態の設定
            Me.SetSheetViewAddSelection(Me.spr_BeforeInvoiceSevenSO, 0)
            Me.SetSheetViewAddSelection(Me.spr_AfterInvoiceSevenSO, 0)
            '照会or予定データ表示
            Me.SetControlToReferenceBtn(True)

            ''データ取得後に初期化されるので2番目のタブを選択します。
            Me.tab_InvoiceSevenSOSelected(1)

            ' Scroll bars are recalculated after the rows and selection are final.
            Me.spr_AfterInvoiceSevenSO_ScrollBar_Load(Me.spr_AfterInvoiceSevenSO)

        Catch ex As Exception
            Util.Logger.LogUtil.WriteLog(ex, Nothing)
            Throw New BusinessException(ex.Message, Nothing)

        Finally
            waiting.Close()
        End Try

    End Sub
#End Region

#Region "印刷処理"
    ''' <summary>
    ''' 印刷ボタン押下時の処理を行います
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DoPrint()

        'プレビュー画面を表示するスレッドを作成する
        Dim previewThread As Threading.Thread = New Threading.Thread( _
        New Threading.ThreadStart(AddressOf PrintReport))

        '印刷プレビュー画面の表示
        previewThread.Start()

        ' The preview is shown modally on the UI thread while PrintReport runs on the worker
        ' thread. The worker closes the preview when it finishes, which ends this ShowDialog call.
        Me.PrintPreviewForm.ShowDialog()

        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Runs on the worker thread started by DoPrint. It prints the selected post-claim row, and it
    ''' reaches PrintPreviewForm through BeginInvoke whenever InvokeRequired is true.
    ''' </summary>
    Private Sub PrintReport()


        Try
            Dim Benefit As New Controller.Benefit.DataController

            Dim selectInvoiceSevenSO As InvoiceSevenSOResult
            ' Reads the result object kept in cell 5 of the first selected row, so a row must be
            ' selected.
            selectInvoiceSevenSO = Me.spr_AfterInvoiceSevenSO.Rows(Me.spr_AfterInvoiceSevenSO.SelectedRows().Item(0).Index).Cells(5).Value

            Dim invoiceSevenSOController As New Controller.Benefit.InvoiceSevenSOController
            Dim summaryList As IList = New ArrayList()
            Dim imu_User As Business.Ledger.MUser.TO.User
            imu_User = invoiceSevenSOController.GetUser(selectInvoiceSevenSO.GetInsuredNo, selectInvoiceSevenSO.GetInsuranceNo)
            ' The summary list holds a single style built from the selected result and its user
            ' record.
            summaryList.Add(invoiceSevenSOController.GetStyle(selectInvoiceSevenSO, imu_User))

            ' With one style there is one basic page. If GetDetailPage returns 2, allPage is 3.
            Dim basicPage As Integer = summaryList.Count
            Dim detailPage As Integer
            detailPage = GetDetailPage(summaryList)
            Dim allPage As Integer = basicPage + detailPage

            Dim PageCnt As Integer = 0
            '印刷処理部品を使ってプリントを行う
            Dim title As String = Application.StartupPath & "\Report\InvoiceSevenSO.xml"

            Dim xmlpath As String = Nothing
            ' The two report layouts are joined with "|", the same separator used for the CSV
            ' paths.
            xmlpath = Application.StartupPath & "\Report\Basic13.xml" + "|" + Application.StartupPath & "\Report\Detail.xml"

            Dim csvpath As String = Nothing

            ' Both printers receive the same PageCnt and allPage, so their page numbering shares
            ' one total.
            Call New Print.InvoiceSevenSOReportPrint(Me).Print2(PageCnt, allPage, summaryList)

            Call New Print.DetailSOReportPrint().Print(PageCnt, allPage, summaryList)


            ' csvpath starts as Nothing, and VB concatenation treats Nothing as empty. If only
            ' Detail.csv exists, the path therefore begins with "|".
            If System.IO.File.Exists(Application.StartupPath & "\Report\Basic2.csv") Then
                csvpath = csvpath & Application.StartupPath & "\Report\Basic2.csv"
            End If

            If System.IO.File.Exists(Application.StartupPath & "\Report\Detail.csv") Then
                csvpath = csvpath & "|" & Application.StartupPath & "\Report\Detail.csv"
            End If

            ' The CSV data and layouts are combined under the title file, which is then printed.
            Print.PrintFileUnite.ReportCapsule(csvpath, xmlpath, title)
            Print.PrintFileUnite.DoReportPrintXcp(title, 1, "1")


        Catch bex As BusinessException
            ' On the worker thread a business error is marshalled to the UI thread and shown as a
            ' warning instead of being thrown.
            If Me.PrintPreviewForm.InvokeRequired = True Then
                Me.PrintPreviewForm.BeginInvoke( _
                    New ThrowBusinessExceptionsDelegate(AddressOf Me.onThrowBusinessException), _
                    New Object() {bex})
            Else
                Throw bex
            End If

        Catch ex As Exception
            ' Other errors are marshalled to onThrowException, which rethrows them on the UI
            ' thread.
            If Me.PrintPreviewForm.InvokeRequired = True Then
                Me.PrintPreviewForm.BeginInvoke( _
                    New ThrowExceptionsDelegate(AddressOf Me.onThrowException), _
                    New Object() {ex})
            Else
                Throw ex
            End If
        End Try


        ' This point is reached after success or after an error has been marshalled, so the
        ' preview always closes and DoPrint's modal wait ends.
        If Me.PrintPreviewForm.InvokeRequired = True Then
            Me.PrintPreviewForm.BeginInvoke(New VoidDelegate(AddressOf Me.PrintPreviewFormClose))
        Else
            Me.PrintPreviewForm.Close()
        End If

    End Sub

    ''' <summary>
    ''' BeginInvoke target that shows a business error as a warning on the UI thread.
    ''' </summary>
    Public Sub onThrowBusinessException(ByVal ex As BusinessException)
        MessageBoxViewer.ShowWarningDialog(ex)
    End Sub

    ''' <summary>
    ''' BeginInvoke target that rethrows the worker's error on the UI thread, keeping only its
    ''' message.
    ''' </summary>
    Public Sub onThrowException(ByVal ex As Exception)
        Throw New Exception(ex.Message)
    End Sub

    ''' <summary>
    ''' BeginInvoke target that closes the preview from the UI thread.
    ''' </summary>
    Public Sub PrintPreviewFormClose()
        Me.PrintPreviewForm.Close()
    End Sub

#End Region

#Region "一括印刷処理"
    ''' <summary>
    ''' 一括印刷ボタン押下時の処理を行います
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DoBatchPrint()

        ' The batch-print dialog receives the sub-item of the current display choice and the
        ' post-claim grid itself as its data. The dialog is disposed after it closes.
        Dim invoiceSevenSOSumPrintForm As New UI.Invoice.InvoiceSevenSOSumPrintForm
        Dim sortItem As String = Me.icmb_Hyoji.SubItems(Me.icmb_Hyoji.SelectedIndex)
        invoiceSevenSOSumPrintForm.SetSortItem(sortItem)
        invoiceSevenSOSumPrintForm.SetDataModel(Me.spr_AfterInvoiceSevenSO)
        invoiceSevenSOSumPrintForm.ShowDialog(Me)
        invoiceSevenSOSumPrintForm.Dispose()

    End Sub
#End Region

#Region "明細ページ数の取得"
    ''' <summary>
    ''' 明細ページ数を取得します
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetDetailPage(ByVal styleInvoiceList As IList) As Integer

        ' Sums the extra detail pages over all styles. Each style contributes the larger of its
        ' detail and residence page counts, since both lists print side by side on the same pages.
        Dim detailCount As Integer = 0
        Dim residenceDetailCount As Integer = 0
        Dim detailPage As Integer = 0
        Dim residenceDetailPage As Integer = 0
        Dim allDetailPage As Integer = 0

        Dim detailInfoList As IList = Nothing
        Dim residenceDetailInfoList As IList = New ArrayList

        ' Rows up to BASICDETAILCNT and BASICRESIDENCECNT fit on the basic page, and only the rows
        ' beyond them need detail pages.
        For Each style As Business.Benefit.IStyleInvoiceSevenSO In styleInvoiceList

            'インボイスの基本情報の取得-----------
            Dim stylesolist As Business.Benefit.StyleInvoiceSevenSOBasicInfo = style.GetBasicInfo

            'インボイスの明細情報の取得-----------
            detailInfoList = style.GetDetailInfoList

            '施設入居者の明細情報の取得-----------
            Try
                ' A style that cannot be cast this way throws, and an empty residence list is
                ' counted instead.
                residenceDetailInfoList = CType(style, StyleInvoiceSevenSO).GetResidenceDetailInfoList
            Catch ex As Exception
                ' An empty list makes the residence overflow count negative, so that style's pages
                ' come from its detail rows alone.
                residenceDetailInfoList = New ArrayList
            End Try

            '明細データは無いのか？    
            detailCount = detailInfoList.Count - BASICDETAILCNT
            ' Detail overflow is split into pages of DETAILCNT rows and residence overflow into
            ' pages of SRESIDENCECNT rows.
            residenceDetailCount = residenceDetailInfoList.Count - BASICRESIDENCECNT

            ' A style adds pages only when at least one of its lists goes past its basic count.
            If (detailCount) > 0 Or ((residenceDetailCount) > 0) Then

                If detailCount Mod DETAILCNT = 0 Then
                    ' This is ceiling division: 2 × DETAILCNT overflow rows give 2 pages, and one
                    ' row more gives 3. "/" yields a Double that is exact here because the
                    ' remainder is 0.
                    detailPage = detailCount / DETAILCNT
                Else
                    detailPage = (detailCount \ DETAILCNT) + 1
                End If

                If residenceDetailCount Mod SRESIDENCECNT = 0 Then
                    residenceDetailPage = residenceDetailCount / SRESIDENCECNT
                Else
                    residenceDetailPage = (residenceDetailCount \ SRESIDENCECNT) + 1
                End If

                ' If the detail rows need 3 pages and the residence rows need 2, this style adds
                ' 3.
                If detailPage > residenceDetailPage Then
                    allDetailPage += detailPage
                Else
                    allDetailPage += residenceDetailPage
                End If

            End If
        Next
        Return allDetailPage
    End Function
#End Region

#Region "入力ボタン押下"
    ''' <summary>
    ''' 「入力」ボタンを押したときの処理を制御します。
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DoInput()

        ' The converted service month is passed to the input dialog.
        Dim nendo As String = Util.DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.JapaneseDate())

        ' Uses the first selected row of the target grid, so a row must be selected.
        Dim editRow As Integer = spr_BeforeInvoiceSevenSO.SelectedRows(0).Index

        Dim selectCreationUser As InvoiceSevenSOCreationUser
        selectCreationUser = Me.spr_BeforeInvoiceSevenSO.Rows(editRow).Cells(6).Value


        Dim invoiceSevenSODetailInputForm As New InvoiceSevenSODetailInputForm
        ' Before the dialog opens, the insurer number shown in cell 5 is copied onto the user
        ' object stored in cell 6.
        selectCreationUser.SetHokensyaNo(CType(Me.spr_BeforeInvoiceSevenSO.Rows(editRow).Cells(5).Value, String))
        invoiceSevenSODetailInputForm.ShowDialog(Me, selectCreationUser, nendo)

        ' A Nothing return from the dialog means no change, so the row is left untouched.
        If invoiceSevenSODetailInputForm.GetReturnCreationUser() Is Nothing Then
            Return
        End If

        ' The row is refreshed from selectCreationUser, the object handed to the dialog, not from
        ' the value the dialog returned.
        Me.spr_BeforeInvoiceSevenSO.Rows(editRow).Cells(1).Value = selectCreationUser.GetName()
        Me.spr_BeforeInvoiceSevenSO.Rows(editRow).Cells(2).Value = selectCreationUser.GetInsuredNo()
        Me.spr_BeforeInvoiceSevenSO.Rows(editRow).Cells(4).Value = selectCreationUser.GetCareStateKaindName()
        Me.spr_BeforeInvoiceSevenSO.Rows(editRow).Cells(5).Value = selectCreationUser.GetHokensyaNo()
        Me.spr_BeforeInvoiceSevenSO.Rows(editRow).Cells(6).Value = selectCreationUser


    End Sub

#End Region

#Region "照会ボタン押下"
    ''' <summary>
    ''' [照会]クリックイベント発生処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DoReference()

        ' Works on the first selected row of the post-claim grid.
        Dim editRow As Integer = spr_AfterInvoiceSevenSO.SelectedRows(0).Index

        Dim selectInvoiceSevenSO As InvoiceSevenSOResult
        selectInvoiceSevenSO = Me.spr_AfterInvoiceSevenSO.Rows(editRow).Cells(5).Value

        Dim invoiceSevenSODetailReferenceForm As New InvoiceSevenSODetailReferenceForm()
        ' When resultInvoiceSevenSO is True the dialog opens in Open mode and may commit.
        ' Otherwise it opens in Reference mode and the row is never updated.
        If resultInvoiceSevenSO = True Then
            invoiceSevenSODetailReferenceForm.ShowDialog(Me, selectInvoiceSevenSO, InvoiceSevenSODetailReferenceForm.DispMode.Open)

            If invoiceSevenSODetailReferenceForm.GetCommitResult() = True Then
                '更新後データ構築
                Dim invoiceSevenSOResult As Business.Benefit.TO.InvoiceSevenSOResult = invoiceSevenSODetailReferenceForm.GetInvoiceSevenBasicInfo()

                'データ設定
                With spr_AfterInvoiceSevenSO.Rows(editRow)
                    ' After a commit the row is rewritten with the same column layout and
                    ' Substring rule used when the grid is filled.
                    .Cells(0).Value = invoiceSevenSOResult.GetName
                    .Cells(1).Value = invoiceSevenSOResult.GetInsuredNo()
                    .Cells(2).Value = invoiceSevenSOResult.GetInsuranceNo().Substring(2, 6)
                    .Cells(3).Value = invoiceSevenSOResult.GetServiceCode()
                    .Cells(4).Value = invoiceSevenSOResult.GetUnitage()
                    .Cells(5).Value = invoiceSevenSOResult
                End With

            End If
        Else

            invoiceSevenSODetailReferenceForm.ShowDialog(Me, selectInvoiceSevenSO, InvoiceSevenSODetailReferenceForm.DispMode.Reference)

        End If

        ' Focus returns to the post-claim grid after the dialog closes.
        Me.ActiveControl = spr_AfterInvoiceSevenSO

    End Sub
#End Region

#Region "削除"
    ''' <summary>
    ''' [削除]クリックイベント発生処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DoDelete()

        ' Answering No to the confirmation cancels the delete before anything changes.
        If MessageBoxViewer.ShowDialog("QKC068") = DialogResult.No Then

            Return

        End If

        Dim waiting As New WaitingForm
        Try

            ' The Delete button is disabled while the deletion runs. It is re-enabled only through
            ' the later toolbar update.
            Me.tlb_btn_Delete.Enabled = False
            waiting.Show()
            Application.DoEvents()

            ' The deleted row's index is kept so a nearby row can be reselected after the reload.
            Me.afterInvoiceSevenSOActiveRow = spr_AfterInvoiceSevenSO.SelectedRows(0).Index

            Dim invoiceSevenSOController As New Controller.Benefit.InvoiceSevenSOController()
            Dim Benefit As New Controller.Benefit.DataController

            Dim selectIn As InvoiceSevenSOResult
            selectIn = Me.spr_AfterInvoiceSevenSO.Rows(Me.spr_AfterInvoiceSevenSO.SelectedRows().Item(0).Index).Cells(5).Value

            Dim selectInvoiceSevenSO As Global.Business.Ledger.MUser.TO.User
            ' The user record is looked up from the row's insured and insurance numbers and passed
            ' to DeleteStyle together with the result.
            selectInvoiceSevenSO = invoiceSevenSOController.GetUser(selectIn.GetInsuredNo, selectIn.GetInsuranceNo)

            '１件削除する
            invoiceSevenSOController.DeleteStyle(selectInvoiceSevenSO, selectIn)

            ' "28" is added to deletedList once, however many rows are deleted.
            If Not deletedList.Contains("28") Then
                deletedList.Add("28")
            End If

            ' The target and post-claim grids are both reloaded so they reflect the deletion.
            Me.SetDataToBeforeInvoceSevenSOList()

            ''請求後
            Me.SetUntransmissonInvoiceSevenSOInfoDataToAfterInvoceSevenSOList()
            ' Input, Commit and Reference are re-enabled after the reload.
            Me.SetControlToInputBtn(True)
            Me.SetControlToCommitBtn(True)
            Me.SetControlToReferenceBtn(True)

            '検索対象の選択状態を解除
            Me.SetSheetViewAddSelection(Me.spr_ConditionInvoiceSevenSO, 0)
            ' The highlight colour is only applied when the condition grid is enabled.
            If Me.spr_ConditionInvoiceSevenSO.Enabled = True Then
                Me.SetSelectBackColorToConditionInvoiceSevenSOList(0)
            End If
            ' The stored active row is reset to 0 to match the selection just made.
            Me.conditionInvoiceSevenSOActiveRow = 0

            '請求対象の選択状態を解除
            Me.SetSheetViewAddSelection(Me.spr_BeforeInvoiceSevenSO, 0)
            ' As with the condition grid, the target grid is highlighted only when enabled, and
            ' its active row is reset to 0.
            If Me.spr_BeforeInvoiceSevenSO.Enabled = True Then
                Me.SetSelectBackColorToBeforeInvoiceSevenSOList(0)
            End If
            Me.beforeInvoiceSevenSOActiveRow = 0

            Dim selectionRow As Integer = 0
            ' The kept index is clamped to the new row count. Deleting index 4 of 5 rows leaves 4
            ' rows, so row 3 is selected. An empty grid gives -1 through either branch.
            If Me.afterInvoiceSevenSOActiveRow > Me.spr_AfterInvoiceSevenSO.RowCount - 1 Then
                selectionRow = Me.spr_AfterInvoiceSevenSO.RowCount - 1
            ElseIf Me.spr_AfterInvoiceSevenSO.RowCount = 0 Then
                selectionRow = -1
            Else
                selectionRow = Me.afterInvoiceSevenSOActiveRow
            End If
            Me.SetSheetViewAddSelection(Me.spr_AfterInvoiceSevenSO, selectionRow)
            ' The toolbar state is recomputed from the new active row.
            Me.SetControlToToolbarBySpreadActiveRow()

            Me.spr_AfterInvoiceSevenSO_ScrollBar_Load(Me.spr_AfterInvoiceSevenSO)

        Catch ex As Exception
            Util.Logger.LogUtil.WriteLog(ex, Nothing)
            Throw New BusinessException(ex.Message, Nothing)

        Finally
            waiting.Close()
        End Try

    End Sub
#End Region

#Region "保存前準備"
    ''' <summary>
    ''' 保存処理を行います
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DoPreservationPreprocessing()

        ' The condition, target and address-exception checks run in that order. The first
        ' InvalidDataException skips the save, and the outer Catch shows its message and focuses
        ' its control.
        Try
            '検索対象の入力チェック
            Me.CheckConditionInvoiceSevenSOList()
            '請求対象の入力チェック
            Me.CheckBeforeInvoceSevenSOList()
            '住所地特例の入力チェック
            Me.CheckJusyochiInfos()
            '保存処理
            Dim waiting As New WaitingForm
            ' Validation errors raised while saving are handled the same way. Any other error is
            ' logged and rethrown as a BusinessException, which the outer Catch does not handle.
            Try
                waiting.Show()
                Application.DoEvents()

                ' Runs only after all three checks have passed.
                Me.DoPreservation()

            Catch ex As InvalidDataException
                MessageBoxViewer.ShowDialog(ex.GetCode, ex.GetParams)
                If ex.GetControl IsNot Nothing Then
                    ex.GetControl.Focus()
                End If

            Catch ex As Exception
                Util.Logger.LogUtil.WriteLog(ex, Nothing)
                Throw New BusinessException(ex.Message, Nothing)

            Finally
                ' The waiting form closes whether or not the save succeeds.
                waiting.Close()
            End Try

        Catch ex As InvalidDataException
            MessageBoxViewer.ShowDialog(ex.GetCode, ex.GetParams)
            If ex.GetControl IsNot Nothing Then
                ex.GetControl.Focus()
            End If

        End Try

    End Sub

#End Region


End Class
End Namespace
