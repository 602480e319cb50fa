''' <summary>
''' Holds one public-expense entry of an invoice, with its law, defrayer and beneficiary numbers,
''' benefit rate and own-burden amount, all fixed by the constructor except the own-burden amount.
''' </summary>
Public Class InvoicePublicExpense
	Implements ICloneable

	Private lawNo As String = ""  			'法別番号
	Private defrayerNo As String = ""  		'負担者番号
	Private beneficiaryNo As String = ""  	'受給者番号
	Private benefitRate As Short = 0  		'給付率
	Private ownBurdenAmount As Integer = 0  '本人の自己負担金額
	''' <summary>
	''' Stores each value as given with no checks, so empty strings and a zero rate or amount are
	''' kept.
	''' </summary>
	Public Sub New(ByVal lawNo As String, ByVal defrayerNo As String,
				   ByVal beneficiaryNo As String, ByVal benefitRate As Short, ByVal ownBurdenAmount As Integer)
		Me.lawNo = lawNo
		Me.defrayerNo = defrayerNo
		Me.beneficiaryNo = beneficiaryNo
		Me.benefitRate = benefitRate
		Me.ownBurdenAmount = ownBurdenAmount
	End Sub
	''' <summary>
	''' 自己負担割合額のセット
	''' </summary>
	Public Sub SetOwnBurdenAmount(ByVal ownBurdenAmount As Integer)
		' The only setter, so a caller can change the burden on a clone and leave the original
		' untouched.
		Me.ownBurdenAmount = ownBurdenAmount
	End Sub
	''' <summary>
	''' 法別番号の取得
	''' </summary>
	Public Function GetLawNo() As String
		Return Me.lawNo
	End Function
	''' <summary>
	''' 負担者番号の取得
	''' </summary>
	Public Function GetDefrayerNo() As String
		Return Me.defrayerNo
	End Function
	''' <summary>
	''' 受給者番号の取得
	''' </summary>
	Public Function GetBeneficiaryNo() As String
		Return Me.beneficiaryNo
	End Function
	''' <summary>
	''' 給付率の取得
	''' </summary>
	Public Function GetBenefitRate() As Short
		Return Me.benefitRate
	End Function
	''' <summary>
	''' 自己負担金額の取得
	''' </summary>
	Public Function GetOwnBurdenAmount() As Integer
		Return Me.ownBurdenAmount
	End Function
	Public Function Clone() As Object Implements ICloneable.Clone
		' Shallow copy; every field is a String or a number, so SetOwnBurdenAmount on the copy
		' does not change the original.
		Return Me.MemberwiseClone
	End Function
End Class
