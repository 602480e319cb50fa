Imports Business.Benefit
Imports Util

Namespace UI.Print

    ''' <summary>
    ''' 請求書（様式第七の三）の続紙の帳票データ（Report\Detail.csv、様式 Detail.xml）を作る。
    ''' 基本頁に載らない明細を１頁30行、住所地特例対象者の明細を１頁29行で載せる。
    ''' 続紙が無ければ帳票データのファイルを消す（呼び出し元はファイルの有無で結合するかを決める）。
    ''' </summary>
    Public Class DetailSOReportPrint

        ''' <summary>続紙の帳票データ</summary>
        Friend Const DATA_FILE As String = "Detail.csv"
        ''' <summary>続紙１頁の明細行数</summary>
        Private Const DETAIL_COUNT As Integer = 30
        ''' <summary>続紙１頁の住所地特例対象者の明細行数</summary>
        Private Const RESIDENCE_COUNT As Integer = 29

        ''' <summary>
        ''' 請求書ごとに続紙を作り、帳票データに書く。
        ''' </summary>
        ''' <param name="page">頁番号（作った頁の分だけ進める）</param>
        ''' <param name="total">総頁数</param>
        ''' <param name="list">請求書（IStyleInvoiceSevenSO）のリスト</param>
        Public Sub Print(ByRef page As Integer, ByVal total As Integer, ByVal list As IList)
            ' Lines for every invoice collect in one list. If every invoice fits on its basic
            ' page, the list stays empty and WriteData deletes Detail.csv, which tells the caller
            ' there is nothing to combine.
            Dim lines As IList = New ArrayList
            For Each style As IStyleInvoiceSevenSO In list
                Dim basic As StyleInvoiceSevenSOBasicInfo = style.GetBasicInfo()
                Dim details As IList = style.GetDetailInfoList()
                Dim residences As IList = InvoiceSevenSOReportPrint.GetResidenceDetailInfoList(style)

                '多い方の頁数だけ続紙を作る
                Dim pages As Integer = Math.Max( _
                    PageCount(details.Count - InvoiceSevenSOReportPrint.BASIC_DETAIL_COUNT, DETAIL_COUNT), _
                    PageCount(residences.Count - InvoiceSevenSOReportPrint.BASIC_RESIDENCE_COUNT, RESIDENCE_COUNT))

                ' Example: 70 details give 70 - 27 = 43 left over, so 2 pages. 20 residence rows
                ' give 20 - 18 = 2 left over, so 1 page. The larger count, 2, is used, so both
                ' tables share the same continuation pages.
                For i As Integer = 0 To pages - 1
                    ' page is ByRef, so numbering carries on from the caller's counter. For
                    ' example, it starts at 1 after one basic page, and the first continuation
                    ' page becomes "2/total".
                    page += 1
                    lines.Add(ReportFile.ToLine("H", _
                        page & "/" & total, _
                        DateUtil.ToJapaneseMonth(basic.GetServiceYmm()), _
                        basic.GetUser().GetInsuredNo(), _
                        basic.GetUser().GetName()))
                    ' Page i takes details from index 27 + 30i, and residence rows from 18 + 29i.
                    ' When one list runs out before the other, AddDetailLines adds no rows for it
                    ' on the remaining pages.
                    InvoiceSevenSOReportPrint.AddDetailLines(lines, "D", details, InvoiceSevenSOReportPrint.BASIC_DETAIL_COUNT + i * DETAIL_COUNT, DETAIL_COUNT)
                    InvoiceSevenSOReportPrint.AddDetailLines(lines, "R", residences, InvoiceSevenSOReportPrint.BASIC_RESIDENCE_COUNT + i * RESIDENCE_COUNT, RESIDENCE_COUNT)
                Next
            Next
            ' Written once after all invoices, so the file holds one H block per continuation
            ' page.
            ReportFile.WriteData(DATA_FILE, lines)
        End Sub

        ''' <summary>
        ''' rows 行を１頁 perPage 行で載せる頁数（rows が0以下なら0）
        ''' </summary>
        Private Function PageCount(ByVal rows As Integer, ByVal perPage As Integer) As Integer
            ' A count of zero or less means the basic page already holds every row.
            If rows <= 0 Then Return 0
            ' Rounds up. For example, 31 rows at 30 per page give (31 + 29) \ 30 = 2 pages, and 30
            ' rows give exactly 1.
            Return (rows + perPage - 1) \ perPage
        End Function

    End Class

End Namespace
