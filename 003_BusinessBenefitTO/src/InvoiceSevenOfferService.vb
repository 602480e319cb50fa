''' <summary>
''' Classifies a service month in yyyymm form into one InvoiceSevenService period and into care or
''' prevention, looking up the login office's service for that month. Each constructor compares the
''' month as a number against 200604, 200904, 201204 and 201504 and sets nursingPrevention once.
''' GetServiceKindCode and GetInvoiceSevenStyleNo then derive "43"/"12" or "46"/"24" from that
''' value. tokuteiJigyousyo is copied only when an office service is found; otherwise it stays
''' Nothing.
''' </summary>
Public Class InvoiceSevenOfferService

	Private serviceMonth As String									'提供年月
	Private nursingPrevention As InvoiceSevenService				'提供サービス(介護・介護予防)
	''' <summary>
	''' Stays Nothing unless a constructor copies it from a found office service; the two-argument
	''' constructor copies it only for kind "43".
	''' </summary>
	Private tokuteiJigyousyo As String								'特定事業所加算（申請の有無）

	''' <summary>
	''' 提供サービス（介護・介護予防）
	''' </summary>
	Public Enum InvoiceSevenService
		''' <summary>
		''' These members take the values 0 to 8 in order. The names below are aliases sharing the
		''' value of NursingH2704 or PreventionH2704, so comparing with an alias is the same as
		''' comparing with that member.
		''' </summary>
		NursingH1803
		Nursing
		Prevention
		NursingH2104
		PreventionH2104
		NursingH2404
		PreventionH2404
		NursingH2704
		PreventionH2704
		'平成27年4月以降の居宅介護支援（"43"・様式第七・12号）：画面が比較する名前
		HomeSpecificOffice = NursingH2704
		CareManagmentCreation = NursingH2704
		InvoiceSevenService7 = NursingH2704
		InvoiceSeven = NursingH2704
		SevenService = NursingH2704
		IsSeven = NursingH2704
		InvoiceSeven2Service = NursingH2704
		SEVEN = NursingH2704
		'平成27年4月以降の介護予防支援（"46"・様式第七の二・24号）：画面が比較する名前
		ProtectionSpecificOffice = PreventionH2704
		AssistManagmentCreation = PreventionH2704
		InvoiceSevenService8 = PreventionH2704
		MonthTabler = PreventionH2704
		NursingPrevention = PreventionH2704
		Others = PreventionH2704
		InvoiceSeven3Service = PreventionH2704
		SEVEN_TWO = PreventionH2704
	End Enum

	''' <summary>
	''' デフォルトコンストラクタ 
	''' </summary>
	Public Sub New(ByVal serviceMonth As String)
		Me.serviceMonth = serviceMonth
		' Always looks up kind "43"; whether that service exists decides care or prevention in
		' each period below.
		Dim os As Ledger.MOffice.TO.OfficeService = Business.Ledger.MOffice.OfficeLedger.GetInstance.GetLoginOffice.GetOfficeService("43", serviceMonth)
		' CInt needs a numeric month and throws on a non-numeric string. For example, "201003" is
		' not below 200904 but is below 201204, so it lands in the H2104 branch.
		If CInt(serviceMonth) < 200604 Then						'旧＝「現居宅介護費（介護）」
			If os IsNot Nothing Then
				Me.nursingPrevention = InvoiceSevenService.NursingH1803
				Me.tokuteiJigyousyo = os.GetTokuteiJigyousyo()
			Else
				' Before 200604 there is no prevention member, so a missing office service still
				' gives NursingH1803.
				Me.nursingPrevention = InvoiceSevenService.NursingH1803
			End If
		ElseIf CInt(serviceMonth) < 200904 Then				'新＝「現居宅介護費」
			If os IsNot Nothing Then
				Me.nursingPrevention = InvoiceSevenService.Nursing
				Me.tokuteiJigyousyo = os.GetTokuteiJigyousyo()
			Else
				' For example, "200805" with no "43" service becomes Prevention, and
				' GetServiceKindCode then returns "46".
				Me.nursingPrevention = InvoiceSevenService.Prevention
			End If
		ElseIf CInt(serviceMonth) < 201204 Then
			If os IsNot Nothing Then
				Me.nursingPrevention = InvoiceSevenService.NursingH2104
				Me.tokuteiJigyousyo = os.GetTokuteiJigyousyo()
			Else
				Me.nursingPrevention = InvoiceSevenService.PreventionH2104
			End If
		ElseIf CInt(serviceMonth) < 201504 Then
			If os IsNot Nothing Then
				Me.nursingPrevention = InvoiceSevenService.NursingH2404
				Me.tokuteiJigyousyo = os.GetTokuteiJigyousyo()
			Else
				Me.nursingPrevention = InvoiceSevenService.PreventionH2404
			End If
		Else			'平成27年4月以降
			If os IsNot Nothing Then
				Me.nursingPrevention = InvoiceSevenService.NursingH2704
				Me.tokuteiJigyousyo = os.GetTokuteiJigyousyo()
			Else
				Me.nursingPrevention = InvoiceSevenService.PreventionH2704
			End If

		End If
	End Sub

	''' <summary>
	''' デフォルトコンストラクタ
	''' </summary>
	Public Sub New(ByVal serviceMonth As String, ByVal serviceKindCode As String)
		Me.serviceMonth = serviceMonth
		' Here the caller's kind code drives both the lookup and the choice: only "43" counts as
		' care, and any other code is treated as prevention.
		Dim os As Ledger.MOffice.TO.OfficeService = Business.Ledger.MOffice.OfficeLedger.GetInstance.GetLoginOffice.GetOfficeService(serviceKindCode, serviceMonth)
		If CInt(serviceMonth) < 200604 Then						'旧＝「現居宅介護費（介護）」
			If serviceKindCode.Equals("43") Then
				Me.nursingPrevention = InvoiceSevenService.NursingH1803
				If os IsNot Nothing Then Me.tokuteiJigyousyo = os.GetTokuteiJigyousyo()
			Else
				' Both branches choose NursingH1803, so GetServiceKindCode reports "43" even when
				' another kind was passed.
				Me.nursingPrevention = InvoiceSevenService.NursingH1803
			End If
		ElseIf CInt(serviceMonth) < 200904 Then				'新＝「現居宅介護費」
			If serviceKindCode.Equals("43") Then
				Me.nursingPrevention = InvoiceSevenService.Nursing
				If os IsNot Nothing Then Me.tokuteiJigyousyo = os.GetTokuteiJigyousyo()
			Else
				Me.nursingPrevention = InvoiceSevenService.Prevention
			End If
		ElseIf CInt(serviceMonth) < 201204 Then		'平成21年4月以降
			If serviceKindCode.Equals("43") Then
				Me.nursingPrevention = InvoiceSevenService.NursingH2104
				If os IsNot Nothing Then Me.tokuteiJigyousyo = os.GetTokuteiJigyousyo()
			Else
				Me.nursingPrevention = InvoiceSevenService.PreventionH2104
			End If
		ElseIf CInt(serviceMonth) < 201504 Then		'平成24年4月以降
			If serviceKindCode.Equals("43") Then
				Me.nursingPrevention = InvoiceSevenService.NursingH2404
				If os IsNot Nothing Then Me.tokuteiJigyousyo = os.GetTokuteiJigyousyo()
			Else
				Me.nursingPrevention = InvoiceSevenService.PreventionH2404
			End If
		Else
			If serviceKindCode.Equals("43") Then
				Me.nursingPrevention = InvoiceSevenService.NursingH2704
				If os IsNot Nothing Then Me.tokuteiJigyousyo = os.GetTokuteiJigyousyo()
			Else
				Me.nursingPrevention = InvoiceSevenService.PreventionH2704
			End If
		End If
	End Sub

	''' <summary>
	''' 提供年月の取得
	''' </summary>
	Public Function GetServiceMonth() As String

		Return Me.serviceMonth
	End Function

	''' <summary>
	''' サービス種類コードの取得
	''' </summary>
	Public Function GetServiceKindCode() As String
		Dim result As String
		' Any prevention member, or an alias of PreventionH2704, gives "46". NursingH1803, Nursing
		' and the other care members give "43".
		If nursingPrevention = InvoiceSevenService.Prevention _
			Or nursingPrevention = InvoiceSevenService.PreventionH2104 _
			Or nursingPrevention = InvoiceSevenService.PreventionH2404 _
			Or nursingPrevention = InvoiceSevenService.PreventionH2704 Then
			result = "46"
		Else
			result = "43"
		End If
		Return result
	End Function

	''' <summary>
	''' 様式番号の取得
	''' </summary>
	Public Function GetInvoiceSevenStyleNo() As String
		Dim result As String
		If nursingPrevention = InvoiceSevenService.Prevention _
			Or nursingPrevention = InvoiceSevenService.PreventionH2104 _
			Or nursingPrevention = InvoiceSevenService.PreventionH2404 _
			Or nursingPrevention = InvoiceSevenService.PreventionH2704 Then
			' Follows the same split as GetServiceKindCode: "24" pairs with "46", and "12" pairs
			' with "43".
			result = "24"	'24号
		Else
			result = "12"	'12号
		End If
		Return result
	End Function

	''' <summary>
	''' 提供サービス（介護・介護予防）の取得
	''' </summary>
	Public Function GetOffer() As InvoiceSevenService
		Return nursingPrevention
	End Function

	''' <summary>
	''' 特定事業所加算（申請の有無）
	''' </summary>
	Public Function GetTokuteiJigyousyo() As String
		Return tokuteiJigyousyo
	End Function
End Class
