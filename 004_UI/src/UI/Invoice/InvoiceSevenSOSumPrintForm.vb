' A dialog that prints one invoice form per row of a grid handed in by the caller, in an order
' picked by radio buttons. The caller must call SetDataModel and SetSortItem before showing the
' form, because Load runs SetDisplay, which reads sortItem to preselect a button, and the print
' handler reads dataModel. Printing builds one style object per grid row and sorts the list.
' GetDetailPage adds the overflow pages to the style count to give the total page count. Each
' style then goes through the basic and detail report printers, and their CSV output is merged
' into one report file that is printed once.
Option Strict On
Option Explicit On

Imports Business.Benefit.TO

Namespace UI.Invoice
Public Class InvoiceSevenSOSumPrintForm

    Dim creationInfo As Business.Invoice.TO.CreationInfo = Nothing

#Region " Member "

    '# ソート項目を保持します。
    Private sortItem As String = ""

    '# 一覧のデータモデルを保持します。
    Private dataModel As New DataGridView

    ''' <summary>詳細情報データ件数（基本部分一覧のため）</summary>
    Const BASICDETAILCNT As Integer = 27
    ''' <summary>詳細情報データ件数/1ページ(30行)</summary>
    Const DETAILCNT As Integer = 30
    ''' <summary>居所詳細データ件数(様式第七の三(居所分)の居所データに合わせる)</summary>
    Const BASICRESIDENCECNT As Integer = 18
    ''' <summary>居所詳細データ件数/1ページ</summary>
    Const SRESIDENCECNT As Integer = 29

#End Region

#Region " コンストラクタ "

    ''' <summary>
    ''' デフォルトコンストラクタです。
    ''' </summary>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

#End Region

#Region " Friend Method "

    ''' <summary>
    ''' ソート項目を設定します。
    ''' </summary>
    ''' <param name="sortItem">ソート項目</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetSortItem(ByVal sortItem As String)
        ' SetDisplay recognises only "1", "2" and "3". Any other value leaves the radio buttons as
        ' the designer set them.
        Me.sortItem = sortItem
    End Sub

    ''' <summary>
    ''' データモデルを設定します。
    ''' </summary>
    ''' <param name="dataModel">引渡データ</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetDataModel(ByVal dataModel As DataGridView)
        ' Replaces the empty default grid. The print handler reads column 5 of every row as an
        ' InvoiceSevenSOResult, so a grid with another layout fails the DirectCast there.
        Me.dataModel = dataModel
    End Sub

#End Region

#Region " Private Method "

#Region " Method イベントハンドラ "
    ''' <summary>
    ''' [印刷順指定]ダイアログロード処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub PrintForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '表示処理
        SetDisplay()
    End Sub

    ''' <summary>
    ''' 処理をキャンセルし、ダイアログを閉じます。
    ''' </summary>
    ''' <param name="sender">ボタン</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' </remarks>
    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        ' Closes without building or printing anything.
        Me.Close()
    End Sub

    ''' <summary>
    ''' 印刷順にデータを取得して、印刷処理を行います。
    ''' </summary>
    ''' <param name="sender">ボタン</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub btn_Print_Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Print.Click

        ' Holds one style object per grid row, in grid order, until the chosen sort produces
        ' styleList.
        Dim objList As New System.Collections.ArrayList
        Dim dataController As New Controller.Benefit.DataController
        Dim invoiceSevenSOController As New Controller.Benefit.InvoiceSevenSOController
        Dim styleList As System.Collections.IList
        Dim sortAftStyleList As System.Collections.IList = New System.Collections.ArrayList
        Dim sortBefStyleList As System.Collections.IList = New System.Collections.ArrayList
        Dim detailPage As Integer   '1明細あたりページ保持用
        Dim styleCnt As Integer     'ページ数カウント用
        ' The total page count passed unchanged to both report printers for every style.
        Dim retPage As Integer      '戻り値ページ設定
        Dim reportPath As String
        Dim xmlStylePath As String
        Dim xmlPath As String
        Dim blnFrgFts As Boolean

        Try
            Dim i As Integer
            For i = 0 To Me.dataModel.RowCount - 1

                ' The insured and insurance numbers from the row's result look up a user. The
                ' style is then built from the result and that user.
                Dim information As InvoiceSevenSOResult = DirectCast(Me.dataModel.Rows(i).Cells(5).Value, InvoiceSevenSOResult)
                'ログインユーザー情報の取得
                Dim user As Business.Ledger.MUser.TO.User = invoiceSevenSOController.GetUser(information.GetInsuredNo, information.GetInsuranceNo)
                objList.Add(invoiceSevenSOController.GetStyle(information, user))

            Next

            ' Total pages are one base page per style plus the overflow pages. For example, three
            ' styles where one has 40 detail rows give 3 + 1 = 4.
            detailPage = GetDetailPage(objList)
            retPage = objList.Count + detailPage

            'ページ数をリセット
            styleCnt = 0

            ' 様式第七の三　出力ファイル設定
            reportPath = System.Windows.Forms.Application.StartupPath & "\Report\InvoiceSevenSO.xml"
            ' The two layout files are joined with "|" in the same order, basic then detail, as
            ' the CSV paths assembled per style below.
            xmlStylePath = Nothing

            'マルチプレクス
            xmlStylePath = Application.StartupPath & "\Report\Basic13.xml|" & _
                Application.StartupPath & "\Report\Detail.xml"
            ' VB's & treats Nothing as an empty string, so the first append leaves just the CSV
            ' path.
            xmlPath = Nothing

            '一括印刷－CSV出力時に使用
            blnFrgFts = True

            ' The kana option splits the styles. Those with a non-empty furigana are sorted first,
            ' and those with an empty one get the same sort keys and are appended after them.
            ' Blank-kana entries therefore always print last, whatever their other keys.
            If Me.rdo_Kana.Checked Then
                '被保険者カナ
                sortAftStyleList = (From obj In objList Where Not DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetUser.GetHurigana.Equals(String.Empty) _
                                    Order By DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetServiceYmm _
                                    , DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetStyleNo _
                                    , DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetUser.GetHurigana _
                                    , DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetUser.GetInsuredNo _
                                    , DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetUser.GetInsuranceNo _
                                    , DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetInvoiceYmmSeqNo _
                                ).ToList()

                ' Sorting by furigana here changes nothing, since every entry in this group has
                ' the same empty value. The other keys decide the order.
                sortBefStyleList = (From obj In objList Where DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetUser.GetHurigana.Equals(String.Empty) _
                                    Order By DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetServiceYmm _
                                    , DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetStyleNo _
                                    , DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetUser.GetHurigana _
                                    , DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetUser.GetInsuredNo _
                                    , DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetUser.GetInsuranceNo _
                                    , DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetInvoiceYmmSeqNo _
                                ).ToList()

                '被保険者カナ空白（後）
                For Each style As Business.Benefit.IStyleInvoiceSevenSO In sortBefStyleList
                    ' ToList returned a List(Of Object), which accepts Add through the IList
                    ' variable.
                    sortAftStyleList.Add(style)
                Next

                styleList = sortAftStyleList

            ElseIf Me.rdo_HiHokensyaNo.Checked Then
                '被保険者番号
                styleList = (From obj In objList _
                            Order By DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetServiceYmm _
                            , DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetStyleNo _
                            , DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetUser.GetInsuredNo _
                            , DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetUser.GetInsuranceNo _
                            , DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetInvoiceYmmSeqNo _
                        ).ToList()
            Else
                '初期表示
                styleList = (From obj In objList _
                            Order By DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetServiceYmm _
                            , DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetStyleNo _
                            , DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetUser.GetInsuranceNo _
                            , DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetUser.GetInsuredNo _
                            , DirectCast(obj, Business.Benefit.IStyleInvoiceSevenSO).GetBasicInfo.GetInvoiceYmmSeqNo _
                        ).ToList()
            End If

            ' styleList now holds every style. The insured-number option sorts by insured then
            ' insurance number. Any other state, including the third radio button or none checked,
            ' sorts by insurance then insured number.
            For Each style As Business.Benefit.IStyleInvoiceSevenSO In styleList
                '帳票が全件ループするため１件ずつ印刷する
                Dim styleItemList As System.Collections.IList = New System.Collections.ArrayList
                styleItemList.Add(style)

                '帳票様式の取得
                Dim printReportSevenSO As New Print.InvoiceSevenSOReportPrint(Me)
                '様式第七の三ページングカウント
                printReportSevenSO.Print2(styleCnt, retPage, styleItemList)

                '詳細帳票様式の取得
                Dim printReportSO As New Print.DetailSOReportPrint()
                '詳細帳票から詳細を取得する。
                printReportSO.Print(styleCnt, retPage, styleItemList)

                '請求書(基本)マルチプレクス
                If IO.File.Exists(Application.StartupPath & "\Report\Basic2.csv") Then
                    ' xmlPath is empty at this point on every pass. When Basic2.csv is missing but
                    ' Detail.csv exists, the result starts with "|".
                    xmlPath = xmlPath & Application.StartupPath & "\Report\Basic2.csv"
                End If

                '請求書(詳細)マルチプレクス
                If IO.File.Exists(Application.StartupPath & "\Report\Detail.csv") Then
                    xmlPath = xmlPath & "|" & Application.StartupPath & "\Report\Detail.csv"
                End If

                ' The first style creates the report file together with the layout paths. Later
                ' styles only append their CSV data, so the flag must be cleared after the first
                ' call. With an empty grid neither call runs, and printing still goes ahead with
                ' reportPath.
                If blnFrgFts Then
                    'マルチプレクス（追加）
                    Call Print.PrintFileUnite.ReportCapsule(xmlPath, xmlStylePath, reportPath)
                    blnFrgFts = False
                Else
                    'マルチプレクス（追加）
                    Call Print.PrintFileUnite.ReportCapsule_Append(xmlPath, reportPath)
                End If

                ' Clears the paths so the next style's CSV paths do not pile onto this one's.
                xmlPath = String.Empty

            Next

            '印刷実行
            Dim printFileUnite As New Print.PrintFileUnite(Me)
            ' The merged file for all styles is printed in one call, after the loop has finished.
            printFileUnite.DoPrintXcp("IKI023", reportPath)

            ' ダイアログを閉じます。
            Me.Close()

        Catch ex As Business.BusinessException
            ' Business errors show a warning and leave the dialog open so another order can be
            ' tried.
            MessageBoxViewer.ShowWarningDialog(ex)

        Catch ex As Exception
            ' Only the message is carried into the new exception. The original is not attached as
            ' its inner exception.
            Throw New Exception(ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' 詳細帳票ページを取得し複数ページ内の
    ''' 該当の様式に対する詳細印字ページを求める
    ''' </summary>
    ''' <param name="styleInvoiceList">様式第七の三の一覧リスト</param>
    ''' <returns>詳細合計ページ数</returns>
    Public Function GetDetailPage(ByVal styleInvoiceList As System.Collections.IList) As Integer

        ' 通常詳細・居所詳細それぞれのページを取得するカウント
        Dim conDetailCnt As Integer = 0
        ' This count can go negative when a list fits within its base page capacity.
        Dim residenceCnt As Integer = 0

        ' 通常詳細・居所詳細それぞれのページ数
        Dim detailPage As Integer = 0
        ' Both page counts are reassigned only when a style overflows. A style that does not
        ' overflow adds nothing, so stale values are never summed.
        Dim residencePage As Integer = 0

        ' ページ数カウント
        Dim retPage As Integer = 0

        '詳細情報リスト
        Dim detailList As IList = Nothing
        ' Starts as an empty list, so a style whose residence lookup fails still has a list to
        ' count.
        Dim residenceDetailList As System.Collections.IList = New System.Collections.ArrayList

        '請求書全てに渡り詳細表行数を判定する
        For Each style As Business.Benefit.IStyleInvoiceSevenSO In styleInvoiceList

            '帳票基本情報の取得
            Call style.GetBasicInfo()

            '詳細情報の取得
            detailList = style.GetDetailInfoList

            Try
                ' The residence list is read through the concrete StyleInvoiceSevenSO type; when
                ' the cast or call throws, an empty list is counted instead.
                residenceDetailList = DirectCast(style, Business.Benefit.StyleInvoiceSevenSO).GetResidenceDetailInfoList()
            Catch ex As System.Exception
                residenceDetailList = New System.Collections.ArrayList
            End Try

            '共通詳細の行数を取得しカウントをとる
            conDetailCnt = detailList.Count - Me.BASICDETAILCNT
            ' The first page holds 27 detail rows and 18 residence rows. Only the rows beyond
            ' those are paged, at 30 and 29 rows per page.
            residenceCnt = residenceDetailList.Count - Me.BASICRESIDENCECNT

            ' A style adds pages only when at least one of its lists overflows. If only one list
            ' overflows, the other list's negative count gives (negative \ n) + 1 = 1 page. That
            ' is never more than the overflowing side's own count, which is at least 1.
            If conDetailCnt > 0 Or residenceCnt > 0 Then
                ' An exact multiple divides evenly: 60 extra rows give 2 pages. A zero count, when
                ' only the residence list overflows, gives 0 pages.
                If conDetailCnt Mod Me.DETAILCNT = 0 Then
                    '30行ちょうどの場合
                    detailPage = CInt(conDetailCnt / Me.DETAILCNT)
                Else
                    '端数がある場合ページが加算される
                    detailPage = (conDetailCnt \ Me.DETAILCNT) + 1
                End If

                'リストに居所情報が含まれる場合
                If residenceCnt Mod Me.SRESIDENCECNT = 0 Then
                    ' Example: 58 extra residence rows are exactly 2 pages of 29.
                    residencePage = CInt(residenceCnt / Me.SRESIDENCECNT)
                Else
                    ' Example: 30 extra residence rows give 30 \ 29 + 1 = 2 pages.
                    residencePage = (residenceCnt \ Me.SRESIDENCECNT) + 1
                End If

                '多い方のページ数を加算する
                If detailPage > residencePage Then
                    ' Example: 70 detail rows leave 43 extra and 2 pages, and 20 residence rows
                    ' leave 2 extra and 1 page. This style adds 2.
                    retPage = retPage + detailPage
                Else
                    retPage = retPage + residencePage
                End If

            End If

        Next

        ' The sum of the overflow pages across all styles. It excludes each style's own base page,
        ' which the caller adds.
        Return retPage

    End Function

    ''' <summary>
    ''' 表示処理を行います。
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetDisplay()
        ' Runs on Load, so the labels and the preselected button are set before the user sees the
        ' dialog.
        Dim dataController As Controller.Benefit.DataController = _
            New Controller.Benefit.DataController
        '印刷順CodeMaster取得
        Dim sortList As IList = dataController.GetUserListSorts()

        'CodeMasterから印刷順を取得して同時に表示
        Dim disPrint As String = "で印刷"
        Dim i As Integer
        ' The first three code entries label the kana, insured-number and third buttons, in that
        ' order. Extra entries are ignored, and with fewer entries some buttons keep their
        ' designer text.
        For i = 0 To sortList.Count - 1
            ' Every entry must be a CodeName, or the CType throws.
            Dim codeName As Business.ControlMaster.TO.CodeName = CType(sortList(i), Business.ControlMaster.TO.CodeName)
            Select Case i
                Case 0
                    Me.rdo_Kana.Text = codeName.GetName() & disPrint
                Case 1
                    Me.rdo_HiHokensyaNo.Text = codeName.GetName() & disPrint
                Case 2
                    Me.rdo_SyokisaiHokensyaNo.Text = codeName.GetName() & disPrint
            End Select
        Next

        '前画面の印刷順に印刷順のラジオを選ぶ
        If Me.sortItem = "1" Then
            ' Focusing the checked button puts keyboard input on the order used by the previous
            ' screen.
            Me.rdo_Kana.Checked = True
            Me.rdo_Kana.Focus()
        ElseIf Me.sortItem = "2" Then
            Me.rdo_HiHokensyaNo.Checked = True
            Me.rdo_HiHokensyaNo.Focus()
        ElseIf Me.sortItem = "3" Then
            Me.rdo_SyokisaiHokensyaNo.Checked = True
            Me.rdo_SyokisaiHokensyaNo.Focus()
        End If

    End Sub

#End Region

End Class
End Namespace
