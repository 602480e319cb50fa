''' <summary>
''' 給付管理票の明細情報リストと合計情報（明細・合計の登録用）
''' </summary>
Public Class BenefitDetailInfoList

	Private detailList As IList = New ArrayList()				'明細情報（BenefitDetailInfo）のリスト
	Private terminal As BenefitTerminalInfo = Nothing			'合計情報

	''' <summary>
	''' コンストラクタ
	''' </summary>
	Public Sub New(ByVal detailList As IList, ByVal terminal As BenefitTerminalInfo)
		Me.detailList = detailList
		Me.terminal = terminal
	End Sub

	''' <summary>
	''' 明細情報リストの取得
	''' </summary>
	Public Function GetDetailList() As IList
		Return Me.detailList
	End Function

	''' <summary>
	''' 合計情報の取得
	''' </summary>
	Public Function GetTerminal() As BenefitTerminalInfo
		Return Me.terminal
	End Function

End Class
