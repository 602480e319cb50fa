''' <summary>
''' Read-only view over its own clone of the CareService rather than the caller's object.
''' </summary>
Public Class InvoiceSevenSOConditions

	Private soService As Master.TO.CareService = New Master.TO.CareService

	Public Sub New(ByVal soService As Master.TO.CareService)
		Me.soService = soService.Clone()
	End Sub

	''' <summary>
	''' サービス種類コードの取得
	''' </summary>
	Public Function GetServiceKindCode() As String
		Return Me.soService.GetServiceKindCode()	'サービス種類コード
	End Function

	''' <summary>
	''' サービス項目コードの取得
	''' </summary>
	Public Function GetServiceItemCode() As String
		Return Me.soService.GetServiceItemCode()	'サービス項目コード
	End Function

	''' <summary>
	''' サービスコードの取得
	''' </summary>
	Public Function GetServiceCode() As String
		' Joins the kind and item codes with a hyphen, e.g. "43" and "1234" give "43-1234",
		' the same shape as InvoiceSevenBasicInfo2.GetServiceCodeHyphen.
		Return Me.soService.GetServiceKindCode() + "-" + Me.soService.GetServiceItemCode()
	End Function

	''' <summary>
	''' サービス項目名	の取得
	''' </summary>
	Public Function GetServiceName() As String
		Return Me.soService.GetServiceName()		'サービス項目名
	End Function

	''' <summary>
	''' 保険者番号の取得
	''' </summary>
	Public Function GetInsuranceNo() As String
		Return soService.GetInsuranceNo()
	End Function
End Class
