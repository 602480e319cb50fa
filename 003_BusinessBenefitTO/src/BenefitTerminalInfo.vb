''' <summary>
''' 給付管理票の合計情報（T3KYU03）。It is the total line, so its line number is 99.
''' </summary>
Public Class BenefitTerminalInfo

	Private detailSeq As Integer = 99							'明細行番号（合計行）
	Private amountSuppliedLimit As Long = 0						'支給限度基準額
	Private specifiedServiceSubTotales As Long = 0				'指定サービス分小計
	Private standardPertinentServiceSubTotales As Long = 0		'基準該当サービス分小計
	Private supplyPlanTotalUnits As Long = 0					'給付計画合計単位数

	''' <summary>
	''' 明細行番号の取得
	''' </summary>
	Public Function GetDetailSeq() As Integer
		Return Me.detailSeq
	End Function

	''' <summary>
	''' 支給限度基準額の取得
	''' </summary>
	Public Function GetAmountSuppliedLimit() As Long
		Return Me.amountSuppliedLimit
	End Function

	''' <summary>
	''' 指定サービス分小計の取得
	''' </summary>
	Public Function GetSpecifiedServiceSubTotales() As Long
		Return Me.specifiedServiceSubTotales
	End Function

	''' <summary>
	''' 基準該当サービス分小計の取得
	''' </summary>
	Public Function GetStandardPertinentServiceSubTotales() As Long
		Return Me.standardPertinentServiceSubTotales
	End Function

	''' <summary>
	''' 給付計画合計単位数の取得
	''' </summary>
	Public Function GetSupplyPlanTotalUnits() As Long
		Return Me.supplyPlanTotalUnits
	End Function

	''' <summary>
	''' 支給限度基準額のセット
	''' </summary>
	Public Sub SetAmountSuppliedLimit(ByVal amountSuppliedLimit As Long)
		Me.amountSuppliedLimit = amountSuppliedLimit
	End Sub

	''' <summary>
	''' 指定サービス分小計のセット
	''' </summary>
	Public Sub SetSpecifiedServiceSubTotales(ByVal specifiedServiceSubTotales As Long)
		Me.specifiedServiceSubTotales = specifiedServiceSubTotales
	End Sub

	''' <summary>
	''' 基準該当サービス分小計のセット
	''' </summary>
	Public Sub SetStandardPertinentServiceSubTotales(ByVal standardPertinentServiceSubTotales As Long)
		Me.standardPertinentServiceSubTotales = standardPertinentServiceSubTotales
	End Sub

	''' <summary>
	''' 給付計画合計単位数のセット
	''' </summary>
	Public Sub SetSupplyPlanTotalUnits(ByVal supplyPlanTotalUnits As Long)
		Me.supplyPlanTotalUnits = supplyPlanTotalUnits
	End Sub

End Class
