Namespace Business.Invoice.TO

    ''' <summary>
    ''' 請求書（様式第七の三）の集計情報。公費の項目は公費欄番号（1～3）ごとに持つ。
    ''' </summary>
    Public Class TotalInfo

        ''' <summary>
        ''' Collects the totals section of one invoice. A builder sets each figure through its Set
        ''' method, and the class stores the value unchanged without checking it against any other
        ''' field. Insurance-side figures are single Long values, while each public-expense figure
        ''' has its own array indexed by column number, so column n in one array goes with column n
        ''' in the others. Some figures, such as the service days and the limit-management values,
        ''' are reached only through setters. Every field starts at 0.
        ''' </summary>
        Private totalUnitage As Long = 0    '総単位数
        ''' <summary>
        ''' Uses the same scaling as the detail line's unitPrice, so a price of 10.72 per unit is
        ''' held as 1072.
        ''' </summary>
        Private unitPrice As Integer = 0    '単位単価（×100）
        ''' <summary>
        ''' Short, so the stored day count is limited to the range -32768 to 32767.
        ''' </summary>
        Private serviceDays As Short = 0    'サービス実日数
        Private unitsLimitAmountManagement As Long = 0    '期間等時間数上限管理 管理値
        Private unitsLimitAmountManagementOff As Long = 0    '期間等時間数上限管理 未管理値
        Private insuranceAmountClaimed As Long = 0    '保険請求額
        Private insuranceUserWeightedAmount As Long = 0    '保険利用者負担額
        Private insuranceTradingVolumeUnitPrice As Long = 0    '保険分出来高 単位数
        Private insuranceTradingVolumeAmountClaimed As Long = 0    '保険分出来高 請求額
        Private insuranceTradingVolumeUserWeightedAmount As Long = 0    '保険分出来高 利用者負担額
        ''' <summary>
        ''' Each public-expense array is declared with upper bound 3, giving slots 0 to 3, and
        ''' column numbers 1 to 3 are used directly as indices. Any index outside 0 to 3 throws
        ''' IndexOutOfRangeException in every indexed getter and setter below.
        ''' </summary>
        Private publicExpenseUnitPrice(3) As Long    '公費 単位数合計
        Private publicExpenseTotalAmount(3) As Long    '公費 単位数単価額
        Private publicExpenseAmountClaimed(3) As Long    '公費 請求額
        Private publicExpenseLimitBenefitRate(3) As Long    '公費 上限給付率
        Private publicExpenseUserWeightedAmount(3) As Long    '公費 本人負担額
        Private publicExpenseTradingVolumeUnitPrice(3) As Long    '公費分出来高 単位数
        Private publicExpenseTradingVolumeAmountClaimed(3) As Long    '公費分出来高 請求額
        Private publicExpenseTradingVolumeUserWeightedAmount(3) As Long    '公費分出来高 本人負担額
        Private publicExpenseUnitsLimitAmountManagement(3) As Long    '公費 期間等時間数上限管理 管理値
        Private publicExpenseUnitsLimitAmountManagementOff(3) As Long    '公費 期間等時間数上限管理 未管理値

        ''' <summary>総単位数の取得</summary>
        Public Function GetTotalUnitage() As Long
            Return totalUnitage
        End Function

        ''' <summary>総単位数のセット</summary>
        Public Sub SetTotalUnitage(ByVal value As Long)
            ' Overwrites the previous value instead of adding to it, so any summing over detail
            ' lines has to be done before the call.
            totalUnitage = value
        End Sub

        ''' <summary>単位単価（×100）の取得</summary>
        Public Function GetUnitPrice() As Integer
            Return unitPrice
        End Function

        ''' <summary>単位単価（×100）のセット</summary>
        Public Sub SetUnitPrice(ByVal value As Integer)
            unitPrice = value
        End Sub

        ''' <summary>サービス実日数のセット</summary>
        Public Sub SetServiceDays(ByVal value As Short)
            serviceDays = value
        End Sub

        ''' <summary>期間等時間数上限管理 管理値のセット</summary>
        Public Sub SetUnitsLimitAmountManagement(ByVal value As Long)
            unitsLimitAmountManagement = value
        End Sub

        ''' <summary>期間等時間数上限管理 未管理値のセット</summary>
        Public Sub SetUnitsLimitAmountManagementOff(ByVal value As Long)
            unitsLimitAmountManagementOff = value
        End Sub

        ''' <summary>保険請求額の取得</summary>
        Public Function GetInsuranceAmountClaimed() As Long
            Return insuranceAmountClaimed
        End Function

        ''' <summary>保険請求額のセット</summary>
        Public Sub SetInsuranceAmountClaimed(ByVal value As Long)
            insuranceAmountClaimed = value
        End Sub

        ''' <summary>保険利用者負担額のセット</summary>
        Public Sub SetInsuranceUserWeightedAmount(ByVal value As Long)
            insuranceUserWeightedAmount = value
        End Sub

        ''' <summary>保険分出来高 単位数のセット</summary>
        Public Sub SetInsuranceTradingVolumeUnitPrice(ByVal value As Long)
            insuranceTradingVolumeUnitPrice = value
        End Sub

        ''' <summary>保険分出来高 請求額のセット</summary>
        Public Sub SetInsuranceTradingVolumeAmountClaimed(ByVal value As Long)
            insuranceTradingVolumeAmountClaimed = value
        End Sub

        ''' <summary>保険分出来高 利用者負担額のセット</summary>
        Public Sub SetInsuranceTradingVolumeUserWeightedAmount(ByVal value As Long)
            insuranceTradingVolumeUserWeightedAmount = value
        End Sub

        ''' <summary>公費 単位数合計の取得（公費欄番号 1～3）</summary>
        Public Function GetPublicExpenseUnitPrice(ByVal index As Integer) As Long
            ' Returns 0 for a column that was never set, because a Long array starts zeroed.
            Return publicExpenseUnitPrice(index)
        End Function

        ''' <summary>公費 単位数合計のセット（公費欄番号 1～3）</summary>
        Public Sub SetPublicExpenseUnitPrice(ByVal value As Long, ByVal index As Integer)
            ' Sets one column only; setting column 2 leaves columns 1 and 3 unchanged.
            publicExpenseUnitPrice(index) = value
        End Sub

        ''' <summary>公費 単位数単価額の取得（公費欄番号 1～3）</summary>
        Public Function GetPublicExpenseTotalAmount(ByVal index As Integer) As Long
            Return publicExpenseTotalAmount(index)
        End Function

        ''' <summary>公費 単位数単価額のセット（公費欄番号 1～3）</summary>
        Public Sub SetPublicExpenseTotalAmount(ByVal value As Long, ByVal index As Integer)
            publicExpenseTotalAmount(index) = value
        End Sub

        ''' <summary>公費 請求額の取得（公費欄番号 1～3）</summary>
        Public Function GetPublicExpenseAmountClaimed(ByVal index As Integer) As Long
            Return publicExpenseAmountClaimed(index)
        End Function

        ''' <summary>公費 請求額のセット（公費欄番号 1～3）</summary>
        Public Sub SetPublicExpenseAmountClaimed(ByVal value As Long, ByVal index As Integer)
            ' Stored independently of insuranceAmountClaimed, and no total across columns is kept
            ' here.
            publicExpenseAmountClaimed(index) = value
        End Sub

        ''' <summary>公費 上限給付率のセット（公費欄番号 1～3）</summary>
        Public Sub SetPublicExpenseLimitBenefitRate(ByVal value As Long, ByVal index As Integer)
            ' Kept as Long like the amounts. The rate's scale is whatever the caller supplies,
            ' since nothing here divides by it.
            publicExpenseLimitBenefitRate(index) = value
        End Sub

        ''' <summary>公費 本人負担額の取得（公費欄番号 1～3）</summary>
        Public Function GetPublicExpenseUserWeightedAmount(ByVal index As Integer) As Long
            Return publicExpenseUserWeightedAmount(index)
        End Function

        ''' <summary>公費 本人負担額のセット（公費欄番号 1～3）</summary>
        Public Sub SetPublicExpenseUserWeightedAmount(ByVal value As Long, ByVal index As Integer)
            publicExpenseUserWeightedAmount(index) = value
        End Sub

        ''' <summary>公費分出来高 単位数のセット（公費欄番号 1～3）</summary>
        Public Sub SetPublicExpenseTradingVolumeUnitPrice(ByVal value As Long, ByVal index As Integer)
            ' These trading-volume setters mirror the insurance-side trading-volume fields, one
            ' column at a time.
            publicExpenseTradingVolumeUnitPrice(index) = value
        End Sub

        ''' <summary>公費分出来高 請求額のセット（公費欄番号 1～3）</summary>
        Public Sub SetPublicExpenseTradingVolumeAmountClaimed(ByVal value As Long, ByVal index As Integer)
            publicExpenseTradingVolumeAmountClaimed(index) = value
        End Sub

        ''' <summary>公費分出来高 本人負担額のセット（公費欄番号 1～3）</summary>
        Public Sub SetPublicExpenseTradingVolumeUserWeightedAmount(ByVal value As Long, ByVal index As Integer)
            publicExpenseTradingVolumeUserWeightedAmount(index) = value
        End Sub

        ''' <summary>公費 期間等時間数上限管理 管理値のセット（公費欄番号 1～3）</summary>
        Public Sub SetPublicExpenseUnitsLimitAmountManagement(ByVal value As Long, ByVal index As Integer)
            publicExpenseUnitsLimitAmountManagement(index) = value
        End Sub

        ''' <summary>公費 期間等時間数上限管理 未管理値のセット（公費欄番号 1～3）</summary>
        Public Sub SetPublicExpenseUnitsLimitAmountManagementOff(ByVal value As Long, ByVal index As Integer)
            ' Pairs with the managed-value array at the same index, so column n's managed and
            ' unmanaged values are found in slot n of the two arrays.
            publicExpenseUnitsLimitAmountManagementOff(index) = value
        End Sub

    End Class

End Namespace
