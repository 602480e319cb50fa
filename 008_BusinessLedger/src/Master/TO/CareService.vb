Namespace Business.Master.TO

    ''' <summary>
    ''' サービスコード（介護報酬の単位数表の1行）。
    ''' </summary>
    Public Class CareService

        Private serviceKindCode As String = ""
        Private serviceItemCode As String = ""
        Private serviceName As String = ""
        Private insuranceNo As String = ""
        ''' <summary>
        ''' Holds five slots, indexes 0 to 4, filled by SetNeedOfCare1 through SetNeedOfCare5. A
        ''' slot that is never set stays "". No getter reads these slots back in this class.
        ''' </summary>
        Private needOfCare() As String = {"", "", "", "", ""}
        ''' <summary>
        ''' This field and the three Friend fields below have getters but no setters. Only code in
        ''' the same assembly can assign them, so they stay 0 or "" on an instance filled only
        ''' through the public setters.
        ''' </summary>
        Friend unitage As Integer = 0
        Friend unitageType As String = ""       '単位数算定区分（"01" 率, "08" 単位）
        Friend unitageSyoguksn As Integer = 0   '処遇改善加算の率
        Friend combType As String = ""          '合成区分

        Public Sub New()
        End Sub

        ''' <summary>サービス種類コードの取得</summary>
        Public Function GetServiceKindCode() As String
            Return serviceKindCode
        End Function

        ''' <summary>サービス種類コードのセット</summary>
        Public Sub SetServiceKindCode(ByVal serviceKindCode As String)
            Me.serviceKindCode = serviceKindCode
        End Sub

        ''' <summary>サービス項目コードの取得</summary>
        Public Function GetServiceItemCode() As String
            Return serviceItemCode
        End Function

        ''' <summary>サービス項目コードのセット</summary>
        Public Sub SetServiceItemCode(ByVal serviceItemCode As String)
            Me.serviceItemCode = serviceItemCode
        End Sub

        ''' <summary>サービス名称の取得</summary>
        Public Function GetServiceName() As String
            Return serviceName
        End Function

        ''' <summary>サービス名称のセット</summary>
        Public Sub SetServiceName(ByVal serviceName As String)
            Me.serviceName = serviceName
        End Sub

        ''' <summary>保険者番号の取得</summary>
        Public Function GetInsuranceNo() As String
            Return insuranceNo
        End Function

        ''' <summary>保険者番号のセット</summary>
        Public Sub SetInsuranceNo(ByVal insuranceNo As String)
            Me.insuranceNo = insuranceNo
        End Sub

        ''' <summary>要介護1 算定区分のセット</summary>
        Public Sub SetNeedOfCare1(ByVal needOfCare1 As String)
            ' Each SetNeedOfCareN writes index N minus one. For example, SetNeedOfCare3 fills
            ' needOfCare(2).
            needOfCare(0) = needOfCare1
        End Sub

        ''' <summary>要介護2 算定区分のセット</summary>
        Public Sub SetNeedOfCare2(ByVal needOfCare2 As String)
            needOfCare(1) = needOfCare2
        End Sub

        ''' <summary>要介護3 算定区分のセット</summary>
        Public Sub SetNeedOfCare3(ByVal needOfCare3 As String)
            needOfCare(2) = needOfCare3
        End Sub

        ''' <summary>要介護4 算定区分のセット</summary>
        Public Sub SetNeedOfCare4(ByVal needOfCare4 As String)
            needOfCare(3) = needOfCare4
        End Sub

        ''' <summary>要介護5 算定区分のセット</summary>
        Public Sub SetNeedOfCare5(ByVal needOfCare5 As String)
            needOfCare(4) = needOfCare5
        End Sub

        ''' <summary>単位数の取得</summary>
        Public Function GetUnitage() As Integer
            Return unitage
        End Function

        ''' <summary>単位数算定区分の取得</summary>
        Public Function GetUnitageType() As String
            Return unitageType
        End Function

        ''' <summary>処遇改善加算の率の取得</summary>
        Public Function GetUnitageSyoguksn() As Integer
            Return unitageSyoguksn
        End Function

        ''' <summary>合成区分の取得（"1"・"2" は合成コード）</summary>
        Public Function GetCombType() As String
            Return combType
        End Function

        ''' <summary>複製</summary>
        Public Function Clone() As CareService
            ' MemberwiseClone gives a shallow copy. On its own, the original and the copy would
            ' share one needOfCare array, so a SetNeedOfCareN call on either would show in both.
            Dim copy As CareService = CType(Me.MemberwiseClone(), CareService)
            ' Gives the copy its own array holding the same strings. After Clone, setting a
            ' need-of-care slot on the copy leaves the original unchanged. The other fields are
            ' strings and integers, which MemberwiseClone already separates.
            copy.needOfCare = CType(needOfCare.Clone(), String())
            Return copy
        End Function

    End Class

End Namespace
