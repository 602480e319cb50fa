''' <summary>
''' 請求書（様式第七の三）個別入力の明細行：明細情報に摘要を加えたもの
''' </summary>
Public Class InvoiceSevenDetailInfoSOConsult
	Inherits Invoice.TO.DetailInfo

	Private recapitulation As String = ""						'摘要

	''' <summary>
	''' 摘要の取得
	''' </summary>
	Public Function GetRecapitulation() As String
		Return Me.recapitulation
	End Function

	''' <summary>
	''' 摘要のセット
	''' </summary>
	Public Sub SetRecapitulation(ByVal recapitulation As String)
		Me.recapitulation = recapitulation
	End Sub

End Class
