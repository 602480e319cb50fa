' Accumulates benefit-cost totals for one combination of insurance/public-expense label, law
' number and record kind, then renders them as one CSV record. Callers fix the labels and law
' number through the Set methods and feed per-claim figures through the Add methods, which only
' add to running totals. GetCsvData then picks a formatter from the label and the record kind.
' Every formatter writes the same three leading key columns followed by the six service-cost
' totals. The plain and July formatters also append the specific-person count, a blank column and
' four specific-person amounts, while the SO formatters stop after the service-cost totals.
Imports System.Text
Imports Util

''' <summary>
''' 請求情報を格納する
''' </summary>
Public Class InvoiceInfo

    ''' <summary>
    ''' CStr on these values yields the underlying number, so the first CSV column is "1" for
    ''' Insurance and "2" for PublicExpense.
    ''' </summary>
    Public Enum InsurancePublicExpenseDivision
        Insurance = 1
        PublicExpense = 2
    End Enum

    ''' <summary>
    ''' Each formatter writes the numeric value as two digits in the third CSV column, for example
    ''' InvoiceSeven as "02" and InvoiceSO as "05", with one exception in
    ''' GetCsvDataPublicExpenseClaimInvoiceSO.
    ''' </summary>
    Public Enum InvoiceInfoDivision
        ''' <summary>
        ''' Routed to the same formatter as Invoice under both labels, so the two records differ
        ''' only by "00" against "01" in the third column.
        ''' </summary>
        InvoicePublicExpense = 0    '調定
        Invoice = 1                 '請求
        InvoiceSeven = 2            '7月請求分（データ行数=20、1行目に7月分データを出力）
        InvoiceSO = 5               '請求（長崎単独分割用）
        InvoiceSevenSO = 6          '7月請求分（データ行数=20、1行目に7月分データを出力）（長崎単独分割用）
        ''' <summary>
        ''' Handled only under the PublicExpense label; under Insurance no case matches it and
        ''' GetCsvData returns an empty string.
        ''' </summary>
        InvoicePublicExpenseSO = 99 '調定_20160801 mod (長崎単独分割用)
    End Enum

    ''' <summary>
    ''' With these defaults, a fresh instance is routed by GetCsvData to
    ''' GetCsvDataInsuranceClaimInvoice and starts with "1" and "01" as its label and kind columns.
    ''' </summary>
    Private insurancePublicExpense As InsurancePublicExpenseDivision = InsurancePublicExpenseDivision.Insurance
    ''' <summary>
    ''' Passed to ToCSV as is, so the law number column stays empty until SetLawNo is called.
    ''' </summary>
    Private lawNo As String = ""
    Private invoiceInfo As InvoiceInfoDivision = InvoiceInfoDivision.Invoice
    ''' <summary>
    ''' Counts are Integer while every amount is Int64; all of them start at zero and change only
    ''' through the Add methods.
    ''' </summary>
    Private serviceCostCount As Integer = 0
    Private serviceCostAmount As Int64 = 0
    Private serviceCostCostTotal As Int64 = 0
    Private serviceCostInsuranceAmountClaimed As Int64 = 0
    Private serviceCostPublicExpenseAmountClaimed As Int64 = 0
    Private serviceCostUserWeightedAmount As Int64 = 0
    ''' <summary>
    ''' These five totals appear only in the non-SO formatters; the SO output leaves them out even
    ''' when they have been added to.
    ''' </summary>
    Private specificImprisonedPersonCount As Integer = 0
    Private specificImprisonedPersonCostTotal As Int64 = 0
    Private specificImprisonedPersonInsuranceAmountClaimed As Int64 = 0
    Private specificImprisonedPersonPublicExpenseAmountClaimed As Int64 = 0
    Private specificImprisonedPersonUserWeightedAmount As Int64 = 0

    ''' <summary>
    ''' 国保・公費ラベルを返す
    ''' </summary>
    ''' <returns>国保or公費ラベル</returns>
    Public Function GetInsurancePublicExpense() As InsurancePublicExpenseDivision
        ' The formatters read every value through these getters rather than the fields, so a
        ' change made here reaches all CSV output.
        Return insurancePublicExpense
    End Function

    ''' <summary>
    ''' 法別番号を返す
    ''' </summary>
    ''' <returns>法別番号</returns>
    Public Function GetLawNo() As String
        Return lawNo
    End Function

    ''' <summary>
    ''' レコード番号を返す
    ''' </summary>
    ''' <returns>レコード番号</returns>
    Public Function GetInvoiceInfo() As InvoiceInfoDivision
        Return invoiceInfo
    End Function

    ''' <summary>
    ''' 給付費明細 – 合計－件数を返す
    ''' </summary>
    ''' <returns>給付費明細 – 合計－件数</returns>
    Public Function GetServiceCostCount() As Integer
        Return serviceCostCount
    End Function

    ''' <summary>
    ''' 給付費明細 – 合計－金額を返す
    ''' </summary>
    ''' <returns>給付費明細 – 合計－金額</returns>
    Public Function GetServiceCostAmount() As Int64
        Return serviceCostAmount
    End Function

    ''' <summary>
    ''' 給付費明細 – 合計－費用額を返す
    ''' </summary>
    ''' <returns>給付費明細 – 合計－費用額</returns>
    Public Function GetServiceCostCostTotal() As Int64
        Return serviceCostCostTotal
    End Function

    ''' <summary>
    ''' 給付費明細 – 合計－保険者負担額を返す
    ''' </summary>
    ''' <returns>給付費明細 – 合計－保険者負担額</returns>
    Public Function GetServiceCostInsuranceAmountClaimed() As Int64
        Return serviceCostInsuranceAmountClaimed
    End Function

    ''' <summary>
    ''' 給付費明細 – 合計－公費負担額を返す
    ''' </summary>
    ''' <returns>給付費明細 – 合計－公費負担額</returns>
    Public Function GetServiceCostPublicExpenseAmountClaimed() As Int64
        Return serviceCostPublicExpenseAmountClaimed
    End Function

    ''' <summary>
    ''' 給付費明細 – 合計－一部負担金を返す
    ''' </summary>
    ''' <returns>給付費明細 – 合計－一部負担金</returns>
    Public Function GetServiceCostUserWeightedAmount() As Int64
        Return serviceCostUserWeightedAmount
    End Function

    ''' <summary>
    ''' 給付費請求のうち特定入院届けが添付されている件数を返す
    ''' </summary>
    ''' <returns>給付費請求のうち特定入院届けが添付されている件数</returns>
    Public Function GetSpecificImprisonedPersonCount() As Integer
        Return specificImprisonedPersonCount
    End Function

    ''' <summary>
    ''' 給付費請求のうち特定入院届けが添付されている件数の、費用額合計を返す
    ''' </summary>
    ''' <returns>給付費請求のうち特定入院届けが添付されている件数の、費用額合計</returns>
    Public Function GetSpecificImprisonedPersonCostTotal() As Int64
        Return specificImprisonedPersonCostTotal
    End Function

    ''' <summary>
    ''' 給付費請求のうち特定入院届けが添付されている件数の、保険者負担分の金額を返す
    ''' </summary>
    ''' <returns>給付費請求のうち特定入院届けが添付されている件数の、保険者負担分の金額</returns>
    Public Function GetSpecificImprisonedPersonInsuranceAmountClaimed() As Int64
        Return specificImprisonedPersonInsuranceAmountClaimed
    End Function

    ''' <summary>
    ''' 給付費請求のうち特定入院届けが添付されている件数の、公費負担分の金額を返す
    ''' </summary>
    ''' <returns>給付費請求のうち特定入院届けが添付されている件数の、公費負担分の金額</returns>
    Public Function GetSpecificImprisonedPersonPublicExpenseAmountClaimed() As Int64
        Return specificImprisonedPersonPublicExpenseAmountClaimed
    End Function

    ''' <summary>
    ''' 給付費請求のうち特定入院届けが添付されている件数の、一部負担金を返す
    ''' </summary>
    ''' <returns>給付費請求のうち特定入院届けが添付されている件数の、一部負担金</returns>
    Public Function GetSpecificImprisonedPersonUserWeightedAmount() As Int64
        Return specificImprisonedPersonUserWeightedAmount
    End Function

    ''' <summary>
    ''' 国保・公費ラベルを設定する
    ''' </summary>
    ''' <param name="insurancePublicExpense">国保or公費ラベル</param>
    Public Sub SetInsurancePublicExpense(insurancePublicExpense As InsurancePublicExpenseDivision)
        Me.insurancePublicExpense = insurancePublicExpense
    End Sub

    ''' <summary>
    ''' 法別番号を設定する
    ''' </summary>
    ''' <param name="lawNo">法別番号</param>
    Public Sub SetLawNo(lawNo As String)
        Me.lawNo = lawNo
    End Sub

    ''' <summary>
    ''' レコード番号を設定する
    ''' </summary>
    ''' <param name="InvoiceInfo">レコード番号</param>
    Public Sub SetInvoiceInfo(InvoiceInfo As InvoiceInfoDivision)
        ' VB names are case-insensitive, so this parameter hides both the field and the class name
        ' inside the method; the Me qualifier is what makes the assignment reach the field.
        Me.invoiceInfo = InvoiceInfo
    End Sub

    ''' <summary>
    ''' 給付費明細 – 合計－件数を加算する
    ''' </summary>
    ''' <param name="serviceCostCount">給付費明細 – 合計－件数</param>
    Public Sub AddServiceCostCount(serviceCostCount As Integer)
        ' Adds rather than replaces: calls with 3 and then 2 leave 5. No method resets the totals,
        ' so a fresh instance is needed to start again, and a negative argument lowers the total.
        Me.serviceCostCount += serviceCostCount
    End Sub

    ''' <summary>
    ''' 給付費明細 – 合計－金額を加算する
    ''' </summary>
    ''' <param name="serviceCostAmount">給付費明細 – 合計－金額</param>
    Public Sub AddServiceCostAmount(serviceCostAmount As Int64)
        Me.serviceCostAmount += serviceCostAmount
    End Sub

    ''' <summary>
    ''' 給付費明細 – 合計－費用額を加算する
    ''' </summary>
    ''' <param name="serviceCostCostTotal">給付費明細 – 合計－費用額</param>
    Public Sub AddServiceCostCostTotal(serviceCostCostTotal As Int64)
        Me.serviceCostCostTotal += serviceCostCostTotal
    End Sub

    ''' <summary>
    ''' 給付費明細 – 合計－保険者負担額を加算する
    ''' </summary>
    ''' <param name="serviceCostInsuranceAmountClaimed">給付費明細 – 合計－保険者負担額</param>
    Public Sub AddServiceCostInsuranceAmountClaimed(serviceCostInsuranceAmountClaimed As Int64)
        Me.serviceCostInsuranceAmountClaimed += serviceCostInsuranceAmountClaimed
    End Sub

    ''' <summary>
    ''' 給付費明細 – 合計－公費負担額を加算する
    ''' </summary>
    ''' <param name="serviceCostPublicExpenseAmountClaimed">給付費明細 – 合計－公費負担額</param>
    Public Sub AddServiceCostPublicExpenseAmountClaimed(serviceCostPublicExpenseAmountClaimed As Int64)
        Me.serviceCostPublicExpenseAmountClaimed += serviceCostPublicExpenseAmountClaimed
    End Sub

    ''' <summary>
    ''' 給付費明細 – 合計－一部負担金を加算する
    ''' </summary>
    ''' <param name="serviceCostUserWeightedAmount">給付費明細 – 合計－一部負担金</param>
    Public Sub AddServiceCostUserWeightedAmount(serviceCostUserWeightedAmount As Int64)
        Me.serviceCostUserWeightedAmount += serviceCostUserWeightedAmount
    End Sub

    ''' <summary>
    ''' 給付費請求のうち特定入院届けが添付されている件数を加算する
    ''' </summary>
    ''' <param name="specificImprisonedPersonCount">給付費請求のうち特定入院届けが添付されている件数</param>
    Public Sub AddSpecificImprisonedPersonCount(specificImprisonedPersonCount As Integer)
        ' Kept separately from serviceCostCount; adding here does not change the service-cost
        ' count.
        Me.specificImprisonedPersonCount += specificImprisonedPersonCount
    End Sub

    ''' <summary>
    ''' 給付費請求のうち特定入院届けが添付されている件数の、費用額合計を加算する
    ''' </summary>
    ''' <param name="specificImprisonedPersonCostTotal">給付費請求のうち特定入院届けが添付されている件数の、費用額合計</param>
    Public Sub AddSpecificImprisonedPersonCostTotal(specificImprisonedPersonCostTotal As Int64)
        Me.specificImprisonedPersonCostTotal += specificImprisonedPersonCostTotal
    End Sub

    ''' <summary>
    ''' 給付費請求のうち特定入院届けが添付されている件数の、保険者負担分の金額を加算する
    ''' </summary>
    ''' <param name="specificImprisonedPersonInsuranceAmountClaimed">給付費請求のうち特定入院届けが添付されている件数の、保険者負担分の金額</param>
    Public Sub AddSpecificImprisonedPersonInsuranceAmountClaimed(specificImprisonedPersonInsuranceAmountClaimed As Int64)
        Me.specificImprisonedPersonInsuranceAmountClaimed += specificImprisonedPersonInsuranceAmountClaimed
    End Sub

    ''' <summary>
    ''' 給付費請求のうち特定入院届けが添付されている件数の、公費負担分の金額を加算する
    ''' </summary>
    ''' <param name="specificImprisonedPersonPublicExpenseAmountClaimed">給付費請求のうち特定入院届けが添付されている件数の、公費負担分の金額</param>
    Public Sub AddSpecificImprisonedPersonPublicExpenseAmountClaimed(specificImprisonedPersonPublicExpenseAmountClaimed As Int64)
        Me.specificImprisonedPersonPublicExpenseAmountClaimed += specificImprisonedPersonPublicExpenseAmountClaimed
    End Sub

    ''' <summary>
    ''' 給付費請求のうち特定入院届けが添付されている件数の、一部負担金を加算する
    ''' </summary>
    ''' <param name="specificImprisonedPersonUserWeightedAmount">給付費請求のうち特定入院届けが添付されている件数の、一部負担金</param>
    Public Sub AddSpecificImprisonedPersonUserWeightedAmount(specificImprisonedPersonUserWeightedAmount As Int64)
        Me.specificImprisonedPersonUserWeightedAmount += specificImprisonedPersonUserWeightedAmount
    End Sub

    ''' <summary>
    '''CSV出力用の文字列を返す
    ''' </summary>
    ''' <returns>CSV出力用の文字列</returns>
    Public Function GetCsvData() As String

        'レコード種別が以下、内容が異なる
        Select Case GetInsurancePublicExpense()
            ' The label is checked first and the record kind second, so the same kind can reach
            ' different formatters depending on the label.
            Case InsurancePublicExpenseDivision.Insurance '国保
                Select Case GetInvoiceInfo()
                    ' Under Insurance, InvoicePublicExpense shares the plain formatter with
                    ' Invoice, and the third column tells them apart.
                    Case InvoiceInfoDivision.Invoice, InvoiceInfoDivision.InvoicePublicExpense
                        Return GetCsvDataInsuranceClaimInvoice()
                    Case InvoiceInfoDivision.InvoiceSO
                        Return GetCsvDataInsuranceClaimInvoiceSO()
                    Case InvoiceInfoDivision.InvoiceSeven
                        Return GetCsvDataInvoiceSeven()
                    Case InvoiceInfoDivision.InvoiceSevenSO
                        Return GetCsvDataInvoiceSevenSO()
                End Select

            Case InsurancePublicExpenseDivision.PublicExpense '公費
                Select Case GetInvoiceInfo()
                    Case InvoiceInfoDivision.Invoice, InvoiceInfoDivision.InvoicePublicExpense
                        '請求・調定
                        Return GetCsvDataPublicExpenseClaimInvoice()
                    ' Only the PublicExpense label lists InvoicePublicExpenseSO, so that kind
                    ' produces a record only under this label.
                    Case InvoiceInfoDivision.InvoiceSO, InvoiceInfoDivision.InvoicePublicExpenseSO
                        '請求・調定
                        Return GetCsvDataPublicExpenseClaimInvoiceSO()
                    ' The July formatters serve both labels; only the first column, taken from the
                    ' field, shows which label applied.
                    Case InvoiceInfoDivision.InvoiceSeven
                        Return GetCsvDataInvoiceSeven()
                    Case InvoiceInfoDivision.InvoiceSevenSO
                        Return GetCsvDataInvoiceSevenSO()
                End Select
        End Select

        ' Reached when neither Select matches, such as Insurance with InvoicePublicExpenseSO, or
        ' an enum value cast from an integer outside the declared members; callers then get an
        ' empty string instead of a record.
        Return ""

    End Function

    ''' <summary>
    '''CSV出力用文字列（国保・請求）を返す
    ''' </summary>
    ''' <returns>CSV出力用文字列（国保・請求）</returns>
    Public Function GetCsvDataInsuranceClaimInvoice() As String

        ' The columns are appended in a fixed order; moving any Append shifts every later column
        ' of the record.
        Dim builder As New StringBuilder

        ' For the Insurance label this writes "1".
        builder.Append(CSVUtil.ToCSV(CStr(GetInsurancePublicExpense)))
        builder.Append(CSVUtil.ToCSV(GetLawNo))
        ' Formats the kind number to two digits: Invoice becomes "01" and InvoicePublicExpense
        ' becomes "00".
        builder.Append(CSVUtil.ToCSV(CInt(GetInvoiceInfo).ToString("00")))
        ' Numeric totals go through ToCSVZero here, while the three key columns above go through
        ' ToCSV.
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostCount))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostAmount))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostCostTotal))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostInsuranceAmountClaimed))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostPublicExpenseAmountClaimed))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostUserWeightedAmount))
        builder.Append(CSVUtil.ToCSVZero(GetSpecificImprisonedPersonCount))
        ' The empty column keeps the four amounts that follow at fixed positions.
        builder.Append(CSVUtil.ToCSV(""))   'ブランク項目
        ' The amounts are written as cost total, then user share, then public expense, then
        ' insurance, which is not the order in which the fields are declared; keep this order when
        ' editing.
        builder.Append(CSVUtil.ToCSVZero(GetSpecificImprisonedPersonCostTotal))
        builder.Append(CSVUtil.ToCSVZero(GetSpecificImprisonedPersonUserWeightedAmount))
        builder.Append(CSVUtil.ToCSVZero(GetSpecificImprisonedPersonPublicExpenseAmountClaimed))
        ' The last column uses ToEndCSVZero, the only End variant in this record, so any new
        ' column must move the End variant to the new last position.
        builder.Append(CSVUtil.ToEndCSVZero(GetSpecificImprisonedPersonInsuranceAmountClaimed))

        Return builder.ToString()

    End Function

    ''' <summary>
    '''CSV出力用文字列（国保・7月請求分）を返す
    ''' </summary>
    ''' <returns>CSV出力用文字列（国保・7月請求分）</returns>
    Public Function GetCsvDataInvoiceSeven() As String

        ' Produces the same column layout as GetCsvDataInsuranceClaimInvoice and is used under
        ' both labels.
        Dim builder As New StringBuilder

        builder.Append(CSVUtil.ToCSV(CStr(GetInsurancePublicExpense)))
        builder.Append(CSVUtil.ToCSV(GetLawNo))
        builder.Append(CSVUtil.ToCSV(CInt(GetInvoiceInfo).ToString("00")))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostCount))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostAmount))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostCostTotal))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostInsuranceAmountClaimed))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostPublicExpenseAmountClaimed))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostUserWeightedAmount))
        ' The specific-person columns go through the Space helpers here, while the plain
        ' formatters use the Zero helpers for the same columns; the service-cost totals above
        ' still use the Zero helpers.
        builder.Append(CSVUtil.ToCSVSpace(GetSpecificImprisonedPersonCount))
        builder.Append(CSVUtil.ToCSV(""))   'ブランク項目
        builder.Append(CSVUtil.ToCSVSpace(GetSpecificImprisonedPersonCostTotal))
        builder.Append(CSVUtil.ToCSVSpace(GetSpecificImprisonedPersonUserWeightedAmount))
        builder.Append(CSVUtil.ToCSVSpace(GetSpecificImprisonedPersonPublicExpenseAmountClaimed))
        ' Ends with ToEndCSVSpace, matching the Space helpers used for the other specific-person
        ' columns.
        builder.Append(CSVUtil.ToEndCSVSpace(GetSpecificImprisonedPersonInsuranceAmountClaimed))

        Return builder.ToString()

    End Function

    ''' <summary>
    '''CSV出力用文字列（公費・請求）を返す
    ''' </summary>
    ''' <returns>CSV出力用文字列（公費・請求）</returns>
    Public Function GetCsvDataPublicExpenseClaimInvoice() As String

        ' Uses the same helpers, column for column, as GetCsvDataInsuranceClaimInvoice; the two
        ' records differ only in the values read from the fields, so a layout change to one
        ' usually belongs in both.
        Dim builder As New StringBuilder

        builder.Append(CSVUtil.ToCSV(CStr(GetInsurancePublicExpense)))
        builder.Append(CSVUtil.ToCSV(GetLawNo))
        builder.Append(CSVUtil.ToCSV(CInt(GetInvoiceInfo).ToString("00")))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostCount))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostAmount))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostCostTotal))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostInsuranceAmountClaimed))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostPublicExpenseAmountClaimed))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostUserWeightedAmount))
        builder.Append(CSVUtil.ToCSVZero(GetSpecificImprisonedPersonCount))
        builder.Append(CSVUtil.ToCSV(""))   'ブランク項目
        builder.Append(CSVUtil.ToCSVZero(GetSpecificImprisonedPersonCostTotal))
        builder.Append(CSVUtil.ToCSVZero(GetSpecificImprisonedPersonUserWeightedAmount))
        builder.Append(CSVUtil.ToCSVZero(GetSpecificImprisonedPersonPublicExpenseAmountClaimed))
        builder.Append(CSVUtil.ToEndCSVZero(GetSpecificImprisonedPersonInsuranceAmountClaimed))

        Return builder.ToString()

    End Function

    ''' <summary>
    '''CSV出力用文字列（国保・請求｜長崎単独分割用）を返す
    ''' </summary>
    ''' <returns>CSV出力用文字列（国保・請求｜長崎単独分割用）</returns>
    ''' <remarks>2010.05.25 EDIT 特記事項を追加｜長崎単独分割用</remarks>
    Public Function GetCsvDataInsuranceClaimInvoiceSO() As String

        ' Nine columns in total: the three key columns and the six service-cost totals, with no
        ' specific-person block and no blank column.
        Dim builder As New StringBuilder

        builder.Append(CSVUtil.ToCSV(CStr(GetInsurancePublicExpense)))
        builder.Append(CSVUtil.ToCSV(GetLawNo))
        builder.Append(CSVUtil.ToCSV(CInt(GetInvoiceInfo).ToString("00")))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostCount))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostAmount))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostCostTotal))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostInsuranceAmountClaimed))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostPublicExpenseAmountClaimed))
        ' The user-share total is the last column here, so it takes the End variant instead of
        ' ToCSVZero.
        builder.Append(CSVUtil.ToEndCSVZero(GetServiceCostUserWeightedAmount))

        Return builder.ToString()

    End Function

    ''' <summary>
    '''CSV出力用文字列（国保・7月請求分｜長崎単独分割用）を返す
    ''' </summary>
    ''' <returns>CSV出力用文字列（国保・7月請求分｜長崎単独分割用）</returns>
    ''' <remarks>2010.05.25 EDIT 特記事項を追加｜長崎単独分割用</remarks>
    Public Function GetCsvDataInvoiceSevenSO() As String

        ' Same body as GetCsvDataInsuranceClaimInvoiceSO; only the kind value differs, written as
        ' "06" for InvoiceSevenSO. Unlike the non-SO July record, no Space helpers appear because
        ' the specific-person columns are dropped.
        Dim builder As New StringBuilder

        builder.Append(CSVUtil.ToCSV(CStr(GetInsurancePublicExpense)))
        builder.Append(CSVUtil.ToCSV(GetLawNo))
        builder.Append(CSVUtil.ToCSV(CInt(GetInvoiceInfo).ToString("00")))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostCount))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostAmount))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostCostTotal))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostInsuranceAmountClaimed))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostPublicExpenseAmountClaimed))
        builder.Append(CSVUtil.ToEndCSVZero(GetServiceCostUserWeightedAmount))

        Return builder.ToString()

    End Function

    ''' <summary>
    '''CSV出力用文字列（公費・請求｜長崎単独分割用）を返す
    ''' </summary>
    ''' <returns>CSV出力用文字列（公費・請求｜長崎単独分割用）</returns>
    ''' <remarks>2010.05.25 EDIT 特記事項を追加｜長崎単独分割用</remarks>
    '' 2016/08/01:EDIT (公費・長崎)調定単独
    Public Function GetCsvDataPublicExpenseClaimInvoiceSO() As String

        ' Serves both InvoiceSO and InvoicePublicExpenseSO under the PublicExpense label, and
        ' writes nine columns like the other SO formatters.
        Dim builder As New StringBuilder

        builder.Append(CSVUtil.ToCSV(CStr(GetInsurancePublicExpense)))
        builder.Append(CSVUtil.ToCSV(GetLawNo))
        '2016/08/01 追加 START
        If GetInvoiceInfo() = InvoiceInfoDivision.InvoicePublicExpenseSO Then
            ' InvoicePublicExpenseSO's own value of 99 is never written; the column carries "00",
            ' the same code as InvoicePublicExpense.
            builder.Append(CSVUtil.ToCSV(("00")))
        Else
            ' InvoiceSO reaches this branch and writes "05".
            builder.Append(CSVUtil.ToCSV(CInt(GetInvoiceInfo).ToString("00")))
        End If
        '2016/08/01 追加 END
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostCount))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostAmount))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostCostTotal))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostInsuranceAmountClaimed))
        builder.Append(CSVUtil.ToCSVZero(GetServiceCostPublicExpenseAmountClaimed))
        ' The user-share total closes the record with the End variant.
        builder.Append(CSVUtil.ToEndCSVZero(GetServiceCostUserWeightedAmount))

        Return builder.ToString()

    End Function

End Class
