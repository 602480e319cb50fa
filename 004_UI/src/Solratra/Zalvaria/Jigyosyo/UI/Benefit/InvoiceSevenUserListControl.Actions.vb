' Handles the toolbar actions of a control with two spreadsheets: a pre-invoice user list and a
' post-invoice list. In the pre-invoice list, column 0 is a check flag and column 5 holds an
' InvoiceSevenCreationUser. In the post-invoice list, column 5 holds an InvoiceSevenBasicInfo or
' InvoiceSevenBasicInfo2. Printing reads those cell objects, turns each into a style through
' InvoiceSevenController and hands the styles to a report print class; batch prints first sort
' them by a composite key. Input and reference open detail dialogs and write results back into the
' active row. Delete removes the style record, reloads both lists and resets the selection. Commit
' validates the checked rows, then calls DoPreservation or DoPreservation2 according to
' offerService.
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MUser.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.TO
Imports Solratra.Zalvaria.Jigyosyo.Business
Imports Solratra.Zalvaria.Jigyosyo.Controller.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Controller.Ledger
Imports Solratra.Zalvaria.Jigyosyo.Controller
Imports Solratra.Zalvaria.Jigyosyo.Util
Imports Solratra.Zalvaria.Jigyosyo.Util.Logger
Imports Solratra.Zalvaria.Jigyosyo.Util.Resource
Imports Solratra.Zalvaria.Jigyosyo.Util.Config
Imports Solratra.Zalvaria.Jigyosyo.Print
Imports GrapeCity.Win.Editors

Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
Partial Public Class InvoiceSevenUserListControl
    Inherits System.Windows.Forms.UserControl
    Implements IMenuClosingHandler

#Region "インスタンス変数定義"

#End Region

#Region "請求命令入力ボタンメニュー：'2桁施設・福祉請求書'押下時の処理"
    ''' <summary>
    ''' 請求命令入力ボタンメニュー：'2桁施設・福祉請求書'押下時の処理メソッド
    ''' </summary>
    Private Sub DoPrint2()
        Dim basicInfo As InvoiceSevenBasicInfo2
        Dim dataController As New DataController()
        Dim controller As New InvoiceSevenController()

        Dim printController As InvoiceSeven2ReportPrint
        Dim style2 As IStyleInvoiceSeven2
        Dim lst As IList = New ArrayList()
        printController = New InvoiceSeven2ReportPrint()

        ' Column 5 of the active post-invoice row must hold an InvoiceSevenBasicInfo2; an object
        ' of another type makes CType throw InvalidCastException.
        basicInfo = CType(spr_AfterInvoiceSeven_Sheet1.Cells(spr_AfterInvoiceSeven_Sheet1.ActiveRowIndex, 5).Value, _
                               InvoiceSevenBasicInfo2)

        ' Only the active row is printed; the single style is wrapped in a one-element list
        ' because Print takes a list.
        style2 = controller.GetStyleInvoiceSeven2(basicInfo)

        '要素を追加
        lst.Add(style2)

        '帳票印刷クラスのインスタンスを生成して印刷を実行
        printController.Print(lst)

    End Sub

#End Region

#Region "請求命令入力ボタンメニュー：'一括印刷'押下時の処理"
    ''' <summary>
    ''' 請求命令入力ボタンメニュー：'一括印刷'押下時の処理
    ''' </summary>
    Private Sub DoBatchPrint()
        ' SortedList orders entries by key, so the report follows key string order rather than
        ' sheet row order.
        Dim dictionary As SortedList = New SortedList
        Dim setData As InvoiceSevenBasicInfo
        Dim dataController As New DataController
        Dim controller As New InvoiceSevenController
        Dim insstyle As IStyleInvoiceSeven
        Dim builder As System.Text.StringBuilder
        Dim key As InvoiceSevenBasicInfo
        Dim data As FarPoint.Win.Spread.Model.ISheetDataModel
        data = spr_AfterInvoiceSeven_Sheet1.Models.Data
        Dim count As Integer = 0
        ' Every row in the data model is printed, not only the selected ones; each row's column 5
        ' must be an InvoiceSevenBasicInfo.
        For count = 0 To data.RowCount - 1
            ' データの取得
            setData = CType(data.GetValue(count, 5), _
                            InvoiceSevenBasicInfo)

            ' 登録Styleの取得
            insstyle = controller.GetStyleInvoiceSeven(setData)

            ' キーの作成
            builder = New System.Text.StringBuilder()

            'DBからデータの取得
            key = insstyle.GetInvoiceSevenBasicInfo()

            ' The key is built from the basic info returned by the style, not from the cell
            ' object. Its parts are service month, style number, ten-digit sequence, insurance
            ' number, defrayer padded to 8 and insured number. Sequence 42 becomes "0000000042",
            ' so string order matches numeric order.
            builder.Append(key.GetServiceMonth())
            builder.Append(key.GetStyleNo())
            builder.Append(key.GetInvoiceYmmSeqNo().ToString("0000000000"))
            'V2.1.0.1 start
            builder.Append(key.GetInsuranceNo())
            ' PadRight(8) turns a defrayer "1234" into "1234    ", which keeps the insured number
            ' at a fixed offset for sorting.
            builder.Append(key.GetDefrayerNo().PadRight(8))
            ' Two rows that yield the same full key make SortedList.Add throw ArgumentException,
            ' and the whole batch stops before anything is printed.
            builder.Append(key.GetInsuredNo()) '#3489 被保険者番号をキーに追加
            ' キーと値の追加
            dictionary.Add(builder.ToString, insstyle)

        Next
        'V2.1.0.1 end
        If dictionary.Count <= 0 Then
            ' With an empty sheet nothing is printed; message N089 is shown instead.
            MessageBoxViewer.ShowDialog("N089")
            Exit Sub
        End If
        ' This print class is given the control as owner; GetValueList supplies the styles in
        ' ascending key order.
        Dim printController As InvoiceSevenReportPrint = _
            New InvoiceSevenReportPrint(Me)
        printController.ReportPrint(dictionary.GetValueList)
    End Sub

    ''' <summary>
    ''' 請求命令入力ボタンメニュー：'一括印刷２桁'押下時の処理
    ''' </summary>
    Private Sub DoBatchPrint2()
        Dim dictionary As SortedList = New SortedList
        Dim setData As InvoiceSevenBasicInfo2
        Dim dataController As New DataController
        Dim controller As New InvoiceSevenController
        Dim insstyle As IStyleInvoiceSeven2
        Dim builder As System.Text.StringBuilder
        Dim key As InvoiceSevenBasicInfo2
        Dim data As FarPoint.Win.Spread.Model.ISheetDataModel
        ' The print object is created before the loop, so it exists even when the empty-sheet
        ' check returns early.
        Dim printController As InvoiceSeven2ReportPrint = _
            New InvoiceSeven2ReportPrint(Me)
        ' Same flow as DoBatchPrint, but every row's column 5 must be an InvoiceSevenBasicInfo2
        ' and styles come from GetStyleInvoiceSeven2.
        data = spr_AfterInvoiceSeven_Sheet1.Models.Data
        Dim count As Integer = 0
        For count = 0 To data.RowCount - 1
            ' データの取得
            setData = CType(data.GetValue(count, 5), _
                            InvoiceSevenBasicInfo2)

            ' 登録Styleの取得
            insstyle = controller.GetStyleInvoiceSeven2(setData)

            ' キーの作成
            builder = New System.Text.StringBuilder()

            'DBからデータの取得
            key = insstyle.GetInvoiceSevenBasicInfo()

            ' The key layout is identical to DoBatchPrint, so both batch prints order their
            ' reports the same way.
            builder.Append(key.GetServiceMonth())
            builder.Append(key.GetStyleNo())
            builder.Append(key.GetInvoiceYmmSeqNo().ToString("0000000000"))
            'V2.1.0.1 start
            builder.Append(key.GetInsuranceNo())
            builder.Append(key.GetDefrayerNo().PadRight(8))
            ' A duplicate full key throws ArgumentException from SortedList.Add here as well.
            builder.Append(key.GetInsuredNo()) '#3489 被保険者番号をキーに追加
            ' キーと値の追加
            dictionary.Add(builder.ToString, insstyle)

        Next
        'V2.1.0.1 end
        If dictionary.Count <= 0 Then
            ' Empty sheet: message N089 is shown and ReportPrint is never called.
            MessageBoxViewer.ShowDialog("N089")
            Return
        End If

        '帳票印刷クラスのインスタンスを生成して印刷を実行
        printController.ReportPrint(dictionary.GetValueList)
    End Sub

#End Region

#Region "請求命令入力ボタンメニュー：'入力'押下時の処理"
    ''' <summary>
    ''' 請求命令入力ボタンメニュー：'入力'押下時の処理メソッド
    ''' </summary>
    Private Sub DoInput()

        ' 処理年月
        Dim serviceMonth As String = DateUtil.ToDominicalMonth(idt_ServiceMonth.Text)
        '請求用利用者情報
        Dim creationUser As InvoiceSevenCreationUser

        '請求用利用者情報の取得
        creationUser = CType(spr_BeforeInvoiceSeven_Sheet1.Cells(spr_BeforeInvoiceSeven_Sheet1.ActiveRowIndex, 5).Value, _
                             InvoiceSevenCreationUser)

        '利用者入力フォームのインスタンス生成
        Dim lineForm As New InvoiceSevenDetailInputForm

        '利用者入力フォーム起動
        lineForm.ShowDialog(Me, offerService, creationUser)

        '請求用利用者情報の取得
        If lineForm.GetReturnCreationUser() Is Nothing Then
            ' When the dialog returns no user, the row is left exactly as it was.
            Return
        End If

        'シートデータの取得
        Dim data As FarPoint.Win.Spread.Model.ISheetDataModel = spr_BeforeInvoiceSeven_Sheet1.Models.Data

        'スプレッドへ利用者情報を設定
        '請求前利用者一覧
        spr_BeforeInvoiceSeven_Sheet1.Cells(spr_BeforeInvoiceSeven_Sheet1.ActiveRowIndex, 1).Value = creationUser.GetName()
        ' The cells are filled from creationUser, the same object that was passed into the dialog.
        spr_BeforeInvoiceSeven_Sheet1.Cells(spr_BeforeInvoiceSeven_Sheet1.ActiveRowIndex, 2).Value = creationUser.GetInsuredNo()

        '介護認定区分名称
        If offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE1 Then
            ' The first offer type shows care-state kind name index 0 in column 3.
            spr_BeforeInvoiceSeven_Sheet1.Cells(spr_BeforeInvoiceSeven_Sheet1.ActiveRowIndex, 3).Value = _
               creationUser.GetCareStateKaindName(0)
            ' Column 4 is the charge care manager number in every handled offer branch.
            spr_BeforeInvoiceSeven_Sheet1.Cells(spr_BeforeInvoiceSeven_Sheet1.ActiveRowIndex, 4).Value = creationUser.GetChargeCareManagerNumber()
            'V2.1.0.2 start
        ElseIf offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE3 Or _
                offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE5 Or _
                offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE7 Then

            ' Offer types 3, 5 and 7 take care-state kind name index 1 instead. Types 2, 4, 6 and
            ' 8 leave column 3 untouched, and any other offer value updates neither column 3 nor
            ' column 4.
            spr_BeforeInvoiceSeven_Sheet1.Cells(spr_BeforeInvoiceSeven_Sheet1.ActiveRowIndex, 3).Value = creationUser.GetCareStateKaindName(1)
            spr_BeforeInvoiceSeven_Sheet1.Cells(spr_BeforeInvoiceSeven_Sheet1.ActiveRowIndex, 4).Value = creationUser.GetChargeCareManagerNumber()
        ElseIf offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE2 Or _
                offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE4 Or _
                offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE6 Or _
                offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE8 Then
            'V2.1.0.2 end
            spr_BeforeInvoiceSeven_Sheet1.Cells(spr_BeforeInvoiceSeven_Sheet1.ActiveRowIndex, 4).Value = creationUser.GetChargeCareManagerNumber()
        End If

        '#2459 ADD
        spr_BeforeInvoiceSeven_Sheet1.Cells(spr_BeforeInvoiceSeven_Sheet1.ActiveRowIndex, 5).Value = creationUser

        'スプレッドアクティブセル位置設定
        spr_BeforeInvoiceSeven.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)

    End Sub

#End Region

#Region "請求命令入力ボタンメニュー：'参照'押下時の処理"
    ''' <summary>
    ''' 請求命令入力ボタンメニュー：'参照'押下時の処理メソッド
    ''' </summary>
    Private Sub DoReference()

        '選択行請求情報基本情報を保持する
        'V2.1.0.2 start
        Dim basicInfo As InvoiceSevenBasicInfo = CType(spr_AfterInvoiceSeven_Sheet1.Cells(spr_AfterInvoiceSeven_Sheet1.ActiveRowIndex, 5).Value, _
                                                 InvoiceSevenBasicInfo)
        'V2.1.0.2 end
        '利用者情報参照フォームのインスタンス生成
        Dim form As New InvoiceSevenDetailReferenceForm()

        '利用者情報参照フォーム起動
        If resultInvoiceSeven = True Then
            ' When resultInvoiceSeven is True the dialog opens in Open mode. Only in this branch
            ' can the sheet be rewritten, and only if GetCommitResult reports True.
            form.ShowDialog(Me, basicInfo, offerService, InvoiceSevenDetailReferenceForm.DispMode.Open)

            ' A False commit result leaves the row unchanged.
            If form.GetCommitResult() = True Then

                '請求シートのデータ設定オブジェクトの取得
                Dim data As FarPoint.Win.Spread.Model.ISheetDataModel = spr_AfterInvoiceSeven_Sheet1.Models.Data

                '利用者情報参照フォームより編集した請求情報基本情報を取得する
                Dim newData As InvoiceSevenBasicInfo = form.GetInvoiceSevenBasicInfo()

                'シートに再設定
                data.SetValue(spr_AfterInvoiceSeven_Sheet1.ActiveRowIndex, 0, newData.GetName())
                ' Columns 0 to 4 receive display values derived from the edited object.
                data.SetValue(spr_AfterInvoiceSeven_Sheet1.ActiveRowIndex, _
                                1, newData.GetInsuredNo())
                data.SetValue(spr_AfterInvoiceSeven_Sheet1.ActiveRowIndex, _
                                2, newData.GetServiceCodeHyphen())
                ' The unitage is formatted with ToCommaEditZeroToZero before display.
                data.SetValue(spr_AfterInvoiceSeven_Sheet1.ActiveRowIndex, _
                                3, StringConverter.ToCommaEditZeroToZero(newData.GetUnitage()))
                ''#1248
                data.SetValue(spr_AfterInvoiceSeven_Sheet1.ActiveRowIndex, _
                                4, newData.GetChargeCareManagerNumber())
                ' Column 5 stores the edited object itself, so later print, reference and delete
                ' actions on this row use the new data.
                data.SetValue(spr_AfterInvoiceSeven_Sheet1.ActiveRowIndex, 5, newData)

            End If
        Else
            ' In Reference mode the result is never read back, so the sheet cannot change.
            form.ShowDialog(Me, basicInfo, offerService, InvoiceSevenDetailReferenceForm.DispMode.Reference)
        End If

        ' Focus returns to the post-invoice sheet, and the active cell is scrolled into view
        ' whichever branch ran.
        Me.ActiveControl = spr_AfterInvoiceSeven
        'スプレッドアクティブセル位置設定
        spr_AfterInvoiceSeven.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)

    End Sub

    ''' <summary>
    ''' 請求命令入力ボタンメニュー：'参照２桁'押下時の処理メソッド
    ''' </summary>
    Private Sub DoReference2()

        '選択行請求情報基本情報を保持する
        Dim basicInfo As InvoiceSevenBasicInfo2 = CType(
            spr_AfterInvoiceSeven_Sheet1.Cells(spr_AfterInvoiceSeven_Sheet1.ActiveRowIndex, 5).Value,
            InvoiceSevenBasicInfo2)

        '利用者情報参照フォームのインスタンス生成
        Dim form As New InvoiceSevenDetailReferenceForm2

        '利用者情報参照フォーム起動
        If resultInvoiceSeven = True Then
            ' Same flow as DoReference, but for InvoiceSevenBasicInfo2 rows and the second
            ' reference form.
            form.ShowDialog(Me, basicInfo, offerService, InvoiceSevenDetailReferenceForm2.DispMode.Open)
            ' Only a True commit result rewrites the row.
            If form.GetCommitResult() = True Then

                '請求シートのデータ設定オブジェクトの取得
                Dim data As FarPoint.Win.Spread.Model.ISheetDataModel = spr_AfterInvoiceSeven_Sheet1.Models.Data

                '利用者情報参照フォームより編集した請求情報基本情報を取得する
                Dim newData As InvoiceSevenBasicInfo2 = form.GetInvoiceSevenBasicInfo()

                'シートに再設定
                data.SetValue(spr_AfterInvoiceSeven_Sheet1.ActiveRowIndex, 0, newData.GetName())
                ' Column 2 (service code) is not rewritten in this variant. Column 3 takes the
                ' total service unitage rather than the unitage.
                data.SetValue(spr_AfterInvoiceSeven_Sheet1.ActiveRowIndex, 1, newData.GetInsuredNo())
                'V2.1.0.2 start
                '#3458 単位数表示不具合対応
                data.SetValue(spr_AfterInvoiceSeven_Sheet1.ActiveRowIndex, 3, StringConverter.ToCommaEditZeroToZero(newData.GetServiceUnitageTotal()))
                'V2.1.0.2 end
                data.SetValue(spr_AfterInvoiceSeven_Sheet1.ActiveRowIndex, 4, newData.GetChargeCareManagerNumber())
                ' The edited InvoiceSevenBasicInfo2 replaces the cell object used by the other
                ' actions.
                data.SetValue(spr_AfterInvoiceSeven_Sheet1.ActiveRowIndex, 5, newData)

            End If
        Else
            ' Read-only path with no write-back.
            form.ShowDialog(Me, basicInfo, offerService, InvoiceSevenDetailReferenceForm2.DispMode.Reference)
        End If

        Me.ActiveControl = spr_AfterInvoiceSeven
        'スプレッドアクティブセル位置設定
        spr_AfterInvoiceSeven.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)
    End Sub

#End Region

#Region "請求命令入力ボタンメニュー：'削除'押下時の処理"

    ''' <summary>
    ''' 請求命令入力ボタンメニュー：'削除'押下時の処理
    ''' </summary>
    Private Sub DoDelete()

        '削除前に確認メッセージを表示
        If MessageBoxViewer.ShowDialog("C003") = Windows.Forms.DialogResult.No Then
            ' Only an explicit No cancels; any other dialog result proceeds to delete.
            Return
        End If


        ' Created before Try so that Finally can always close it.
        Dim form As New WaitingForm()
        Try

            '連打による二重削除を防ぐため、実行中はボタンを無効化する
            tlb_btn_Delete.Enabled = False

            '待機中画面を表示する
            form.Show()
            ' DoEvents lets the waiting form paint before the blocking delete starts.
            Application.DoEvents()

            '請求開始時選択行インデックス
            afterInvoiceSevenActiveRow = spr_AfterInvoiceSeven_Sheet1.ActiveRowIndex

            ' The row index captured above is used afterwards to choose which row to select once
            ' the list shrinks.
            Dim seveneController As New InvoiceSevenController()
            Dim dataController As New DataController()

            ' データ削除
            '削除する請求命令データの取得
            'V2.1.0.2 start
            If offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE3 Or _
                offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE4 Or _
                offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE5 Or _
                offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE6 Or _
                offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE7 Or _
                offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE8 Then
                'V2.1.0.2 end
                Dim setData As InvoiceSevenBasicInfo2 = CType(spr_AfterInvoiceSeven_Sheet1.Cells(spr_AfterInvoiceSeven_Sheet1.ActiveRowIndex, 5).Value, _
                                                                 InvoiceSevenBasicInfo2)
                ' Offer types 3 to 8 keep InvoiceSevenBasicInfo2 in column 5; any other offer
                ' expects InvoiceSevenBasicInfo. The cast fails if the row type does not match the
                ' offer.
                Dim insStyle As IStyleInvoiceSeven2 = seveneController.GetStyleInvoiceSeven2(setData)

                'データの削除
                insStyle.DeleteStyle()
            Else
                ' Branch for the remaining offers, which delete through the one-digit style.
                Dim setData As InvoiceSevenBasicInfo = CType(spr_AfterInvoiceSeven_Sheet1.Cells(spr_AfterInvoiceSeven_Sheet1.ActiveRowIndex, 5).Value, _
                                                                 InvoiceSevenBasicInfo)
                Dim insStyle As IStyleInvoiceSeven = seveneController.GetStyleInvoiceSeven(setData)

                'データの削除
                insStyle.DeleteStyle()
            End If

            '請求前利用者一覧の明細を再設定
            SetDataToBeforeInvoceSevenList()
            ' Both lists are reloaded before the selection logic below, because that logic depends
            ' on the new post-invoice row count.
            SetUntransmissonInvoiceSevenInfoDataToAfterInvoceSevenList()
            'ボタン使用可否設定
            '登録ボタンを有効化
            SetControlToInputBtn(True)
            '確定ボタンを有効化
            SetControlToCommitBtn(True)
            '参照ボタンを有効化
            SetControlToReferenceBtn(True)

            '請求前利用者一覧の先頭を選択状態とする
            SetSheetViewAddSelection(spr_BeforeInvoiceSeven_Sheet1, 0)

            '請求前利用者一覧を使用可能である場合
            'V2.1.0.2 start
            If spr_BeforeInvoiceSeven.Enabled = True Then
                ' The highlight is applied only while the pre-invoice list is enabled, but the
                ' stored active row is reset to 0 in either case.
                SetSelectBackColorToBeforeInvoiceSevenList(0)
            End If
            beforeInvoiceSevenActiveRow = 0
            'V2.1.0.2 end

            '選択位置のインデックス
            Dim selectViewIndex As Integer = 0

            ' Keeps the selection in range. With 5 rows and the last (index 4) deleted, 4 rows
            ' remain; 4 >= 4, so row 3 is selected. Deleting index 1 of 5 leaves 1 < 4, so index 1
            ' is selected, now the row that followed.
            If afterInvoiceSevenActiveRow >= spr_AfterInvoiceSeven_Sheet1.RowCount Then
                selectViewIndex = spr_AfterInvoiceSeven_Sheet1.RowCount - 1
            ElseIf spr_AfterInvoiceSeven_Sheet1.RowCount = 0 Then

                ' An empty list gives -1 through the first branch too, since RowCount - 1 is then
                ' -1.
                selectViewIndex = -1
            Else
                selectViewIndex = afterInvoiceSevenActiveRow
            End If
            SetSheetViewAddSelection(spr_AfterInvoiceSeven_Sheet1, selectViewIndex)
            ' Toolbar state is recomputed from the new active row.
            SetControlToToolbarBySpreadActiveRow()

        Catch ex As Exception
            ' Any failure is logged and rethrown wrapped in BusinessException; Finally still
            ' closes the waiting form.
            LogUtil.WriteLog(ex, Nothing)
            Throw New BusinessException(Nothing, ex)
        Finally
            '終了時には待機中画面は削除する
            form.Close()
        End Try

    End Sub

#End Region

#Region "請求命令入力ボタンメニュー：'確定'押下時の処理"
    ''' <summary>
    ''' 請求命令入力ボタンメニュー：'確定'押下時の処理メソッド
    ''' </summary>
    Private Sub DoPreservationPreprocessing()

        Try
            ' Validation runs before the waiting form appears. Its InvalidDataException goes to
            ' the outer Catch, so the form is never shown and the tab is not switched.
            CheckBeforeInvoceSevenList()

            Dim form As New WaitingForm()
            Try
                '待機中画面を表示する
                form.Show()
                ' Gives the waiting form a chance to paint before preservation blocks the UI
                ' thread.
                Application.DoEvents()
                'V2.1.0.2 start
                If offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE3 Or _
                    offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE4 Or _
                    offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE5 Or _
                    offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE6 Or _
                    offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE7 Or _
                    offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE8 Then
                    'V2.1.0.2 end
                    DoPreservation2()
                Else
                    ' Offer types 1 and 2, and any other value, use the one-digit preservation.
                    DoPreservation()
                End If
            Catch ex As InvalidDataException
                ' A validation error raised during preservation is reported here, and the invalid
                ' control is focused when one is attached. Execution then still reaches the tab
                ' switch below.
                MessageBoxViewer.ShowDialog(ex.GetCode, ex.GetParams)
                If Not ex.GetControl Is Nothing Then
                    ex.GetControl.Focus()
                End If
            Catch ex As Exception
                ' Other exceptions are wrapped in BusinessException. The outer Try catches only
                ' InvalidDataException, so this propagates to the caller and skips the tab switch.
                LogUtil.WriteLog(ex, Nothing)
                Throw New BusinessException(Nothing, ex)
            Finally
                '終了時には待機中画面は削除する
                form.Close()
            End Try

            'タブの制御
            tab_LeftSelected(1)
        Catch ex As InvalidDataException
            ' Reached for errors from CheckBeforeInvoceSevenList.
            MessageBoxViewer.ShowDialog(ex.GetCode, ex.GetParams)
            If Not ex.GetControl Is Nothing Then
                ex.GetControl.Focus()
            End If
        End Try

    End Sub
#End Region

#Region "請求情報登録前チェック"
    ''' <summary>
    ''' 請求情報登録前チェックを行う
    ''' </summary>
    Private Sub CheckBeforeInvoceSevenList()
        Dim isSelect As Boolean
        ' The displayed service month is converted once and used for every row's public expense
        ' lookup.
        Dim serviceMonth As String = DateUtil.ToDominicalMonth(idt_ServiceMonth.Text)

        'シートデータの取得
        Dim data As FarPoint.Win.Spread.Model.ISheetDataModel = spr_BeforeInvoiceSeven_Sheet1.Models.Data

        isSelect = False


        ' Rows are checked in order. The first checked row that fails is selected, highlighted and
        ' stored as beforeInvoiceSevenActiveRow, and an InvalidDataException with that rule's
        ' message code stops the loop.
        For rowCount As Integer = 0 To data.RowCount - 1
            ' A Nothing in column 0 converts to False, so that row is skipped.
            Dim selectFlg As Boolean = CBool(data.GetValue(rowCount, 0))
            If selectFlg Then
                isSelect = True
                'シートから請求用利用者情報を取得する
                Dim creationUser As InvoiceSevenCreationUser = _
                               CType(data.GetValue(rowCount, 5), InvoiceSevenCreationUser)
                '利用者情報の取得
                Dim user As User
                user = creationUser.GetUser()
                Dim userCareState As UserCareState = user.GetUserCareStateByEndOfMonth(serviceMonth)

                ' A life-insurance user must have a public expense with law number "12" for the
                ' service month, otherwise message N123.
                If user.IsLifeInsurance() Then
                    Dim noNoukato As Boolean = True
                    Dim pex As UserPublicExpense
                    For Each pex In user.GetUserPublicExpenses(serviceMonth)
                        If pex.GetPublicExpense.GetLawNo.Equals("12") Then
                            noNoukato = False
                            Exit For
                        End If
                    Next
                    If noNoukato Then '#3464
                        SetSheetViewAddSelection(spr_BeforeInvoiceSeven_Sheet1, rowCount)

                        SetSelectBackColorToBeforeInvoiceSevenList(rowCount)

                        beforeInvoiceSevenActiveRow = rowCount
                        Throw New InvalidDataException("N123")
                    End If
                Else
                    ' Users without life insurance must have a service creation date instead,
                    ' otherwise message N124.
                    Dim svc As UserService = user.GetUserService()
                    'V2.1.0.2 start
                    If svc.GetCreationDate.Equals("") Then
                        SetSheetViewAddSelection(spr_BeforeInvoiceSeven_Sheet1, rowCount)

                        SetSelectBackColorToBeforeInvoiceSevenList(rowCount)

                        beforeInvoiceSevenActiveRow = rowCount
                        Throw New InvalidDataException("N124")
                    End If
                    'V2.1.0.2 end
                End If
                '「1桁施設・福祉」である場合
                If offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE1 Or _
                   offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE3 Or _
                   offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE5 Or _
                    offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE7 Then

                    '利用者の状態「1桁施設・福祉区分」が設定されていない場合エラーメッセージ表示
                    If creationUser.GetCareStateKaindCode.Equals("") Then

                        ' For offer types 1, 3, 5 and 7 the care-state kind code is checked first
                        ' (N099), so a row missing both values reports N099.
                        SetSheetViewAddSelection(spr_BeforeInvoiceSeven_Sheet1, rowCount)
                        SetSelectBackColorToBeforeInvoiceSevenList(rowCount)
                        beforeInvoiceSevenActiveRow = rowCount
                        Throw New InvalidDataException("N099")
                    ElseIf creationUser.GetChargeCareManagerNumber.Equals("") Then

                        ' The charge care manager number is checked next (N100). Offer types 2, 4,
                        ' 6 and 8 fall into an empty branch and get no further checks.
                        SetSheetViewAddSelection(spr_BeforeInvoiceSeven_Sheet1, rowCount)
                        SetSelectBackColorToBeforeInvoiceSevenList(rowCount)
                        beforeInvoiceSevenActiveRow = rowCount
                        'データ設定エラー「居宅支援事業所コード（担当）が入力されていません。」
                        Throw New InvalidDataException("N100")
                    End If

                ElseIf offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE2 Or _
                       offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE4 Or _
                       offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE6 Or _
                       offerService.GetOffer() = InvoiceSevenOfferService.INVOICE_SEVEN_SERVICE8 Then
                End If
            End If
        Next

        ' Reached only if every checked row passed. No checked row at all raises N105.
        If isSelect = False Then
            Throw New InvalidDataException("N105")
        End If

    End Sub
#End Region


End Class
End Namespace
