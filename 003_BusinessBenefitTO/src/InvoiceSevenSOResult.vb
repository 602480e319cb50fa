Imports Business.Ledger.MUser.TO

''' <summary>
''' 請求7帳票SO結果TO
''' </summary>
Public Class InvoiceSevenSOResult
    Implements ICloneable

    'サービス提供年月
    Private serviceMonth As String = ""

    '請求年月度内連番
    Private invoiceYmmSeqNo As Integer = 0

    '様式番号
    Private styleNo As String = ""

    '要介護状態区分コード
    Private careState As UserCareState = Nothing

    '種類コード
    Private serviceKindCode As String = ""

    '項目コード
    Private serviceItemCode As String = ""

    '年齢
    Private unitage As Integer = 0

    '利用者名
    Private name As String = ""

    '被保険者番号
    Private insuredNo As String = ""

    '保険者番号
    Private insuranceNo As String = ""

    '負担者番号1
    Private defrayerNo1 As String = ""

    '受給者番号1
    Private beneficiaryNo1 As String = ""

    '給付額
    Private benefitRate As Integer = 0

    '事業対象者_月ｻｰﾋﾞｽ単位数
    Private jigyoServiceUnitCount As Integer = 0

    '事業対象者_単位単価
    Private jigyoUnitPrice As Integer = 0

    '事業対象者_請求額
    Private jigyoRequest As Integer = 0

    '第1号被保険者_月ｻｰﾋﾞｽ単位数
    Private publicServiceUnitCount As Integer = 0

    '第1号被保険者_請求額
    Private publicRequest As Integer = 0

    '利用者SEQ
    Private userSeq As Integer = 0

    '法別番号
    Private lawNo As String = ""

    'フリガナ
    Private hurigana As String = String.Empty

    ''' <summary>
    ''' A new row starts with every String field set to "", every Integer field set to 0, and
    ''' careState set to Nothing. Because of that, only the care-state getters need a setter
    ''' call first.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' 利用者名 セット
    ''' </summary>
    ''' <param name="name">利用者名</param>
    Public Sub SetName(ByVal name As String)
        ' None of the setters check their input. A Nothing passed in is stored as it is, so a
        ' getter can return Nothing even though the field's default is "".
        Me.name = name
    End Sub

    ''' <summary>
    ''' 利用者名 取得
    ''' </summary>
    ''' <returns>利用者名 取得</returns>
    Public Function GetName() As String
        Return Me.name
    End Function

    ''' <summary>
    ''' フリガナ セット
    ''' </summary>
    ''' <param name="hurigana">フリガナ</param>
    Public Sub SetHurigana(ByVal hurigana As String)
        Me.hurigana = hurigana
    End Sub

    ''' <summary>
    ''' フリガナ 取得
    ''' </summary>
    ''' <returns>フリガナ</returns>
    Public Function GetHurigana() As String
        Return Me.hurigana
    End Function

    ''' <summary>
    ''' 負担者番号1 セット
    ''' </summary>
    ''' <param name="defrayerNo1">負担者番号1</param>
    Public Sub SetDefrayerNo1(ByVal defrayerNo1 As String)
        Me.defrayerNo1 = defrayerNo1
    End Sub

    ''' <summary>
    ''' 負担者番号1 取得
    ''' </summary>
    ''' <returns>負担者番号1 取得</returns>
    Public Function GetDefrayerNo1() As String
        Return Me.defrayerNo1
    End Function

    ''' <summary>
    ''' 受給者番号1 セット
    ''' </summary>
    ''' <param name="beneficiaryNo1">受給者番号1</param>
    Public Sub SetBeneficiaryNo1(ByVal beneficiaryNo1 As String)
        Me.beneficiaryNo1 = beneficiaryNo1
    End Sub

    ''' <summary>
    ''' 受給者番号1 取得
    ''' </summary>
    ''' <returns>受給者番号1 取得</returns>
    Public Function GetBeneficiaryNo1() As String
        Return Me.beneficiaryNo1
    End Function

    ''' <summary>
    ''' 給付額 取得
    ''' </summary>
    ''' <returns>給付額</returns>
    Public Function GetBenefitRate() As Integer
        Return benefitRate
    End Function

    ''' <summary>
    ''' 被保険者番号 セット
    ''' </summary>
    ''' <param name="insuredNo">被保険者番号</param>
    Public Sub SetInsuredNo(ByVal insuredNo As String)
        Me.insuredNo = insuredNo
    End Sub

    ''' <summary>
    ''' 被保険者番号 取得
    ''' </summary>
    ''' <returns>被保険者番号 取得</returns>
    Public Function GetInsuredNo() As String
        Return Me.insuredNo
    End Function

    ''' <summary>
    ''' 保険者番号 セット
    ''' </summary>
    ''' <param name="insuranceNo">保険者番号</param>
    Public Sub SetInsuranceNo(ByVal insuranceNo As String)
        Me.insuranceNo = insuranceNo
    End Sub

    ''' <summary>
    ''' 保険者番号 取得
    ''' </summary>
    ''' <returns>保険者番号 取得</returns>
    Public Function GetInsuranceNo() As String
        Return Me.insuranceNo
    End Function

    ''' <summary>
    ''' サービス提供年月 取得
    ''' </summary>
    ''' <returns>サービス提供年月</returns>
    Public Function GetServiceMonth() As String
        Return serviceMonth
    End Function

    ''' <summary>
    ''' 請求年月度内連番 取得
    ''' </summary>
    ''' <returns>請求年月度内連番</returns>
    Public Function GetInvoiceYmmSeqNo() As Integer
        Return invoiceYmmSeqNo
    End Function

    ''' <summary>
    ''' 様式番号 取得
    ''' </summary>
    ''' <returns>様式番号</returns>
    Public Function GetStyleNo() As String
        Return styleNo
    End Function

    ''' <summary>
    ''' 利用者SEQ 取得
    ''' </summary>
    ''' <returns>利用者SEQ</returns>
    Public Function GetUserSeq() As Integer
        Return userSeq
    End Function

    ''' <summary>
    ''' 要介護状態区分コード名称 取得
    ''' </summary>
    ''' <returns>要介護状態区分コード名称</returns>
    Public Function GetCareStateName() As String
        ' careState stays Nothing until SetCareStateCode has been called. This getter and the
        ' three care-state getters below throw a NullReferenceException if they run before
        ' that call.
        Return careState.GetCareStateName()
    End Function

    ''' <summary>
    ''' 要介護状態区分コード 取得
    ''' </summary>
    ''' <returns>要介護状態区分コード</returns>
    Public Function GetCareStateCode() As String
        Return careState.GetCareStateCode()
    End Function

    ''' <summary>
    ''' 利用者介護保険有効開始日 取得
    ''' </summary>
    ''' <returns>利用者介護保険有効開始日</returns>
    Public Function GetUserInsuranceStartYmd() As String
        ' Returns the start date exactly as it was passed to SetCareStateCode. No parsing or
        ' format check is done in this class.
        Return careState.GetStartDate()
    End Function

    ''' <summary>
    ''' 利用者介護保険有効終了日 取得
    ''' </summary>
    ''' <returns>利用者介護保険有効終了日</returns>
    Public Function GetUserInsuranceEndYmd() As String
        Return careState.GetEndDate()
    End Function

    ''' <summary>
    ''' 種類コード セット
    ''' </summary>
    ''' <param name="serviceKindCode">種類コード</param>
    Public Sub SetServiceKindCode(ByVal serviceKindCode As String)
        Me.serviceKindCode = serviceKindCode
    End Sub

    ''' <summary>
    ''' 項目コード セット
    ''' </summary>
    ''' <param name="serviceItemCode">項目コード</param>
    Public Sub SetServiceItemCode(ByVal serviceItemCode As String)
        Me.serviceItemCode = serviceItemCode
    End Sub

    ''' <summary>
    ''' 種類コード 取得
    ''' </summary>
    ''' <returns>種類コード</returns>
    Public Function GetServiceKindCode() As String
        Return serviceKindCode
    End Function

    ''' <summary>
    ''' 項目コード 取得
    ''' </summary>
    ''' <returns>項目コード</returns>
    Public Function GetServiceItemCode() As String
        Return serviceItemCode
    End Function

    ''' <summary>
    ''' サービスコード 取得
    ''' </summary>
    ''' <returns>サービスコード</returns>
    Public Function GetServiceCode() As String
        ' Joins the kind code and the item code with a hyphen. For example, kind "A2" and item
        ' "1111" give "A2-1111". When both are still at their default of "", the result is "-"
        ' and not an empty string.
        Return serviceKindCode & "-" & serviceItemCode
    End Function

    ''' <summary>
    ''' 年齢 取得
    ''' </summary>
    ''' <returns>年齢</returns>
    Public Function GetUnitage() As Integer
        ' The age is stored as supplied. The class never derives it from any date or from the
        ' service month.
        Return unitage
    End Function

    ''' <summary>
    ''' サービス提供年月 セット
    ''' </summary>
    ''' <param name="serviceMonth">サービス提供年月</param>
    Public Sub SetServiceMonth(ByVal serviceMonth As String)
        Me.serviceMonth = serviceMonth
    End Sub

    ''' <summary>
    ''' 請求年月度内連番 セット
    ''' </summary>
    ''' <param name="invoiceYmmSeqNo">請求年月度内連番</param>
    Public Sub SetInvoiceYmmSeqNo(ByVal invoiceYmmSeqNo As Integer)
        ' The sequence number is not checked for uniqueness here. Duplicates within the same
        ' billing month can only be found by the caller.
        Me.invoiceYmmSeqNo = invoiceYmmSeqNo
    End Sub

    ''' <summary>
    ''' 様式番号 セット
    ''' </summary>
    ''' <param name="styleNo">様式番号</param>
    Public Sub SetStyleNo(ByVal styleNo As String)
        Me.styleNo = styleNo
    End Sub

    ''' <summary>
    ''' 要介護状態区分 セット
    ''' </summary>
    ''' <param name="startDate">適用開始日</param>
    ''' <param name="endDate">適用終了日</param>
    ''' <param name="careStateCode">要介護状態区分コード</param>
    Public Sub SetCareStateCode(ByVal startDate As String,
        ByVal endDate As String,
        ByVal careStateCode As String)
        If careState IsNot Nothing Then
            careState = Nothing
        End If
        ' Each call builds a new UserCareState instead of changing the existing one. Because
        ' of this, a copy made earlier by Clone keeps its own care-state values after this row
        ' is updated.
        careState = New UserCareState(startDate, endDate, careStateCode)
    End Sub

    ''' <summary>
    ''' 給付額 セット
    ''' </summary>
    ''' <param name="benefitRate">給付額</param>
    Public Sub SetBenefitRate(ByVal benefitRate As Integer)
        ' The value is stored as an Integer without any range check. Zero is the default and
        ' also a valid value to set.
        Me.benefitRate = benefitRate
    End Sub

    ''' <summary>
    ''' 年齢 セット
    ''' </summary>
    ''' <param name="unitage">年齢</param>
    Public Sub SetUnitage(ByVal unitage As Integer)
        Me.unitage = unitage
    End Sub

    ''' <summary>
    ''' 利用者SEQ セット
    ''' </summary>
    ''' <param name="userSeq">利用者SEQ</param>
    Public Sub SetUserSeq(ByVal userSeq As Integer)
        Me.userSeq = userSeq
    End Sub

    ''' <summary>
    ''' 事業対象者_月ｻｰﾋﾞｽ単位数 セット
    ''' </summary>
    ''' <param name="jigyoServiceUnitCount">事業対象者_月ｻｰﾋﾞｽ単位数</param>
    Public Sub SetJigyoServiceUnitCount(ByVal jigyoServiceUnitCount As Integer)
        Me.jigyoServiceUnitCount = jigyoServiceUnitCount
    End Sub

    ''' <summary>
    ''' 事業対象者_単位単価 セット
    ''' </summary>
    ''' <param name="jigyoUnitPrice">事業対象者_単位単価</param>
    Public Sub SetJigyoUnitPrice(ByVal jigyoUnitPrice As Integer)
        ' The unit price is held as an Integer, so any fractional part must already be handled
        ' before this call.
        Me.jigyoUnitPrice = jigyoUnitPrice
    End Sub

    ''' <summary>
    ''' 事業対象者_請求額 セット
    ''' </summary>
    ''' <param name="jigyoRequest">事業対象者_請求額</param>
    Public Sub SetJigyoRequest(ByVal jigyoRequest As Integer)
        ' The billed amount is stored as given. This class never computes it from the unit
        ' count and the unit price, so the caller must keep the three values consistent.
        Me.jigyoRequest = jigyoRequest
    End Sub

    ''' <summary>
    ''' 第1号被保険者_月ｻｰﾋﾞｽ単位数 セット
    ''' </summary>
    ''' <param name="publicServiceUnitCount">第1号被保険者_月ｻｰﾋﾞｽ単位数</param>
    Public Sub SetPublicServiceUnitCount(ByVal publicServiceUnitCount As Integer)
        Me.publicServiceUnitCount = publicServiceUnitCount
    End Sub

    ''' <summary>
    ''' 第1号被保険者_請求額 セット
    ''' </summary>
    ''' <param name="publicRequest">第1号被保険者_請求額</param>
    Public Sub SetPublicRequest(ByVal publicRequest As Integer)
        ' The billed amount for first-category insured persons is independent of the jigyo
        ' amounts above. No total of the two is kept in this class.
        Me.publicRequest = publicRequest
    End Sub

    ''' <summary>
    ''' 事業対象者_月ｻｰﾋﾞｽ単位数 取得
    ''' </summary>
    ''' <returns>事業対象者_月ｻｰﾋﾞｽ単位数</returns>
    Public Function GetJigyoServiceUnitCount() As Integer
        Return jigyoServiceUnitCount
    End Function

    ''' <summary>
    ''' 事業対象者_単位単価 取得
    ''' </summary>
    ''' <returns>事業対象者_単位単価</returns>
    Public Function GetJigyoUnitPrice() As Integer
        Return jigyoUnitPrice
    End Function

    ''' <summary>
    ''' 事業対象者_請求額 取得
    ''' </summary>
    ''' <returns>事業対象者_請求額</returns>
    Public Function GetJigyoRequest() As Integer
        Return jigyoRequest
    End Function

    ''' <summary>
    ''' 第1号被保険者_月ｻｰﾋﾞｽ単位数 取得
    ''' </summary>
    ''' <returns>第1号被保険者_月ｻｰﾋﾞｽ単位数</returns>
    Public Function GetPublicServiceUnitCount() As Integer
        Return publicServiceUnitCount
    End Function

    ''' <summary>
    ''' 第1号被保険者_請求額 取得
    ''' </summary>
    ''' <returns>第1号被保険者_請求額</returns>
    Public Function GetPublicRequest() As Integer
        Return publicRequest
    End Function

    ''' <summary>
    ''' 法別番号 セット
    ''' </summary>
    ''' <param name="lawNo">法別番号</param>
    Public Sub SetLawNo(ByVal lawNo As String)
        Me.lawNo = lawNo
    End Sub

    ''' <summary>
    ''' 法別番号 取得
    ''' </summary>
    ''' <returns>法別番号</returns>
    Public Function GetLawNo() As String
        Return Me.lawNo
    End Function

    ''' <summary>
    ''' Returns a shallow copy made with MemberwiseClone. Strings and integers behave as
    ''' independent values, but careState is copied as a reference, so the original and the copy
    ''' point at the same UserCareState until either one calls SetCareStateCode.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MyBase.MemberwiseClone()
    End Function
End Class
