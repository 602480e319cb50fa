Namespace Business.Ledger.MInsurance.TO

    ''' <summary>
    ''' 保険者がサービス種類ごとに定める種類支給限度基準額。
    ''' </summary>
    Public Class InsuranceService

        ''' <summary>
        ''' Holds one service kind's name and its limits per care state. The name comes from the
        ''' constructor, and InsuranceLedgerDAO fills limits in place after construction.
        ''' </summary>
        Private serviceKindName As String
        Friend limits As New Hashtable

        Friend Sub New(ByVal serviceKindName As String)
            Me.serviceKindName = serviceKindName
        End Sub

        ''' <summary>要介護状態区分の種類支給限度基準額（定めが無ければ 0）</summary>
        Public Function GetInsuranceServiceKindPayLimit(ByVal careStateCode As String) As Long
            ' Nothing is rejected before ContainsKey is called, because ContainsKey throws on a
            ' Nothing key.
            If careStateCode Is Nothing OrElse Not limits.ContainsKey(careStateCode) Then Return 0
            Return CLng(limits(careStateCode))
        End Function

        ''' <summary>サービス種類名の取得</summary>
        Public Function GetServiceKindName() As String
            Return serviceKindName
        End Function

    End Class

End Namespace
