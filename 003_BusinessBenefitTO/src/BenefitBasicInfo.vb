''' <summary>
''' 給付管理票の基本情報（T3KYU01）。The office is the login office unless setOffice names
''' another one; the user is a clone of the one given to the constructor.
''' </summary>
Public Class BenefitBasicInfo

	Private office As Ledger.MOffice.TO.Office								'事業所情報
	Private user As Ledger.MUser.TO.User									'利用者情報
	Private serviceMonth As String = ""										'サービス提供年月
	Private invoiceYmmSeqNo As Integer = 0									'請求年月順序番号
	Private styleNo As String = ""											'様式番号
	Private careState As Ledger.MUser.TO.UserCareState = Nothing			'要介護状態区分・限度額適用期間
	Private makingDivisionCode As String = "1"								'作成区分コード（1:新規 2:修正 3:取消）
	Private makingDate As String = ""										'作成日
	Private creationType As String = ""										'給付管理票作成区分（計画作成区分）
	Private chargeCareManagerNumber As String = ""							'主担当介護支援専門員番号
	Private consignmentOfficeNo As String = ""								'委託先事業所番号
	Private consignmentChargeCareManagerNumber As String = ""				'委託先介護支援専門員番号

	''' <summary>
	''' デフォルトコンストラクタ
	''' </summary>
	Public Sub New(ByVal user As Ledger.MUser.TO.User)
		Me.office = Ledger.MOffice.OfficeLedger.GetInstance.GetLoginOffice()	'事業所情報
		Me.user = user.Clone()													'利用者情報
		Me.careState = New Ledger.MUser.TO.UserCareState("", "", "")			'要介護状態区分
		Me.SetMakingDate()
	End Sub

	''' <summary>
	''' デフォルトコンストラクタ(新規作成用)
	''' </summary>
	Public Sub New(ByVal user As Ledger.MUser.TO.User, ByVal serviceMonth As String)
		Me.New(user)
		Me.serviceMonth = serviceMonth
		Dim userCareState As Ledger.MUser.TO.UserCareState = Me.user.GetUserCareStateByEndOfMonth(serviceMonth)
		If userCareState IsNot Nothing Then
			Me.careState = userCareState
		End If
		' 計画作成区分: 介護予防支援のみの事業所は"3"、兼業の事業所は要支援・事業対象者なら"3"、それ以外は"1"
		Select Case New BenefitOfferService(serviceMonth).GetOffer()
			Case BenefitOfferService.BenefitService.CAREPREVENTION
				Me.creationType = "3"
			Case BenefitOfferService.BenefitService.Both
				Select Case Me.careState.GetCareStateCode()
					Case "06", "12", "13"
						Me.creationType = "3"
					Case Else
						Me.creationType = "1"
				End Select
			Case Else
				Me.creationType = "1"
		End Select
	End Sub

	''' <summary>
	''' 事業所の設定
	''' </summary>
	Public Sub setOffice(ByVal officeNo As String)
		Me.office = Ledger.MOffice.OfficeLedger.GetInstance().GetOffice(officeNo)
	End Sub

	''' <summary>
	''' 事業所番号の取得
	''' </summary>
	Public Function GetOfficeNo() As String
		Return Me.office.GetOfficeNo()
	End Function

	''' <summary>
	''' 利用者情報の取得
	''' </summary>
	Public Function GetUser() As Ledger.MUser.TO.User
		Return Me.user
	End Function

	''' <summary>
	''' 氏名の取得
	''' </summary>
	Public Function GetName() As String
		Return Me.user.GetName()
	End Function

	''' <summary>
	''' 被保険者番号の取得
	''' </summary>
	Public Function GetInsuredNo() As String
		Return Me.user.GetInsuredNo()
	End Function

	''' <summary>
	''' 保険者番号の取得
	''' </summary>
	Public Function GetInsuranceNo() As String
		Return Me.user.GetInsuranceNo()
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
		If Me.user.IsMan() Then
			Return "1"	'男
		End If
		Return "2"		'女
	End Function

	''' <summary>
	''' サービス提供年月の取得
	''' </summary>
	Public Function GetServiceMonth() As String
		Return Me.serviceMonth
	End Function

	''' <summary>
	''' 請求年月順序番号の取得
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
	''' 種類区分コードの取得
	''' </summary>
	Public Function GetTypeDivisionCode() As String
		' 介護予防支援事業所作成（計画作成区分"3"）は"2"、それ以外は"1"
		If Me.creationType = "3" Then
			Return "2"
		End If
		Return "1"
	End Function

	''' <summary>
	''' 作成区分コードの取得
	''' </summary>
	Public Function GetMakingDivisionCode() As String
		Return Me.makingDivisionCode
	End Function

	''' <summary>
	''' 作成日の取得
	''' </summary>
	Public Function GetMakingDate() As String
		Return Me.makingDate
	End Function

	''' <summary>
	''' 要介護状態区分コードの取得
	''' </summary>
	Public Function GetCareStateCode() As String
		Return Me.careState.GetCareStateCode()
	End Function

	''' <summary>
	''' 限度額適用期間（開始）の取得
	''' </summary>
	Public Function GetUserInsuranceStartYmd() As String
		Return Me.careState.GetStartDate()
	End Function

	''' <summary>
	''' 限度額適用期間（終了）の取得
	''' </summary>
	Public Function GetUserInsuranceEndYmd() As String
		Return Me.careState.GetEndDate()
	End Function

	''' <summary>
	''' 給付管理票作成区分（計画作成区分）の取得
	''' </summary>
	Public Function GetCreationType() As String
		Return Me.creationType
	End Function

	''' <summary>
	''' 給付管理票作成区分（計画作成区分）名の取得
	''' </summary>
	Public Function GetCreationTypeName() As String
		For Each item As ControlMaster.TO.CodeName In ControlMaster.CodeNameMaster.GetInstance().GetServicePlanCreationTypes()
			If item.GetCode().Equals(Me.creationType) Then
				Return item.GetName()
			End If
		Next
		Return String.Empty
	End Function

	''' <summary>
	''' 主担当介護支援専門員番号の取得
	''' </summary>
	Public Function GetChargeCareManagerNumber() As String
		Return Me.chargeCareManagerNumber
	End Function

	''' <summary>
	''' 委託先事業所番号の取得
	''' </summary>
	Public Function GetConsignmentOfficeNo() As String
		Return Me.consignmentOfficeNo
	End Function

	''' <summary>
	''' 委託先介護支援専門員番号の取得
	''' </summary>
	Public Function GetConsignmentChargeCareManagerNumber() As String
		Return Me.consignmentChargeCareManagerNumber
	End Function

	''' <summary>
	''' サービス提供年月のセット
	''' </summary>
	Public Sub SetServiceMonth(ByVal serviceMonth As String)
		Me.serviceMonth = serviceMonth
	End Sub

	''' <summary>
	''' 請求年月順序番号のセット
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
	''' 作成区分コードのセット
	''' </summary>
	Public Sub SetMakingDivisionCode(ByVal makingDivisionCode As String)
		Me.makingDivisionCode = makingDivisionCode
	End Sub

	''' <summary>
	''' 作成日（本日）のセット
	''' </summary>
	Public Sub SetMakingDate()
		Me.makingDate = DateTime.Today.ToString("yyyyMMdd")
	End Sub

	''' <summary>
	''' 要介護状態区分・限度額適用期間のセット
	''' </summary>
	Public Sub SetCareStateCode(ByVal startDate As String, ByVal endDate As String, ByVal careStateCode As String)
		Me.careState = New Ledger.MUser.TO.UserCareState(startDate, endDate, careStateCode)
	End Sub

	''' <summary>
	''' 給付管理票作成区分（計画作成区分）のセット
	''' </summary>
	Public Sub SetCreationType(ByVal creationType As String)
		Me.creationType = creationType
	End Sub

	''' <summary>
	''' 主担当介護支援専門員番号のセット
	''' </summary>
	Public Sub SetChargeCareManagerNumber(ByVal chargeCareManagerNumber As String)
		Me.chargeCareManagerNumber = chargeCareManagerNumber
	End Sub

	''' <summary>
	''' 委託先事業所番号のセット
	''' </summary>
	Public Sub SetConsignmentOfficeNo(ByVal consignmentOfficeNo As String)
		Me.consignmentOfficeNo = consignmentOfficeNo
	End Sub

	''' <summary>
	''' 委託先介護支援専門員番号のセット
	''' </summary>
	Public Sub SetConsignmentChargeCareManagerNumber(ByVal consignmentChargeCareManagerNumber As String)
		Me.consignmentChargeCareManagerNumber = consignmentChargeCareManagerNumber
	End Sub

End Class
