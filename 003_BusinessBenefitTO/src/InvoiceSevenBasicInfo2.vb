''' <summary>
''' One invoice line for a user at an office. Clone is shallow, so the copy shares the office,
''' user and care-state objects with the original. SetCreationDate and SetBusinessOfficeType
''' therefore reach both, while SetCareStateCode replaces the object for this instance only.
''' </summary>
Public Class InvoiceSevenBasicInfo2
	Implements ICloneable

	''' <summary>
	''' Office, user and careState stay Nothing after the parameterless constructor, and every
	''' getter that delegates to them throws NullReferenceException until they are set. The user
	''' has no setter, so only the user constructors make the user getters usable.
	''' </summary>
	Private office As Ledger.MOffice.TO.Office				'事業所情報
	Private user As Ledger.MUser.TO.User                    '利用者情報
	Private serviceMonth As String = ""                     '提供年月
	Private invoiceYmmSeqNo As Integer = 0                  '請求年月連番
	Private styleNo As String = ""                          '様式番号

	Private careState As Ledger.MUser.TO.UserCareState = Nothing            '要介護状態区分
	Private defrayerNo As String = ""                       '負担者番号
	Private beneficiaryNo As String = ""                    '受給者番号
	Private chargeCareManagerNumber As String = ""          '担当介護支援専門員番号
	Private serviceCode As String = ""						'サービスコード
	Private unitage As Integer = 0      			        '単位数
	''' <summary>
	''' The three unit counts are set independently. Nothing here keeps serviceUnitageTotal in
	''' step with unitage or serviceUnitage.
	''' </summary>
	Private serviceUnitage As Integer = 0 					'サービス単位数
	Private serviceUnitageTotal As Integer = 0 				'総合事業単位数（居宅介護支援）
	''' <summary>
	''' Held in hundredths (see GetUnitPricePoint). As a Short it can hold at most 32767, which
	''' is 327.67.
	''' </summary>
	Private unitPrice As Short = 0          		        '単位単価
	Private amountClaimed As Long = 0       		        '請求額
	Private serviceNo As String = ""        				'サービス内容番号
	Private times As Integer = 0				            '回数
	Private recapitulation As String = ""                   '備考
	Private limitCount As Integer = 0
	Private calcPriod As String = [String].Empty			'賃金改善期間
	Public Sub SetCalcPriod(ByVal calcPriod As String)
		Me.calcPriod = calcPriod
	End Sub
	Public Function GetCalcPriod() As String
		Return calcPriod
	End Function

	''' <summary>
	''' 生保の利用者かどうかの判定
	''' </summary>
	Public Function IsLifeInsurance() As Boolean
		Return Me.user.IsLifeInsurance()
	End Function

	''' <summary>
	''' 明細情報（事業所）の取得
	''' </summary>
	Public Function GetOffice() As Ledger.MOffice.TO.Office
		Return Me.office
	End Function

	Public Function GetLimitCount() As Integer
		Return Me.limitCount
	End Function

	''' <summary>
	''' 事業所番号の取得
	''' </summary>
	Public Function GetOfficeNo() As String
		Return Me.office.GetOfficeNo()
	End Function

	''' <summary>
	''' 事業所名の取得
	''' </summary>
	Public Function GetOfficeName() As String
		Return Me.office.GetOfficeName()
	End Function

	''' <summary>
	''' 明細情報（利用者情報）の取得
	''' </summary>
	Public Function GetUser() As Ledger.MUser.TO.User
		Return Me.user
	End Function

	''' <summary>
	''' 被保険者番号の取得
	''' </summary>
	Public Function GetInsuredNo() As String
		Return Me.user.GetInsuredNo()
	End Function

	''' <summary>
	''' 氏名の取得
	''' </summary>
	Public Function GetName() As String
		Return Me.user.GetName()
	End Function

	''' <summary>
	''' 保険者番号の取得
	''' </summary>
	Public Function GetInsuranceNo() As String
		Return Me.user.GetInsuranceNo()
	End Function

	''' <summary>
	''' 提供年月の取得
	''' </summary>
	Public Function GetServiceMonth() As String
		Return Me.serviceMonth
	End Function

	''' <summary>
	''' 請求年月連番の取得
	''' </summary>
	Public Function GetInvoiceYmmSeqNo() As Integer
		Return Me.invoiceYmmSeqNo
	End Function

	''' <summary>
	''' 様式番号の取得
	''' </summary>
	Public Function GetStyleNo() As String
		Return Me.styleNo
	End Function


	''' <summary>
	''' 事業所種別の取得
	''' </summary>
	Public Function GetBusinessOfficeType() As String
		Return Me.office.GetBusinessOfficeType
	End Function

	''' <summary>
	''' 生年月日の取得
	''' </summary>
	Public Function GetBirthDay() As String
		Return Me.user.GetBirthDay()
	End Function

	''' <summary>
	''' 性別コードの取得
	''' </summary>
	Public Function GetGenderCode() As String
		Dim result As String
		If Me.user.IsMan Then
			' Any user for whom IsMan is false gets code 2. The Integer literals are converted
			' to String, giving "1" or "2".
			result = 1	'男
		Else
			result = 2	'女
		End If
		Return result
	End Function

	''' <summary>
	''' 性別名の取得
	''' </summary>
	Public Function GetSexName() As String
		Return Me.user.GetGenderName()
	End Function

	''' <summary>
	''' 負担者番号の取得
	''' </summary>
	Public Function GetDefrayerNo() As String
		Return Me.defrayerNo
	End Function

	''' <summary>
	'''受給者番号の取得
	''' </summary>
	Public Function GetBeneficiaryNo() As String
		Return Me.beneficiaryNo
	End Function

	''' <summary>
	'''要介護区分（名前）の取得
	''' </summary>
	Public Function GetCareStateName() As String
		Return Me.careState.GetCareStateName
	End Function

	''' <summary>
	'''要介護区分（区分）の取得
	''' </summary>
	Public Function GetCareStateCode() As String
		Return Me.careState.GetCareStateCode
	End Function

	''' <summary>
	'''資格取得日の取得
	''' </summary>
	Public Function GetUserInsuranceStartYmd() As String
		Return Me.careState.GetStartDate
	End Function

	''' <summary>
	'''資格喪失日の取得
	''' </summary>
	Public Function GetUserInsuranceEndYmd() As String
		Return Me.careState.GetEndDate
	End Function

	''' <summary>
	''' 作成年月日の取得
	''' </summary>
	Public Function GetCreationDate() As String
		Return Me.user.GetUserService().GetCreationDate()
	End Function

	''' <summary>
	''' 担当介護支援専門員番号の取得
	''' </summary>
	Public Function GetChargeCareManagerNumber() As String
		Return Me.chargeCareManagerNumber
	End Function

	''' <summary>
	''' サービス種類コードの取得
	''' </summary>
	Public Function GetServiceKindCode() As String
		' serviceCode must hold at least two characters, or Substring throws
		' ArgumentOutOfRangeException; the default empty string does. Example: "431234" gives
		' kind "43".
		Return Me.serviceCode.Substring(0, 2)
	End Function

	''' <summary>
	''' サービス項目コードの取得
	''' </summary>
	Public Function GetServiceItemCode() As String
		' Everything after the first two characters, e.g. "431234" gives "1234".
		Return Me.serviceCode.Substring(2)
	End Function

	''' <summary>
	''' サービスコードの取得
	''' </summary>
	Public Function GetServiceCode() As String
		Return Me.serviceCode
	End Function

	''' <summary>
	''' サービスコード(XX-XX)の取得
	''' </summary>
	Public Function GetServiceCodeHyphen() As String
		' Same two-character split joined with a hyphen: "431234" becomes "43-1234".
		Return Me.serviceCode.Substring(0, 2) + "-" + Me.serviceCode.Substring(2)
	End Function

	''' <summary>
	''' 単位数の取得
	''' </summary>
	Public Function GetUnitage() As Integer
		Return Me.unitage
	End Function

	''' <summary>
	''' サービス単位数総数の取得 
	''' </summary>
	Public Function GetServiceUnitageTotal() As Integer
		Return Me.serviceUnitageTotal
	End Function

	''' <summary>
	''' サービス単位数の取得
	''' </summary>
	Public Function GetServiceUnitage() As Integer
		Return Me.serviceUnitage
	End Function

	''' <summary>
	''' 単位単価の取得
	''' </summary>
	Public Function GetUnitPrice() As Short
		Return Me.unitPrice
	End Function

	''' <summary>
	''' 単位単価(小数点)の取得
	''' </summary>
	Public Function GetUnitPricePoint() As String
		' unitPrice is held in hundredths, so 1040 becomes 10.4 and formats as "10.40", and 5
		' formats as "0.05". The decimal separator follows the current culture.
		Dim d As Double = (unitPrice / 100.0)
		Dim sunitPrice As String = d.ToString("#0.00")
		Return sunitPrice
	End Function

	''' <summary>
	''' 請求額金額の取得
	''' </summary>
	Public Function GetAmountClaimed() As Long
		Return Me.amountClaimed
	End Function

	''' <summary>
	''' 回数の取得
	''' </summary>
	Public Function GetTimes() As Integer
		Return Me.times
	End Function

	''' <summary>
	''' 備考の取得
	''' </summary>
	Public Function GetRecapitulation() As String
		Return Me.recapitulation
	End Function

	''' <summary>
	''' サービス内容番号の取得
	''' </summary>
	Public Function GetServiceNo() As String
		Return Me.serviceNo
	End Function

	''' <summary>
	''' 提供年月のセット
	''' </summary>
	Public Sub SetServiceMonth(ByVal serviceMonth As String)
		Me.serviceMonth = serviceMonth
	End Sub

	''' <summary>
	''' 請求年月連番のセット
	''' </summary>
	Public Sub SetInvoiceYmmSeqNo(ByVal invoiceYmmSeqNo As Integer)
		Me.invoiceYmmSeqNo = invoiceYmmSeqNo
	End Sub

	''' <summary>
	''' 様式番号のセット
	''' </summary>
	Public Sub SetStyleNo(ByVal styleNo As String)
		Me.styleNo = styleNo
	End Sub

	''' <summary>
	''' 事業所種別のセット
	''' </summary>
	Public Sub SetBusinessOfficeType(ByVal businessOfficeType As String)
		' Without an office (after the parameterless constructor) the office type is silently
		' dropped. Otherwise the change goes to the office object itself, and so to any clone
		' sharing it.
		If Not IsNothing(office) Then
			office.SetBusinessOfficeType(businessOfficeType)
		End If
	End Sub

	''' <summary>
	''' 負担者番号のセット
	''' </summary>
	Public Sub SetDefrayerNo(ByVal defrayerNo As String)
		Me.defrayerNo = defrayerNo
	End Sub

	''' <summary>
	''' 受給者番号のセット
	''' </summary>
	Public Sub SetBeneficiaryNo(ByVal beneficiaryNo As String)
		Me.beneficiaryNo = beneficiaryNo
	End Sub

	''' <summary>
	''' 作成年月日のセット
	''' </summary>
	Public Sub SetCreationDate(ByVal creationDate As String)
		' Writes through to the user's service object. Clones made with Clone share that user,
		' so they see the new date too.
		Me.user.GetUserService().SetCreationDate(creationDate)
	End Sub

	''' <summary>
	''' 要介護状態区分のセット
	''' </summary>
	Public Sub SetCareStateCode(ByVal startDate As String, ByVal endDate As String, ByVal careStateCode As String)
		If Me.careState IsNot Nothing Then
			Me.careState = Nothing
		End If
		' A new care-state object is created each time instead of changing the current one, so
		' earlier clones keep their own care state.
		Me.careState = New Ledger.MUser.TO.UserCareState(startDate, endDate, careStateCode)
	End Sub

	''' <summary>
	''' 担当介護支援専門員番号のセット
	''' </summary>
	Public Sub SetChargeCareManagerNumber(ByVal chargeCareManagerNumber As String)
		Me.chargeCareManagerNumber = chargeCareManagerNumber
	End Sub

	''' <summary>
	''' サービスコードのセット
	''' </summary>
	Public Sub SetServiceCode(ByVal serviceCode As String)
		Me.serviceCode = serviceCode
	End Sub

	''' <summary>
	''' 単位数のセット
	''' </summary>
	Public Sub SetUnitage(ByVal unitage As Integer)
		Me.unitage = unitage
	End Sub

	''' <summary>
	''' サービス単位数総数のセット
	''' </summary>
	Public Sub SetServiceUnitageTotal(ByVal unitageTotal As Integer)
		Me.serviceUnitageTotal = unitageTotal
	End Sub

	''' <summary>
	''' 単位単価のセット
	''' </summary>
	Public Sub SetUnitPrice(ByVal unitPrice As Short)
		Me.unitPrice = unitPrice
	End Sub

	''' <summary>
	''' 請求額金額のセット
	''' </summary>
	Public Sub SetAmountClaimed(ByVal amountClaimed As Long)
		Me.amountClaimed = amountClaimed
	End Sub

	''' <summary>
	''' 備考のセット
	''' </summary>
	Public Sub SetRecapitulation(ByVal recapitulation As String)
		Me.recapitulation = recapitulation
	End Sub

	''' <summary>
	''' 回数のセット
	''' </summary>
	Public Sub SetTimes(ByVal times As Integer)
		Me.times = times
	End Sub

	''' <summary>
	''' サービス内容番号のセット
	''' </summary>
	Public Sub SetServiceNo(ByVal serviceNo As String)
		Me.serviceNo = serviceNo
	End Sub

	''' <summary>
	''' サービス単位数のセット
	''' </summary>
	Public Sub SetServiceUnitage(ByVal serviceUnitage As Integer)
		Me.serviceUnitage = serviceUnitage
	End Sub

	''' <summary>
	''' 限度額管理対象者かどうかの判定のセット
	''' </summary>
	Public Sub SetLimitCount(ByVal limitCount As Integer)
		Me.limitCount = limitCount
	End Sub

	''' <summary>
	''' シャローコピー
	''' </summary>
	Public Function Clone() As Object Implements ICloneable.Clone
		Return Me.MemberwiseClone()
	End Function

	''' <summary>
	''' デフォルトコンストラクタ
	''' </summary>
	Public Sub New()
	End Sub

	''' <summary>
	''' デフォルトコンストラクタ(新規作成用)
	''' </summary>
	Public Sub New(ByVal user As Ledger.MUser.TO.User)
		' The office is the login office at construction time. setOffice can later swap it for
		' another office number.
		Me.office = Ledger.MOffice.OfficeLedger.GetInstance.GetLoginOffice()    '事業所情報
		' The instance keeps the result of user.Clone() rather than the caller's object.
		Me.user = user.Clone()													'利用者情報
		' Empty placeholder so the care-state getters return values instead of failing before
		' SetCareStateCode is called.
		Me.careState = New Ledger.MUser.TO.UserCareState("", "", "")			'要介護状態区分(値がある場合がある為)
	End Sub

	''' <summary>
	''' デフォルトコンストラクタ(新規作成用)
	''' </summary>
	Public Sub New(ByVal user As Ledger.MUser.TO.User, ByVal serviceMonth As String)
		Me.serviceMonth = serviceMonth											'提供年月
		Me.office = Ledger.MOffice.OfficeLedger.GetInstance.GetLoginOffice()    '事業所情報
		Me.user = user.Clone()													'利用者情報
		' Read from the cloned user, so this line depends on the assignment above it running
		' first.
		Me.careState = Me.user.GetUserCareStateByEndOfMonth(serviceMonth)		'要介護状態区分
	End Sub

	Public Sub setOffice(ByVal officeNo As String)
		office = Ledger.MOffice.OfficeLedger.GetInstance().GetOffice(officeNo)
	End Sub

End Class
