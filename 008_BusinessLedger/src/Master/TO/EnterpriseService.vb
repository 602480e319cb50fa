Namespace Business.Master.TO

    ''' <summary>
    ''' 総合事業サービスコード（保険者別）。要介護度ごとの算定可否（"0" 不可）と回数上限を持つ。
    ''' </summary>
    Public Class EnterpriseService

        ''' <summary>
        ''' These Friend fields have getters only, so they can be filled only from code in the same
        ''' assembly.
        ''' </summary>
        Friend serviceName As String = ""
        Friend unitage As Integer = 0
        ''' <summary>
        ''' Stays 0 unless same-assembly code assigns it.
        ''' </summary>
        Friend limitCount As Integer = 0
        ''' <summary>
        ''' Indexes 0 to 4 are read by GetNeedOfCare1 through GetNeedOfCare5. A slot never assigned
        ''' returns "", not "0".
        ''' </summary>
        Friend needOfCare() As String = {"", "", "", "", ""}

        Public Sub New()
        End Sub

        ''' <summary>サービス名称の取得</summary>
        Public Function GetServiceName() As String
            Return serviceName
        End Function

        ''' <summary>単位数の取得</summary>
        Public Function GetUnitage() As Integer
            Return unitage
        End Function

        ''' <summary>算定回数上限の取得</summary>
        Public Function GetLimitCount() As Integer
            Return limitCount
        End Function

        ''' <summary>要介護1 算定区分の取得</summary>
        Public Function GetNeedOfCare1() As String
            ' Each GetNeedOfCareN reads index N minus one. For example, GetNeedOfCare5 returns
            ' needOfCare(4).
            Return needOfCare(0)
        End Function

        ''' <summary>要介護2 算定区分の取得</summary>
        Public Function GetNeedOfCare2() As String
            Return needOfCare(1)
        End Function

        ''' <summary>要介護3 算定区分の取得</summary>
        Public Function GetNeedOfCare3() As String
            Return needOfCare(2)
        End Function

        ''' <summary>要介護4 算定区分の取得</summary>
        Public Function GetNeedOfCare4() As String
            Return needOfCare(3)
        End Function

        ''' <summary>要介護5 算定区分の取得</summary>
        Public Function GetNeedOfCare5() As String
            Return needOfCare(4)
        End Function

    End Class

End Namespace
