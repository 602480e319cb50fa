Namespace Business.Ledger.MInsurance.TO

    ''' <summary>
    ''' 保険者の区分支給限度基準額（要介護状態区分コードごと）。
    ''' </summary>
    Public Class InsuranceDivisionPayLimitBase

        ''' <summary>
        ''' Maps care state code to a Long limit. InsuranceLedgerDAO fills it from the rows whose
        ''' service kind is empty.
        ''' </summary>
        Friend limits As New Hashtable

        ''' <summary>要支援2（区分 "13"）の区分支給限度基準額</summary>
        Public Function GetNeedOfSupport2Amount() As Integer
            ' CInt throws OverflowException if the stored limit exceeds Integer range.
            Return CInt(GetLimit("13"))
        End Function

        Friend Function GetLimit(ByVal careStateCode As String) As Long
            If careStateCode Is Nothing OrElse Not limits.ContainsKey(careStateCode) Then Return 0
            Return CLng(limits(careStateCode))
        End Function

    End Class

End Namespace
