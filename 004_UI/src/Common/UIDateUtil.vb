Imports CustomControl

Namespace UI

    ''' <summary>
    ''' 画面共通の年月。請求年月は当月、サービス提供年月はその前月。
    ''' </summary>
    Public NotInheritable Class UIDateUtil

        Private Sub New()
        End Sub

        ''' <summary>サービス提供年月（請求年月の前月）を年月コントロールに設定する。</summary>
        Public Shared Sub SetOfferMonth(ByVal dateBox As CustomDateTime)
            ' The offer month is taken from the first of the billing month, so going back one
            ' month crosses years correctly. For example, billing 2024-01 gives "202312".
            dateBox.DominicalDate = SetSKYMonth().AddMonths(-1).ToString("yyyyMM")
        End Sub

        ''' <summary>請求年月（当月1日）</summary>
        Public Shared Function SetSKYMonth() As Date
            ' Fixing the day at 1 means month arithmetic on this date can never land on a day the
            ' target month does not have.
            Return New Date(Date.Today.Year, Date.Today.Month, 1)
        End Function

    End Class

End Namespace
