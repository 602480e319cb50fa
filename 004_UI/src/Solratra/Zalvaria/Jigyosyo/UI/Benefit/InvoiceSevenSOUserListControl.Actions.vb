' These are the button actions of a user control that builds, edits, deletes and prints invoices
' for the users of one service month. InvoiceSevenSOController supplies the data. Creation users
' fill the "before" spread, which keeps the source object in column 5. Invoice results fill the
' "after" spread, which keeps the result object in column 4. Input, reference, delete and print
' all read these objects back from the active row, so the two spreads must be filled before those
' actions run. Several pieces of state are shared across the actions: the resultInvoiceSevenSO
' flag decides whether reference opens editable, and editting, the active-row fields and
' deletedList are set here. Preservation runs only after the two check routines accept the checked
' rows.
Imports Solratra.Zalvaria.Jigyosyo.Controller
Imports Solratra.Zalvaria.Jigyosyo.Controller.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Util
Imports Solratra.Zalvaria.Jigyosyo.Util.Logger
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Business
Imports Solratra.Zalvaria.Jigyosyo.Business.Invoice
Imports Solratra.Zalvaria.Jigyosyo.Business.Invoice.TO

Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MUser.TO
Imports FarPoint.Win.Spread

Imports Solratra.Zalvaria.Jigyosyo.Business.Sender.TO

Imports Solratra.Zalvaria.Jigyosyo.Business.ControlMaster.TO

Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
Partial Public Class InvoiceSevenSOUserListControl
    Inherits System.Windows.Forms.UserControl
    Implements IMenuClosingHandler

#Region " フィールド "


#End Region

#Region " 請求処理(Sub) "

    ''' <summary>
    ''' 作成済み請求書一覧から処理中請求書一覧へのデータ表示を行います
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetDataToBeforeInvoceSevenSOList()

        ' A new controller is created for each call, so no controller state carries over between
        ' reloads.
        Dim housingwelController As InvoiceSevenSOController = New InvoiceSevenSOController()
        Dim list As IList = Nothing

        '請求月
        Dim invoiceMonth As String = DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.Text)

        list = housingwelController.GetCreationUserList(invoiceMonth)

        ' スプレッドのモデルとビューの生成
        With Me.spr_BeforeInvoiceSevenSO_Sheet1.Models.Data


            ' スプレッドの行数設定
            .RowCount = list.Count

            ' Rows are written by index into the sheet's data model. Column 0 is the unchecked
            ' selection box, columns 1 to 4 are display text, column 5 holds the
            ' InvoiceSevenSOCreationUser itself and column 6 the furigana. DoInput and
            ' CheckBeforeInvoceSevenSOList cast column 5 back, so the column order must stay in
            ' step with them.
            For i = 0 To list.Count - 1

                '請求書作成者下位レベルクラス
                Dim userCreation As InvoiceSevenSOCreationUser = CType(list(i), InvoiceSevenSOCreationUser)

                '選択
                .SetValue(i, 0, False)

                '氏名
                .SetValue(i, 1, userCreation.GetName())

                '被保険者番号
                .SetValue(i, 2, userCreation.GetInsuredNo())
                '状態区分マスター.状態区分名称（全角10文字／カナ20文字)
                .SetValue(i, 3, userCreation.GetCareStateKaindName())
                '状態区分マスター.保険者番号
                .SetValue(i, 4, userCreation.GetHokensyaNo())
                '請求書作成者Object
                .SetValue(i, 5, userCreation)
                'FD請求の読み仮名
                .SetValue(i, 6, userCreation.GetUser.GetHurigana)
            Next
        End With

        '請求書一覧のヘッダ用：件数表示
        SetDataToBeforeUserCount(Me.spr_BeforeInvoiceSevenSO_Sheet1.Models.Data.RowCount)
    End Sub

    ''' <summary>
    ''' 処理中請求一覧へのデータ表示を行います
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetDataToAfterInvoceSevenSOList(ByVal invoiceSevenSOInfoList As IList)

        ' A missing list only resets the header count to zero and returns. Rows already in the
        ' after sheet are left as they were.
        If invoiceSevenSOInfoList Is Nothing Then
            SetDataToAfterUserCount(0)
            Return
        End If

        ' The row count is set to the list size first, which drops any surplus rows from an
        ' earlier load before the new values are written.
        With Me.spr_AfterInvoiceSevenSO_Sheet1.Models.Data

            '　行数設定
            .RowCount = invoiceSevenSOInfoList.Count

            Dim result As InvoiceSevenSOResult


            ' Column 4 keeps the InvoiceSevenSOResult object. DoPrint, DoBatchPrint, DoReference
            ' and DoDelete cast that cell back, so the column index is shared with them.
            For i As Integer = 0 To invoiceSevenSOInfoList.Count - 1
                'スタイル請求書
                result = CType(invoiceSevenSOInfoList(i), InvoiceSevenSOResult)
                '氏名 
                .SetValue(i, 0, result.GetName)

                '被保険者番号
                .SetValue(i, 1, result.GetInsuredNo)
                'サービスコード名称
                .SetValue(i, 2, result.GetServiceCode)
                '単位
                .SetValue(i, 3, StringConverter.ToCommaEditZeroToZero(result.GetUnitage))
                '請求書Object
                .SetValue(i, 4, result)

            Next

        End With

        ' The header count is taken from the sheet after filling, so it equals the number of
        ' results written.
        SetDataToAfterUserCount(Me.spr_AfterInvoiceSevenSO_Sheet1.Models.Data.RowCount)

    End Sub

    ''' <summary>
    ''' 作成中リストへのデータ表示を行います
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetUntransmissonInvoiceSevenSOInfoDataToAfterInvoceSevenSOList()

        '請求月
        Dim invoiceMonth As String = DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.Text)

        ' The results are fetched in two steps: first the untransmitted claim year for the month,
        ' then the invoice results for that claim year.
        Dim soController As New InvoiceSevenSOController

        Dim untransmissionClaimYear As ClaimYear

        untransmissionClaimYear = soController.GetUntransmissionClaimYear(invoiceMonth)

        ' When there is no untransmitted claim year, the method returns without touching the after
        ' sheet, so its rows and count stay as they were.
        If untransmissionClaimYear Is Nothing Then
            Return
        End If

        '作成中リストへのデータ表示
        SetDataToAfterInvoceSevenSOList(soController.GetInvoiceSevenSOResult(untransmissionClaimYear))

    End Sub

    'ガイド情報取得
    Private Sub SetGuide()
        ' The guide page path is built by appending a fixed relative file name to the
        ' application's HTML directory.
        Dim applicationInfo As Util.Info.ApplicationInfo = Util.Info.ApplicationInfo.GetInstance()

        'WebBrowserにmphtmlディレクトリにあるhtmファイルを設定する。
        Me.WebBrowser.Navigate(applicationInfo.GetHtmlDirectory + "Benefit/InvoiceSevenSOUserList.html")
        'WebBrowserがドラッグアンドドロップの受付を奪わないようにする。
        '    　（こうしないとWebBrowserの上で列幅変更のドラッグが出来ない）
        Me.WebBrowser.RegisterAsDropTarget = False
    End Sub

    ''' <summary>
    ''' 「対象年月設定」処理を行います
    ''' </summary>
    Private Sub DoSetServiceMonth()

        '対象年月グループコントロールをEnableにする
        SetControlToServiceMonthGroup(1)

        'ツールバーをEnableにする
        SetControlToToolbar(1)

    End Sub

    ''' <summary>
    ''' 「リセット」処理を行います
    ''' </summary>
    Private Sub DoReset()

        '対象年月グループコントロールをDisableにする
        SetControlToServiceMonthGroup(0)

        '請求書一覧をDisableにする
        SetControlToBeforeInvoiceSevenSOList(0)

        'マスター一覧をDisableにする
        SetControlToConditionInvoiceSevenSOList(0)

        '作成中一覧をDisableにする
        SetControlToAfterInvoiceSevenSOList(0)

        'ツールバーをDisableにする
        SetControlToToolbar(0)

        '「マスター一覧を表示」ボタンをDisableにする
        SetControlToSetServiceCodeBtn(False)

        '「作成」ボタンをDisableにする
        SetControlToInputBtn(False)

        '「参照」ボタンをDisableにする
        SetControlToReferenceBtn(False)

        'コミットボタンをDisableにする
        SetControlToCommitBtn(False)

        '履歴未作成請求をTrueにする
        Me.resultInvoiceSevenSO = True

        '一覧の件数をクリア
        SetDataToCountTitle()

        '請求書一覧タブの操作を可能にする
        SetControlToTabInvoceSevenSOBefore(True)
        ' After a reset, the invoice-list tab (index 0) is selected again. This matches the tab
        ' enabled on the line before.
        tab_InvoiceSevenSOSelected(0)

    End Sub

    ''' <summary>
    ''' 「マスター一覧を表示」処理を行います
    ''' </summary>
    Private Sub DoSetServiceCode()

        ' Only InvalidDataException and BusinessException are caught here; any other exception
        ' goes to the caller. The Set...(1) and Set...(0) helpers enable and disable, as their
        ' comments state.
        Try

            '「マスター一覧を表示」ボタンをDisable
            SetControlToSetServiceCodeBtn(False)

            '請求一覧を入力可能にしておく
            SetControlToBeforeInvoiceSevenSOList(1)

            '請求一覧に１行目を選択状態にする
            SetSheetViewAddSelection(Me.spr_BeforeInvoiceSevenSO_Sheet1, 0)

            '請求一覧の背景色設定
            SetSelectBackColorToBeforeInvoiceSevenSOList(0)

            '一覧選択行
            beforeInvoiceSevenSOActiveRow = 0

            '「参照」ボタンをEnable
            SetControlToInputBtn(True)

            'コミットボタンをEnable
            SetControlToCommitBtn(True)

            ' The tab is switched to the invoice list only after row 0 is selected and coloured
            ' and beforeInvoiceSevenSOActiveRow is reset, so the view and the stored row agree.
            tab_InvoiceSevenSOSelected(0)

        Catch ex As InvalidDataException

            ' The message is looked up by the exception's code. If the exception names a control,
            ' focus moves there so the user lands on the bad input.
            MessageBoxViewer.ShowDialog(ex.GetCode) '例外が発生したらMessageBoxにメッセージを表示する。

            If ex.GetControl IsNot Nothing Then
                ex.GetControl.Focus()
            End If
        Catch ex As BusinessException

            ' Business errors are shown through the error dialog instead of being passed on.
            MessageBoxViewer.ShowErrorDialog(ex)

        End Try

    End Sub

    ''' <summary>
    ''' 「作成」処理を行います
    ''' </summary>
    Private Sub DoCreation()

        ' editting is raised before the Try block, so it stays True even when loading fails.
        editting = True

        ' The wait form is closed in Finally, so it disappears on both success and failure.
        Dim form As New WaitingForm

        ' Every control is disabled first, then the three lists are loaded (master, before,
        ' after), then the controls are re-enabled. This keeps the user from clicking rows while
        ' the sheets are being rebuilt.
        Try

            '待機フォームを表示する
            Call form.Show()

            '待機フォームを再描画する
            System.Windows.Forms.Application.DoEvents()

            'マスター一覧をDisableにする
            SetControlToConditionInvoiceSevenSOList(0)

            '「マスター一覧を表示」ボタンをDisable
            SetControlToSetServiceCodeBtn(False)

            '請求書一覧をDisable
            SetControlToBeforeInvoiceSevenSOList(0)

            '作成中一覧をDisableにする
            SetControlToAfterInvoiceSevenSOList(0)

            '「参照」ボタンをDisable
            SetControlToInputBtn(False)

            '「参照」ボタンをDisable
            SetControlToReferenceBtn(False)

            'コミットボタンをDisable
            SetControlToCommitBtn(False)

            'マスター一覧にデータを表示する
            SetDataToConditionInvoiceSevenSOList()

            '請求一覧にデータを表示する
            SetDataToBeforeInvoceSevenSOList()

            '処理中一覧にデータを表示する
            SetUntransmissonInvoiceSevenSOInfoDataToAfterInvoceSevenSOList()

            'マスター一覧をEnableにする
            SetControlToConditionInvoiceSevenSOList(1)

            'マスター一覧の行に背景色を設定
            SetSheetViewAddSelection(Me.spr_ConditionInvoiceSevenSO_Sheet1, 0)

            'マスター一覧の行の背景色を設定
            SetSelectBackColorToConditionInvoiceSevenSOList(0)

            '「マスター一覧を取得」ボタンをEnable
            SetControlToSetServiceCodeBtn(True)

            '処理中一覧をEnableにする
            SetControlToAfterInvoiceSevenSOList(1)

            '「参照」ボタンをEnable
            SetControlToReferenceBtn(True)

            '履歴未作成請求をTrueにする
            Me.resultInvoiceSevenSO = True

            '一覧の件数を再セット
            SetDataToCountTitle()

            '請求書一覧タブの操作を可能にする
            SetControlToTabInvoceSevenSOBefore(True)

            '請求書の行に背景色を設定
            SetSheetViewAddSelection(Me.spr_AfterInvoiceSevenSO_Sheet1, 0)

            'タブの選択を請求書一覧にする
            tab_InvoiceSevenSOSelected(0)

        Catch ex As Exception

            'ログ出力
            LogUtil.WriteLog(ex, Nothing)

            ' Any failure is logged and rethrown wrapped in a BusinessException with no code, so
            ' callers only need to handle that one type.
            Throw New BusinessException(Nothing, ex)

        Finally

            'フォームを閉じる
            Call form.Close()

        End Try
    End Sub

    ''' <summary>
    ''' 「開く」処理を行います
    ''' </summary>
    Private Sub DoOpen()

        ' The history dialog receives the converted service month and returns the chosen invoice
        ' list, plus whether that history is still untransmitted.
        Dim list As IList

        '請求月
        Dim invoiceMonth As String = DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.Text)

        ' 履歴番号選択画面
        Dim form As New InvoiceSevenSOHistoryForm

        '  Careplan作成結果一覧を表示
        form.ShowDialog(Me, invoiceMonth)


        '選択されていない場合は処理を行わない

        If form.IsSelectedInvoiceSevenSO = False Then

            ' When the dialog is closed without a selection, nothing changes, not even
            ' resultInvoiceSevenSO.
            Return

        End If

        list = form.GetInvoiceSevenSOInfoList
        ' The flag is copied before the Nothing check below. A selection with no list therefore
        ' still switches DoReference between Open and Reference mode.
        Me.resultInvoiceSevenSO = form.IsUnTransmissionInvoiceSevenSO


        If list Is Nothing Then

            ' A selection that carries no list ends here, before editting is set and before the
            ' wait form is shown.
            Exit Sub

        End If

        ' From here on the control is marked as editing and the opened history is shown in the
        ' after list.
        editting = True

        Dim waitingForm As New WaitingForm

        ' Opening a history locks the master list, the before list and the invoice-list tab, and
        ' leaves only the after list and the reference button usable.
        Try

            Call waitingForm.Show()
            ' DoEvents lets the wait form paint before the sheet is refilled.
            Application.DoEvents()

            '処理中一覧にデータを表示する
            SetDataToAfterInvoceSevenSOList(list)
            'マスター一覧
            SetControlToConditionInvoiceSevenSOList(0)
            '請求一覧
            SetControlToBeforeInvoiceSevenSOList(0)
            '処理中一覧
            SetControlToAfterInvoiceSevenSOList(1)
            '「マスター一覧を表示」ボタン
            SetControlToSetServiceCodeBtn(False)
            '「参照」ボタン
            SetControlToReferenceBtn(True)
            '請求書タブ選択
            DoInvoiceSevenSOTabSelectedIndexChanged()
            '一覧の件数を再セット
            SetDataToCountTitle()
            '請求書一覧タブの操作を不可にする
            SetControlToTabInvoceSevenSOBefore(False)

            ' Row 0 is selected in both sheets, so the later actions that read ActiveRowIndex
            ' start from a defined row.
            SetSheetViewAddSelection(Me.spr_BeforeInvoiceSevenSO_Sheet1, 0)
            SetSheetViewAddSelection(Me.spr_AfterInvoiceSevenSO_Sheet1, 0)

            '履歴の時はタブは作成中にする
            tab_InvoiceSevenSOSelected(1)

        Catch ex As Exception

            'ログ出力
            LogUtil.WriteLog(ex, Nothing)

            ' Errors are logged and wrapped in a BusinessException in the same way as in
            ' DoCreation.
            Throw New BusinessException(Nothing, ex)

        Finally

            'フォームを閉じる
            Call waitingForm.Close()
        End Try

    End Sub
    ''' <summary>
    ''' 「印刷」処理を行います
    ''' </summary>
    Private Sub DoPrint()

        'データコントローラー
        Dim benefitDataController As DataController = New DataController()
        ' Only the active row of the after sheet is printed. Its column 4 must hold an
        ' InvoiceSevenSOResult.
        Dim info As InvoiceSevenSOResult

        '処理中一覧のアクティブセル行のデータをスタイル請求書として取得します。
        info = CType(spr_AfterInvoiceSevenSO_Sheet1.Cells(spr_AfterInvoiceSevenSO_Sheet1.ActiveRowIndex, 4).Value, InvoiceSevenSOResult)

        ' The target user is looked up by insured number and insurance number, and the print style
        ' is built from the row's result and that user.
        Dim invoiceSevenSOController As New InvoiceSevenSOController()


        ' The total page count is the number of cover sheets plus the detail pages from
        ' GetDetailPage. Example: one invoice needing 2 detail pages gives 1 + 2 = 3.
        Dim basiclistCount As Integer = 0
        Dim detaillistCount As Integer = 0
        Dim totalCount As Integer = 0

        ' totalList holds the single style object and is passed to both report printers.
        Dim totalList As IList = New ArrayList
        '領収書印刷クラスインスタンス化
        '請求書印刷クラスのPrintメソッドを呼び出し
        Dim invoiceSevenSO As StyleInvoiceSevenSO
        ' The two printers run one after the other on the same list and the same total count.
        Dim detailReportPrint As Print.DetailSOReportPrint
        Dim soReportPrint As Print.InvoiceSevenSOReportPrint


        '領収書リスト、領収書明細リスト、居宅介護料領収書明細リストを取得する
        Dim targetUser As User = invoiceSevenSOController.GetUser(info.GetInsuredNo, info.GetInsuranceNo)

        '基本情報
        invoiceSevenSO = invoiceSevenSOController.GetStyle(info, targetUser)
        ' The list has exactly one entry at this point, so basiclistCount becomes 1.
        totalList.Add(invoiceSevenSO)

        basiclistCount = totalList.Count

        detaillistCount = GetDetailPage(totalList)

        totalCount = basiclistCount + detaillistCount


        ' The combined report is written to InvoiceSevenSO.xml under the Report folder next to the
        ' executable.
        Dim createDir As String = Application.StartupPath + "\Report\" & "InvoiceSevenSO.xml"

        Dim basicPath As String = Nothing
        ' The two layout files are joined with "|" in the order Basic2 then Detail. The csv string
        ' below is built in the same order.
        basicPath = Application.StartupPath + "\Report\" & "Basic2.xml" + "|" + Application.StartupPath + "\Report\" & "Detail.xml"

        Dim csv As String = Nothing
        ' Print2 on the cover-sheet printer comes first, then Print on the detail printer. The CSV
        ' existence checks below run only after both.
        soReportPrint = New Print.InvoiceSevenSOReportPrint(Me)
        soReportPrint.Print2(totalCount, totalList)

        '領収書明細クラスインスタンス化
        ' 領収書明細クラスのPrintメソッドを呼び出し
        detailReportPrint = New Print.DetailSOReportPrint
        ' The detail printer receives the same totalCount, so both parts use the same overall page
        ' total.
        detailReportPrint.Print(totalCount, totalList)




        ' csv starts as Nothing, and concatenating onto Nothing gives just the path. Each CSV is
        ' added only if it exists on disk.
        If System.IO.File.Exists(Application.StartupPath + "\Report\" & "Basic2.csv") Then

            csv = csv + Application.StartupPath + "\Report\" & "Basic2.csv"

        End If

        ' The detail CSV is always prefixed with "|". If Basic2.csv is absent, csv therefore
        ' begins with the separator.
        If System.IO.File.Exists(Application.StartupPath + "\Report\" & "Detail.csv") Then

            csv = csv + "|" + Application.StartupPath + "\Report\" & "Detail.csv"

        End If

        'csvファイル結合
        Print.PrintFileUnite.ReportCapsule(csv, basicPath, createDir)


        ' The combined XML is printed by DoReportPrintXcp with the fixed arguments 1 and "1".
        Print.PrintFileUnite.DoReportPrintXcp(createDir, 1, "1")




    End Sub

    ''' <summary>
    ''' Prints every row of the after sheet into one combined report. Each invoice is rendered
    ''' separately and appended, and the whole report is printed once at the end.
    ''' </summary>
    Private Sub DoBatchPrint()

        ' Every invoice is written into the same InvoiceSevenSO.xml, so each run overwrites the
        ' result of the previous one.
        Dim createDir As String = Application.StartupPath + "\Report\" & "InvoiceSevenSO.xml"
        Dim info As InvoiceSevenSOResult
        '処理中一覧のアクティブセル行のデータをスタイル請求書として取得します。
        Dim soController As InvoiceSevenSOController = New InvoiceSevenSOController()
        'データコントローラー
        Dim benefitDataController As DataController = New DataController()
        ' The rows are read through the data model, so every row is printed, not just the selected
        ' one.
        Dim sheet1 As FarPoint.Win.Spread.Model.ISheetDataModel = spr_AfterInvoiceSevenSO_Sheet1.Models.Data


        ' These counters are computed once over all rows. Each per-invoice print call then
        ' receives the same grand total.
        Dim basiclistCount As Integer = 0
        Dim detaillistCount As Integer = 0
        Dim totalCount As Integer = 0
        Dim totalList As IList = New ArrayList

        '領収書印刷クラスインスタンス化
        '請求書印刷クラスのPrintメソッドを呼び出し
        Dim invoiceSevenSO As StyleInvoiceSevenSO
        Dim detailReportPrint As Print.DetailSOReportPrint
        Dim soReportPrint As Print.InvoiceSevenSOReportPrint


        ' billCoverList is recreated in each pass so that each printer call sees exactly one
        ' invoice.
        Dim billCoverList As IList

        ' For each row, the result in column 4 is turned into a print style through the user
        ' lookup, in the same way as DoPrint does for a single row.
        For i As Integer = 0 To sheet1.RowCount - 1
            info = CType(sheet1.GetValue(i, 4), InvoiceSevenSOResult)

            '領収書リスト、領収書明細リスト、居宅介護料領収書明細リストを取得する
            Dim targetUser As User = soController.GetUser(info.GetInsuredNo, info.GetInsuranceNo)

            '基本情報
            invoiceSevenSO = soController.GetStyle(info, targetUser)

            ' totalList ends with one style per sheet row, in row order.
            totalList.Add(invoiceSevenSO)
        Next

        ' The only way totalList is empty is an after sheet with no rows. Then message N089 is
        ' shown and nothing is printed.
        If totalList.Count <= 0 Then
            MessageBoxViewer.ShowDialog("N089")
            Return
        End If
        ' Example: 3 invoices whose detail pages add up to 4 give totalCount = 3 + 4 = 7.
        basiclistCount = totalList.Count

        detaillistCount = GetDetailPage(totalList)

        totalCount = basiclistCount + detaillistCount

        Dim basicPath As String = Nothing
        ' This holds the same two layout paths as in DoPrint. They are used only when the combined
        ' file is first created.
        basicPath = Application.StartupPath + "\Report\" & "Basic2.xml" + "|" + Application.StartupPath + "\Report\" & "Detail.xml"

        ' isFirst decides whether the combined XML is created or appended to.
        Dim csv As String = Nothing
        Dim isFirst As Boolean = True

        ' Each invoice is rendered to the CSV files on its own, and the CSVs are then merged into
        ' the combined report.
        For Each detailReportObj As Business.Benefit.IStyleInvoiceSevenSO In totalList
            billCoverList = New ArrayList
            billCoverList.Add(detailReportObj)

            soReportPrint = New Print.InvoiceSevenSOReportPrint(Me)
            ' The cover sheet is printed for this one invoice, with the grand total page count.
            soReportPrint.Print2(totalCount, billCoverList)

            '領収書明細クラスインスタンス化
            ' 領収書明細クラスのPrintメソッドを呼び出し
            detailReportPrint = New Print.DetailSOReportPrint
            ' The detail print follows for the same single invoice.
            detailReportPrint.Print(totalCount, billCoverList)

            ' The CSV list is rebuilt from scratch in each pass from whatever files exist now.
            If System.IO.File.Exists(Application.StartupPath + "\Report\" & "Basic2.csv") Then

                csv = csv + Application.StartupPath + "\Report\" & "Basic2.csv"
            End If

            If System.IO.File.Exists(Application.StartupPath + "\Report\" & "Detail.csv") Then

                ' Same "|" separator as in DoPrint, so the Detail entry follows the Basic2 entry.
                csv = csv + "|" + Application.StartupPath + "\Report\" & "Detail.csv"

            End If

            ' The first invoice creates the combined file from the layouts. Later invoices are
            ' appended with ReportCapsule_Append, which takes no layout paths.
            If isFirst Then
                'csvファイル結合
                Print.PrintFileUnite.ReportCapsule(csv, basicPath, createDir)
                ' The flag is cleared only after the first successful create.
                isFirst = False
            Else
                ' Every invoice after the first is appended to the same file.
                Print.PrintFileUnite.ReportCapsule_Append(csv, createDir)
            End If

            '初期化
            csv = String.Empty

        Next

        '印刷実行
        Dim printFileUnite As New Print.PrintFileUnite(Me)
        ' The combined report is printed once, through an instance of PrintFileUnite with code
        ' I023.
        printFileUnite.DoPrintXcp("I023", createDir)

    End Sub

    ''' <summary>
    ''' Returns the total number of extra detail pages for a list of styles. For each style, the
    ''' rows beyond the fixed ones are counted in two groups, basic-fee details and residence-fee
    ''' details. Each group is turned into pages, and the larger page count of the two is added to
    ''' the total.
    ''' </summary>
    Public Function GetDetailPage(ByVal styleInvoiceList As IList) As Integer
        ' These counters are reused across iterations and reassigned for each item.
        Dim detaillistCount As Integer = 0
        Dim detailInfoCount As Integer = 0
        Dim residenceDetailInfoCount As Integer = 0
        Dim pageCount As Integer = 0
        Dim residenceDetailCount As Integer = 0
        Dim invoiceBasicInfo As BasicInfo = Nothing
        Dim detailInfoList As IList = Nothing
        ' Starts as an empty list. If the cast for an item fails, the list from the previous item
        ' stays in use; for the first item, the empty list is used.
        Dim residenceDetailInfoList As IList = New ArrayList

        Dim style As StyleInvoiceSevenSO = Nothing

        ' Every item must implement IStyleInvoiceSevenSO, or the For Each conversion throws.
        For Each item As IStyleInvoiceSevenSO In styleInvoiceList

            ' GetDetailInfoList must not return Nothing, because its Count is read below.
            invoiceBasicInfo = item.GetBasicInfo
            detailInfoList = item.GetDetailInfoList
            Try
                ' Only a StyleInvoiceSevenSO has residence details. A failed cast is swallowed by
                ' the empty Catch.
                style = CType(item, StyleInvoiceSevenSO)
                residenceDetailInfoList = style.GetResidenceDetailInfoList
            Catch ex As Exception
            End Try

            '基本料
            detailInfoCount = detailInfoList.Count - BASICDETAILCNT '基本項目数分を引いておく

            '使用料
            residenceDetailInfoCount = residenceDetailInfoList.Count - 5 '基本項目数分を引いておく

            ' Pages are counted only if either group has rows beyond its fixed part. An item whose
            ' counts are both zero or below adds nothing.
            If detailInfoCount > 0 Or residenceDetailInfoCount > 0 Then

                ' Detail pages: an exact multiple divides with no remainder, otherwise integer
                ' division plus one adds a page for the remainder.
                If detailInfoCount Mod DETAILCNT = 0 Then
                    detaillistCount = detailInfoCount / 26
                Else
                    ' The \ operator is integer division, so +1 covers the partial page.
                    detaillistCount = detailInfoCount \ DETAILCNT + 1
                End If

                '使用料

                If residenceDetailInfoCount Mod 9 = 0 Then
                    ' Residence rows fit 9 to a page after 5 fixed rows. Example: 23 rows give 18
                    ' extra and exactly 2 pages; 24 rows give 19 extra, 19 \ 9 + 1 = 3 pages.
                    residenceDetailCount = residenceDetailInfoCount / 9
                Else
                    ' The remainder case rounds up by one page.
                    residenceDetailCount = residenceDetailInfoCount \ 9 + 1
                End If

                '基本料と使用料の多い方で印刷枚数を決める
                If detaillistCount > residenceDetailCount Then
                    ' Example: 2 detail pages against 3 residence pages adds 3. The two groups are
                    ' printed on the same sheets, so only the larger count matters.
                    pageCount += detaillistCount
                Else
                    pageCount += residenceDetailCount
                End If
            End If

        Next
        ' The function returns the sum over all items, or 0 for an empty list.
        GetDetailPage = pageCount
    End Function

    ''' <summary>
    ''' 「作成」処理を行います
    ''' </summary>
    Private Sub DoInput()

        '請求月
        Dim invoiceMonth As String = DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.Text)

        ' Column 5 of the active row holds the creation-user object that was stored by
        ' SetDataToBeforeInvoceSevenSOList.
        Dim info As InvoiceSevenSOCreationUser = CType(Me.spr_BeforeInvoiceSevenSO_Sheet1.Cells(Me.spr_BeforeInvoiceSevenSO_Sheet1.ActiveRowIndex, 5).Value, InvoiceSevenSOCreationUser)

        ' 保留一覧選択画面
        Dim form As New InvoiceSevenSODetailInputForm

        ' The input dialog receives the object and the converted service month.
        form.ShowDialog(Me, info, invoiceMonth)

        ' A Nothing return means the dialog was cancelled, and the row is left unchanged.
        If form.GetReturnCreationUser Is Nothing Then
            Exit Sub
        End If

        '請求書一覧のアクティブセル行に返り値を反映します。
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Cells(Me.spr_BeforeInvoiceSevenSO_Sheet1.ActiveRowIndex, 1).Value = info.GetName
        ' The cells are refreshed from the same info object that was passed to the dialog, not
        ' from the returned one. The return value only decides whether a refresh happens.
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Cells(Me.spr_BeforeInvoiceSevenSO_Sheet1.ActiveRowIndex, 2).Value = info.GetInsuredNo
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Cells(Me.spr_BeforeInvoiceSevenSO_Sheet1.ActiveRowIndex, 3).Value = info.GetCareStateKaindName
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Cells(Me.spr_BeforeInvoiceSevenSO_Sheet1.ActiveRowIndex, 4).Value = info.GetHokensyaNo
        ' Column 5 is written back with the same object, so later checks read that instance.
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Cells(Me.spr_BeforeInvoiceSevenSO_Sheet1.ActiveRowIndex, 5).Value = info

        ' The grid scrolls so the edited row stays visible.
        Me.spr_BeforeInvoiceSevenSO.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)


    End Sub

    ''' <summary>
    ''' 「参照」処理を行います
    ''' </summary>
    Private Sub DoReference()

        ' This reads the result in column 4 of the after sheet's active row.
        Dim info As InvoiceSevenSOResult = CType(Me.spr_AfterInvoiceSevenSO_Sheet1.Cells(Me.spr_AfterInvoiceSevenSO_Sheet1.ActiveRowIndex, 4).Value, InvoiceSevenSOResult)

        Dim form As New InvoiceSevenSODetailReferenceForm

        ' The resultInvoiceSevenSO field picks the mode. It is True after reset and creation, and
        ' after opening a history it copies the dialog's untransmitted flag. Only Open mode lets
        ' the dialog commit changes back.
        If resultInvoiceSevenSO Then

            form.ShowDialog(Me, info, InvoiceSevenSODetailReferenceForm.DispMode.Open)

            ' The row is updated only when the dialog reports a commit.
            If form.GetCommitResult Then
                Dim sheet1 As FarPoint.Win.Spread.Model.ISheetDataModel = spr_AfterInvoiceSevenSO_Sheet1.Models.Data
                ' This local variable shadows the field of the same name inside this block. The
                ' field itself is not changed here.
                Dim resultInvoiceSevenSO As InvoiceSevenSOResult = form.GetInvoiceSevenBasicInfo()

                ' The same five columns are written as in SetDataToAfterInvoceSevenSOList, with
                ' the unit column formatted the same way.
                sheet1.SetValue(spr_AfterInvoiceSevenSO_Sheet1.ActiveRowIndex, 0, resultInvoiceSevenSO.GetName)
                sheet1.SetValue(spr_AfterInvoiceSevenSO_Sheet1.ActiveRowIndex, 1, resultInvoiceSevenSO.GetInsuredNo)
                sheet1.SetValue(spr_AfterInvoiceSevenSO_Sheet1.ActiveRowIndex, 2, resultInvoiceSevenSO.GetServiceCode)
                sheet1.SetValue(spr_AfterInvoiceSevenSO_Sheet1.ActiveRowIndex, 3, StringConverter.ToCommaEditZeroToZero(resultInvoiceSevenSO.GetUnitage))
                sheet1.SetValue(spr_AfterInvoiceSevenSO_Sheet1.ActiveRowIndex, 4, resultInvoiceSevenSO)
            End If

        Else

            ' Reference mode shows the invoice without updating the row.
            form.ShowDialog(Me, info, InvoiceSevenSODetailReferenceForm.DispMode.Reference)

        End If

        ' Focus returns to the after sheet and its active cell is scrolled into view in both
        ' modes.
        Me.ActiveControl = spr_AfterInvoiceSevenSO

        Me.spr_AfterInvoiceSevenSO.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)

    End Sub

    ''' <summary>
    ''' 「削除」処理を行います
    ''' </summary>
    Private Sub DoDelete()

        ' The deletion goes ahead only if the confirmation C003 is not answered No.
        Dim dr As DialogResult
        dr = MessageBoxViewer.ShowDialog("C003")

        ' 「削除しますか？(はい・いいえ)」で[いいえ]を選択された場合は以降の処理をキャンセル
        If dr = Windows.Forms.DialogResult.No Then Exit Sub

        '待機フォームの用意
        Dim waitingForm As WaitingForm = New WaitingForm

        Try
            ' The delete button is turned off before the work starts. It is not re-enabled
            ' directly in this method.
            Me.tlb_btn_Delete.Enabled = False

            '待機フォームを表示する
            Call waitingForm.Show()

            '待機フォームを再描画する
            System.Windows.Forms.Application.DoEvents()

            '選択行を保持
            'プロバイダコントローラーの生成
            Me.afterInvoiceSevenSOActiveRow = spr_AfterInvoiceSevenSO_Sheet1.ActiveRowIndex
            ' The active row index is saved before the lists are reloaded, because reloading may
            ' change the rows.
            Dim provider As InvoiceSevenSOController = New InvoiceSevenSOController()
            Dim benefitDataController As DataController = New DataController()

            '処理中一覧のアクティブセル行のデータをスタイル請求書として取得します。
            Dim styleBasic As InvoiceSevenSOResult = CType(Me.spr_AfterInvoiceSevenSO_Sheet1.Cells(spr_AfterInvoiceSevenSO_Sheet1.ActiveRowIndex, 4).Value, InvoiceSevenSOResult)
            '被保険者基本情報の取得　※提供情報（スタイル保全）に使用
            Dim targetUser As User = provider.GetUser(styleBasic.GetInsuredNo, styleBasic.GetInsuranceNo)
            ' The target user is looked up by the row's insured and insurance numbers before the
            ' style is deleted.
            provider.DeleteStyle(targetUser, styleBasic)

            ' "28" is added to deletedList once; the Contains check prevents duplicates on
            ' repeated deletes.
            If Not deletedList.Contains("28") Then
                deletedList.Add("28")
            End If

            ' Both lists are reloaded from the controller, so the deleted invoice disappears and
            ' the creation list reflects the change.
            SetDataToBeforeInvoceSevenSOList()
            SetUntransmissonInvoiceSevenSOInfoDataToAfterInvoceSevenSOList()

            '請求一覧の「作成」ボタンをEnable
            SetControlToInputBtn(True)

            'コミットボタンをEnable
            SetControlToCommitBtn(True)

            '処理中一覧の「参照」ボタンをEnable
            SetControlToReferenceBtn(True)

            '行が選択された状態にする
            SetSheetViewAddSelection(Me.spr_ConditionInvoiceSevenSO_Sheet1, 0)
            ' The selection colour is applied only when the sheet is enabled. The stored active
            ' row is reset to 0 either way.
            If spr_ConditionInvoiceSevenSO.Enabled = True Then
                SetSelectBackColorToConditionInvoiceSevenSOList(0)
            End If
            conditionInvoiceSevenSOActiveRow = 0

            SetSheetViewAddSelection(Me.spr_BeforeInvoiceSevenSO_Sheet1, 0)
            If spr_BeforeInvoiceSevenSO.Enabled = True Then
                SetSelectBackColorToBeforeInvoiceSevenSOList(0)
            End If
            beforeInvoiceSevenSOActiveRow = 0

            '削除した場合
            Dim selectedRow As Integer = 0
            ' The saved row is clamped to the new row count. Example: row 4 was active and 4 rows
            ' remain (0 to 3), so row 3 is selected. With 0 rows left, the first branch already
            ' gives 0 - 1 = -1.
            If afterInvoiceSevenSOActiveRow >= spr_AfterInvoiceSevenSO_Sheet1.RowCount Then
                selectedRow = spr_AfterInvoiceSevenSO_Sheet1.RowCount - 1
            ElseIf spr_AfterInvoiceSevenSO_Sheet1.RowCount = 0 Then
                selectedRow = -1
            Else
                selectedRow = afterInvoiceSevenSOActiveRow
            End If

            ' -1 is passed through when the list is empty.
            SetSheetViewAddSelection(Me.spr_AfterInvoiceSevenSO_Sheet1, selectedRow)

            '処理中リストの行が選択された状態にする
            SetControlToToolbarBySpreadActiveRow()

        Catch ex As Exception

            'ログ出力
            LogUtil.WriteLog(ex, Nothing)

            ' Errors are logged and wrapped in a BusinessException; the wait form still closes in
            ' Finally.
            Throw New BusinessException(Nothing, ex)

        Finally

            'フォームを閉じる
            Call waitingForm.Close()

        End Try
    End Sub

    ''' <summary>
    ''' 保全前処理
    ''' </summary>
    Private Sub DoPreservationPreprocessing()

        ' The two checks run before the wait form is shown. Their InvalidDataException is handled
        ' by the outer Catch, which skips both preservation and the tab change.
        Try

            'マスターリストを確認
            CheckConditionInvoiceSevenSOList()
            '請求リストを確認
            CheckBeforeInvoceSevenSOList()
            ' The inner Try covers only DoPreservation and the wait form.
            Dim waitingForm As New WaitingForm

            Try
                '待機フォームを表示する
                Call waitingForm.Show()

                '待機フォームを再描画する
                System.Windows.Forms.Application.DoEvents()

                '保全
                DoPreservation()


            Catch ex As InvalidDataException

                ' An InvalidDataException from preservation is shown with its parameters and then
                ' swallowed, so execution still reaches tab_LeftSelected below.
                MessageBoxViewer.ShowDialog(ex.GetCode, ex.GetParams) 'InvalidDataExceptionが発生したらMessageBoxにメッセージを表示する。

                If ex.GetControl IsNot Nothing Then
                    ex.GetControl.Focus()
                End If

            Catch ex As Exception

                'ログ出力
                LogUtil.WriteLog(ex, Nothing)

                ' Other failures are wrapped in a BusinessException. The outer Catch handles only
                ' InvalidDataException, so this one reaches the caller.
                Throw New BusinessException(Nothing, ex)

            Finally

                'フォームを閉じる
                Call waitingForm.Close()

            End Try

            'ツリーの選択を請求パターンマスタに変更（左）
            tab_LeftSelected(1)


        Catch ex As InvalidDataException

            ' This is the outer handler for the check routines. It shows the code and parameters
            ' and focuses the control named by the exception, if any.
            MessageBoxViewer.ShowDialog(ex.GetCode, ex.GetParams) '例外が発生したらMessageBoxにメッセージを表示する。

            If ex.GetControl IsNot Nothing Then
                ex.GetControl.Focus()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' マスターリストの確認
    ''' </summary>
    Private Sub CheckConditionInvoiceSevenSOList()

        '請求準備確認

        '請求準備一覧のデータテーブルを取得する
        Dim sheet1 As FarPoint.Win.Spread.Model.ISheetDataModel = spr_ConditionInvoiceSevenSO_Sheet1.Models.Data

        ' The check passes as soon as any row has column 0 checked. Otherwise it throws N164.
        Dim selected As Boolean = False
        '件数分繰り返す
        For i As Integer = 0 To sheet1.RowCount - 1

            'サマリ出力が選択されているか判定するためにデータテーブルの選択列(0)の値を取得する
            Dim check As Boolean = CType(sheet1.GetValue(i, 0), Boolean)

            'サマリ出力にチェックが付いている場合
            If check Then

                ' The first checked row is enough, so the loop stops there.
                selected = True

                ' Cells in column 0 must convert to Boolean through CType.
                Exit For

            End If

        Next


        'サマリ出力が選択されていない場合
        If selected = False Then
            '対象データがありません
            Throw New InvalidDataException("N164")
        End If

    End Sub

    ''' <summary>
    ''' 請求一覧を確認します
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CheckBeforeInvoceSevenSOList()

        '請求月
        Dim invoiceMonth As String = DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.Text)
        ' Every checked row is validated. The first failing row becomes the selected, coloured and
        ' stored active row before the exception is thrown, so the user sees which row failed.
        Dim sheet1 As FarPoint.Win.Spread.Model.ISheetDataModel = spr_BeforeInvoiceSevenSO_Sheet1.Models.Data

        ' This stays False if no row is checked, which leads to N165 after the loop.
        Dim selected As Boolean = False
        '件数分繰り返す
        For i As Integer = 0 To sheet1.RowCount - 1

            'サマリ出力が選択されているか判定するためにデータテーブルの選択列(0)の値を取得する
            Dim check As Boolean = CType(sheet1.GetValue(i, 0), Boolean)

            'サマリ出力にチェックが付いている場合
            If check Then
                ' Column 5 holds the creation-user object; the ledger user is taken from it.
                selected = True
                '送信者TO
                Dim info As InvoiceSevenSOCreationUser = CType(sheet1.GetValue(i, 5), InvoiceSevenSOCreationUser)
                ' The full namespace is written out for the ledger User type.
                Dim lawUser As Solratra.Zalvaria.Jigyosyo.Business.Ledger.MUser.TO.User = info.GetUser()

                '状態区分マスター.状態区分コードが設定されていなければ
                If info.GetCareStateKaindCode().Equals("") Then

                    '対象の選択行がアクティブ行になるようにする
                    SetSheetViewAddSelection(spr_BeforeInvoiceSevenSO_Sheet1, i)

                    '選択行の背景色を設定
                    SetSelectBackColorToBeforeInvoiceSevenSOList(i)

                    '一覧選択行
                    beforeInvoiceSevenSOActiveRow = i

                    'Tableデータが更新されていません
                    Throw New InvalidDataException("N099")

                End If


                '生命保険料を使用しないの場合保険料控除届のチェック
                If lawUser.IsLifeInsurance Then

                    ' selectFlg stays True unless a public expense for the converted month has law
                    ' number "12". Without one, the row is rejected with N123.
                    Dim selectFlg As Boolean = True
                    ' Public expenses are fetched for the converted invoice month.
                    Dim userPublicExpenseList As IList = lawUser.GetUserPublicExpenses(invoiceMonth)
                    Dim userExpense As UserPublicExpense
                    For Each userExpense In userPublicExpenseList
                        '公費マスター取得の法別番号(2)「生命保険料を使用しない」
                        If userExpense.GetPublicExpense().GetLawNo.Equals("12") Then
                            '不要なチェックを外す
                            selectFlg = False
                            ' The first matching expense is enough to accept the row.
                            Exit For
                        End If
                    Next

                    ' The row is reported only when no matching expense was found.
                    If selectFlg Then


                        '対象の選択行がアクティブ行になるようにする
                        SetSheetViewAddSelection(spr_BeforeInvoiceSevenSO_Sheet1, i)

                        '選択行の背景色を設定
                        SetSelectBackColorToBeforeInvoiceSevenSOList(i)

                        '一覧選択行
                        beforeInvoiceSevenSOActiveRow = i

                        '保険料控除届チェック
                        Throw New InvalidDataException("N123")
                    End If
                End If

            End If

        Next


        'サマリ出力が選択されていない場合
        If selected = False Then
            '処理対象データがありません
            Throw New InvalidDataException("N165")
        End If


    End Sub

#End Region

End Class
End Namespace
