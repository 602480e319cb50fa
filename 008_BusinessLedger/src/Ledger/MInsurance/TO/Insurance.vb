Namespace Business.Ledger.MInsurance.TO

    ''' <summary>
    ''' 保険者（ある提供年月に有効な支給限度基準額を持つ）。
    ''' </summary>
    Public Class Insurance

        ''' <summary>
        ''' Holds one insurer's limits as filled by InsuranceLedgerDAO: division limits in
        ''' divisionPayLimitBase, and per-kind limits in services, a Hashtable from service kind
        ''' code to InsuranceService.
        ''' </summary>
        Friend divisionPayLimitBase As New InsuranceDivisionPayLimitBase
        Friend services As New Hashtable

        ''' <summary>要介護状態区分の区分支給限度基準額（定めが無ければ 0）</summary>
        Public Function GetInsuranceDivisionPayLimit(ByVal careStateCode As String) As Long
            Return divisionPayLimitBase.GetLimit(careStateCode)
        End Function

        ''' <summary>区分支給限度基準額の取得</summary>
        Public Function GetInsuranceDivisionPayLimitBase() As InsuranceDivisionPayLimitBase
            Return divisionPayLimitBase
        End Function

        ''' <summary>サービス種類の種類支給限度（定めの無い種類は Nothing）</summary>
        Public Function GetInsuranceService(ByVal serviceKindCode As String) As InsuranceService
            ' Checked first because a Hashtable throws on a Nothing key; an unknown code makes the
            ' indexer return Nothing.
            If serviceKindCode Is Nothing Then Return Nothing
            Return CType(services(serviceKindCode), InsuranceService)
        End Function

    End Class

End Namespace
