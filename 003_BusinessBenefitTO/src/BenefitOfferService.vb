''' <summary>
''' Decides from the login office's services in the service month (居宅介護支援 "43",
''' 介護予防支援 "46") which care-manager rules the 給付管理票 follows, and gives its form number
''' (the style the office may create that month, as DataController.GetAvailableBenefitStyleInfo).
''' </summary>
Public Class BenefitOfferService

	Private serviceMonth As String = ""								'提供年月
	Private offer As BenefitService = BenefitService.Home			'提供サービス

	''' <summary>
	''' 提供サービス（給付管理票を作成する事業所の種類）
	''' </summary>
	''' <remarks>
	''' The screens compare GetOffer with several names for the same case, so the names of one
	''' case share one value. The screens also test the values 2 and 3 directly.
	''' </remarks>
	Public Enum BenefitService
		''' <summary>居宅介護支援・介護予防支援の両方（兼業）：担当介護支援専門員のみ</summary>
		Both = 1
		KENGOTIIKI = Both
		TEIKYOTEIKYOU = Both
		''' <summary>介護予防支援のみ：担当介護支援専門員は任意、委託先を指定できる</summary>
		VisitingNurseStation = 2
		CAREPREVENTION = VisitingNurseStation
		TEIKYOHYOU = VisitingNurseStation
		''' <summary>居宅介護支援（介護予防支援なし）：計画作成区分に従う</summary>
		Home = 3
		OffServiceCenter = Home
		KIYOUGIKOUI = Home
		NONE = Home
	End Enum

	''' <summary>
	''' デフォルトコンストラクタ
	''' </summary>
	Public Sub New(ByVal serviceMonth As String)
		Me.serviceMonth = serviceMonth
		Dim office As Ledger.MOffice.TO.Office = Ledger.MOffice.OfficeLedger.GetInstance.GetLoginOffice()
		Dim home As Boolean = office.GetOfficeService("43", serviceMonth) IsNot Nothing			'居宅介護支援
		Dim prevention As Boolean = office.GetOfficeService("46", serviceMonth) IsNot Nothing	'介護予防支援
		If home AndAlso prevention Then
			Me.offer = BenefitService.Both
		ElseIf prevention Then
			Me.offer = BenefitService.CAREPREVENTION
		Else
			Me.offer = BenefitService.Home
		End If
	End Sub

	''' <summary>
	''' 提供サービスの取得
	''' </summary>
	Public Function GetOffer() As BenefitService
		Return Me.offer
	End Function

	''' <summary>
	''' 給付管理票の様式番号の取得（提供年月にログイン事業所が作成できる様式、無ければ空文字）
	''' </summary>
	Public Function GetBenefitStyleNo() As String
		Dim styles As IList = Ledger.MOffice.OfficeLedger.GetInstance.GetLoginOffice().GetAvailableBenefitStyleInfo(Me.serviceMonth)
		If styles.Count > 0 Then
			Return CStr(styles(0))
		End If
		Return String.Empty
	End Function

End Class
