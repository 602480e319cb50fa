''' <summary>
''' 給付管理票の作成対象利用者一覧の1行。The untransmitted fields come from this month's unsent
''' slip, the transmitted ones from a slip already sent.
''' </summary>
Public Class BenefitCreationUser

	Private insuredNo As String = ""								'被保険者番号
	Private insuranceNo As String = ""								'保険者番号
	Private name As String = ""										'氏名
	Private hurigana As String = ""									'フリガナ
	Private untransmittedBenefitMakingDivision As String = ""		'未送信給付管理票の作成区分コード
	Private untransmittedDataBenefit As Boolean = False				'未送信の給付管理票あり
	Private transmittedDataBenefit As Boolean = False				'送信済の給付管理票あり
	Private ykgjtikbnCd As String = ""								'要介護状態区分コード
	Private ccmBan As String = ""									'主担当介護支援専門員番号
	Private khkgkiSuu As Integer = 0								'給付計画合計単位数（未送信）
	Private khkgki As Integer = 0									'給付計画合計単位数（送信済）

	''' <summary>
	''' 被保険者番号の取得
	''' </summary>
	Public Function GetInsuredNo() As String
		Return Me.insuredNo
	End Function

	''' <summary>
	''' 保険者番号の取得
	''' </summary>
	Public Function GetInsuranceNo() As String
		Return Me.insuranceNo
	End Function

	''' <summary>
	''' 氏名の取得
	''' </summary>
	Public Function GetName() As String
		Return Me.name
	End Function

	''' <summary>
	''' フリガナの取得
	''' </summary>
	Public Function GetHurigana() As String
		Return Me.hurigana
	End Function

	''' <summary>
	''' 未送信給付管理票の作成区分コードの取得
	''' </summary>
	Public Function GetUntransmittedBenefitMakingDivision() As String
		Return Me.untransmittedBenefitMakingDivision
	End Function

	''' <summary>
	''' 未送信の給付管理票の有無の取得
	''' </summary>
	Public Function GetUntransmittedDataBenefit() As Boolean
		Return Me.untransmittedDataBenefit
	End Function

	''' <summary>
	''' 送信済の給付管理票の有無の取得
	''' </summary>
	Public Function GetTransmittedDataBenefit() As Boolean
		Return Me.transmittedDataBenefit
	End Function

	''' <summary>
	''' 要介護状態区分コードの取得
	''' </summary>
	Public Function GetYkgjtikbnCd() As String
		Return Me.ykgjtikbnCd
	End Function

	''' <summary>
	''' 主担当介護支援専門員番号の取得
	''' </summary>
	Public Function GetCcmBan() As String
		Return Me.ccmBan
	End Function

	''' <summary>
	''' 給付計画合計単位数（未送信）の取得
	''' </summary>
	Public Function GetKhkgkiSuu() As Integer
		Return Me.khkgkiSuu
	End Function

	''' <summary>
	''' 給付計画合計単位数（送信済）の取得
	''' </summary>
	Public Function GetKhkgki() As Integer
		Return Me.khkgki
	End Function

	''' <summary>
	''' 被保険者番号のセット
	''' </summary>
	Public Sub SetInsuredNo(ByVal insuredNo As String)
		Me.insuredNo = insuredNo
	End Sub

	''' <summary>
	''' 保険者番号のセット
	''' </summary>
	Public Sub SetInsuranceNo(ByVal insuranceNo As String)
		Me.insuranceNo = insuranceNo
	End Sub

	''' <summary>
	''' 氏名のセット
	''' </summary>
	Public Sub SetName(ByVal name As String)
		Me.name = name
	End Sub

	''' <summary>
	''' フリガナのセット
	''' </summary>
	Public Sub SetHurigana(ByVal hurigana As String)
		Me.hurigana = hurigana
	End Sub

	''' <summary>
	''' 未送信給付管理票の作成区分コードのセット
	''' </summary>
	Public Sub SetUntransmittedBenefitMakingDivision(ByVal untransmittedBenefitMakingDivision As String)
		Me.untransmittedBenefitMakingDivision = untransmittedBenefitMakingDivision
	End Sub

	''' <summary>
	''' 未送信の給付管理票の有無のセット
	''' </summary>
	Public Sub SetUntransmittedDataBenefit(ByVal untransmittedDataBenefit As Boolean)
		Me.untransmittedDataBenefit = untransmittedDataBenefit
	End Sub

	''' <summary>
	''' 送信済の給付管理票の有無のセット
	''' </summary>
	Public Sub SetTransmittedDataBenefit(ByVal transmittedDataBenefit As Boolean)
		Me.transmittedDataBenefit = transmittedDataBenefit
	End Sub

	''' <summary>
	''' 要介護状態区分コードのセット
	''' </summary>
	Public Sub SetYkgjtikbnCd(ByVal ykgjtikbnCd As String)
		Me.ykgjtikbnCd = ykgjtikbnCd
	End Sub

	''' <summary>
	''' 主担当介護支援専門員番号のセット
	''' </summary>
	Public Sub SetCcmBan(ByVal ccmBan As String)
		Me.ccmBan = ccmBan
	End Sub

	''' <summary>
	''' 給付計画合計単位数（未送信）のセット
	''' </summary>
	Public Sub SetKhkgkiSuu(ByVal khkgkiSuu As Integer)
		Me.khkgkiSuu = khkgkiSuu
	End Sub

	''' <summary>
	''' 給付計画合計単位数（送信済）のセット
	''' </summary>
	Public Sub SetKhkgki(ByVal khkgki As Integer)
		Me.khkgki = khkgki
	End Sub

End Class
