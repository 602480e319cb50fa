Imports Business.Benefit
Imports Business.Benefit.TO
Imports Business.Invoice.TO
Imports Util

Namespace UI.Print

    ''' <summary>
    ''' 請求書（様式第七の三、交換情報識別番号7113）の基本頁の帳票データ（Report\Basic2.csv、様式 Basic13.xml）を作る。
    ''' 基本頁は明細27行・住所地特例対象者の明細18行まで、残りは DetailSOReportPrint の続紙に載る。
    ''' </summary>
    Public Class InvoiceSevenSOReportPrint

        ''' <summary>基本頁の帳票データ</summary>
        Friend Const DATA_FILE As String = "Basic2.csv"
        ''' <summary>基本頁の明細行数</summary>
        Friend Const BASIC_DETAIL_COUNT As Integer = 27
        ''' <summary>基本頁の住所地特例対象者の明細行数</summary>
        Friend Const BASIC_RESIDENCE_COUNT As Integer = 18

        '印刷を指示した画面
        Private ReadOnly owner As Form

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <param name="owner">印刷を指示した画面</param>
        Public Sub New(ByVal owner As Form)
            Me.owner = owner
        End Sub

        ''' <summary>
        ''' 請求書ごとに基本頁を１頁作り、帳票データに書く。
        ''' </summary>
        ''' <param name="page">頁番号（作った頁の分だけ進める）</param>
        ''' <param name="total">総頁数</param>
        ''' <param name="list">請求書（IStyleInvoiceSevenSO）のリスト</param>
        Public Sub Print2(ByRef page As Integer, ByVal total As Integer, ByVal list As IList)
            ' The list for all invoices holds, per invoice, one H line, up to 27 D lines, up to 18
            ' R lines and at most one T line.
            Dim lines As IList = New ArrayList
            For Each style As IStyleInvoiceSevenSO In list
                Dim basic As StyleInvoiceSevenSOBasicInfo = style.GetBasicInfo()
                Dim careState As Business.Ledger.MUser.TO.UserCareState = basic.GetCareState()
                ' Only public expense 1 is printed. When it is Nothing, the payer and recipient
                ' number cells are written as "".
                Dim publicExpense As BasicPublicExpense = basic.GetBasicPublicExpense(1)
                ' Incremented before the header is built. For example, page 0 with total 5 gives
                ' "1/5" for the first invoice.
                page += 1

                ' PrintFileUnite maps value i+1 of an H line to the i-th header field of the
                ' style. Cells must stay in the field order of Basic13.xml.
                lines.Add(ReportFile.ToLine("H", _
                    page & "/" & total, _
                    DateUtil.ToJapaneseMonth(basic.GetServiceYmm()), _
                    basic.GetUser().GetInsuranceNo(), _
                    basic.GetOffice().GetOfficeNo(), _
                    basic.GetOffice().GetOfficeName(), _
                    basic.GetUser().GetInsuredNo(), _
                    basic.GetUser().GetHurigana(), _
                    basic.GetUser().GetName(), _
                    DateUtil.ToJapaneseDate(basic.GetUser().GetBirthDay()), _
                    basic.GetUser().GetGenderName(), _
                    careState.GetCareStateName(), _
                    DateUtil.ToJapaneseDate(careState.GetStartDate()) & "～" & DateUtil.ToJapaneseDate(careState.GetEndDate()), _
                    If(publicExpense Is Nothing, "", publicExpense.GetDefrayerNo()), _
                    If(publicExpense Is Nothing, "", publicExpense.GetBeneficiaryNo())))

                ' Rows 0 to 26 go here. DetailSOReportPrint starts its continuation pages at row
                ' 27 through BASIC_DETAIL_COUNT, so the two classes must agree on this constant.
                AddDetailLines(lines, "D", style.GetDetailInfoList(), 0, BASIC_DETAIL_COUNT)
                ' The same split for residence rows: 0 to 17 here, and from 18 on the continuation
                ' pages.
                AddDetailLines(lines, "R", GetResidenceDetailInfoList(style), 0, BASIC_RESIDENCE_COUNT)

                ' Only the first TotalInfo is printed. If the list is empty, the invoice has no T
                ' line and its summary table is left out.
                Dim totals As IList = style.CreateTotalInfo()
                If totals.Count > 0 Then
                    Dim totalInfo As TotalInfo = CType(totals(0), TotalInfo)
                    ' The unit price passes through ToUnitPrice. For example, 1090 prints as
                    ' "10.90".
                    lines.Add(ReportFile.ToLine("T", _
                        ReportFile.ToNumber(totalInfo.GetTotalUnitage()), _
                        ReportFile.ToUnitPrice(totalInfo.GetUnitPrice()), _
                        ReportFile.ToNumber(totalInfo.GetInsuranceAmountClaimed()), _
                        ReportFile.ToNumber(totalInfo.GetPublicExpenseUnitPrice(1)), _
                        ReportFile.ToNumber(totalInfo.GetPublicExpenseAmountClaimed(1)), _
                        ReportFile.ToNumber(totalInfo.GetPublicExpenseUserWeightedAmount(1))))
                End If
            Next
            ' Writes Basic2.csv once for all invoices. An empty list deletes the file instead.
            ReportFile.WriteData(DATA_FILE, lines)
        End Sub

        ''' <summary>
        ''' 住所地特例対象者（施設所在保険者の有る）明細のリスト
        ''' </summary>
        Friend Shared Function GetResidenceDetailInfoList(ByVal style As IStyleInvoiceSevenSO) As IList
            ' Residence rows exist only for the concrete StyleInvoiceSevenSO type. Any other
            ' implementation gets an empty list, so it has no R lines and its continuation pages
            ' depend on details alone.
            Dim soStyle As StyleInvoiceSevenSO = TryCast(style, StyleInvoiceSevenSO)
            If soStyle Is Nothing Then Return New ArrayList
            Return soStyle.GetResidenceDetailInfoList()
        End Function

        ''' <summary>
        ''' 明細（DetailInfo）の start 行目から count 行を、表 id の行として帳票データに加える。
        ''' </summary>
        Friend Shared Sub AddDetailLines(ByVal lines As IList, ByVal tableId As String, ByVal details As IList, ByVal start As Integer, ByVal count As Integer)
            ' The end index is capped at the list size. For example, Count 40, start 27 and count
            ' 30 give rows 27 to 39. A start at or past Count adds nothing.
            For i As Integer = start To Math.Min(start + count, details.Count) - 1
                Dim detail As DetailInfo = CType(details(i), DetailInfo)
                ' Only consult-type details carry a summary (摘要). All other details write "" in
                ' that last cell.
                Dim consult As InvoiceSevenDetailInfoSOConsult = TryCast(detail, InvoiceSevenDetailInfoSOConsult)
                ' The service code is the kind and item codes joined with no separator. Column
                ' order must match the column captions of table D or R in the style.
                lines.Add(ReportFile.ToLine(tableId, _
                    If(detail.GetCareService() Is Nothing, "", detail.GetCareService().GetServiceName()), _
                    detail.GetServiceKindCode() & detail.GetServiceItemCode(), _
                    ReportFile.ToNumber(detail.GetUnitage()), _
                    detail.GetServiceCount().ToString(), _
                    ReportFile.ToNumber(detail.GetServiceUnitage()), _
                    detail.GetPublicExpenseCount(1).ToString(), _
                    ReportFile.ToNumber(detail.GetPublicExpenseServiceUnitage(1)), _
                    detail.GetUserAddress(), _
                    If(consult Is Nothing, "", consult.GetRecapitulation())))
            Next
        End Sub

    End Class

End Namespace
