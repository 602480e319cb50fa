''' <summary>
''' 作成済の給付管理票1件（履歴一覧の1行）。A claim month of "999999" means not yet sent.
''' </summary>
Public Class BenefitCreationInfo

	Private serviceYmd As String = ""							'サービス提供年月
	Private claimYmm As String = ""								'請求年月
	Private claimYmmSeqNo As Integer = 0						'請求年月順序番号
	Private styleNo As String = ""								'様式番号
	Private makingDivisionCode As String = ""					'作成区分コード

	''' <summary>
	''' デフォルトコンストラクタ
	''' </summary>
	Public Sub New()
	End Sub

	''' <summary>
	''' コンストラクタ
	''' </summary>
	Public Sub New(ByVal serviceYmd As String, ByVal claimYmm As String, ByVal claimYmmSeqNo As Integer, _
				   ByVal styleNo As String, ByVal makingDivisionCode As String)
		Me.serviceYmd = serviceYmd
		Me.claimYmm = claimYmm
		Me.claimYmmSeqNo = claimYmmSeqNo
		Me.styleNo = styleNo
		Me.makingDivisionCode = makingDivisionCode
	End Sub

	''' <summary>
	''' サービス提供年月の取得
	''' </summary>
	Public Function GetServiceYmm() As String
		Return Me.serviceYmd
	End Function

	''' <summary>
	''' 請求年月の取得
	''' </summary>
	Public Function GetClaimYmm() As String
		Return Me.claimYmm
	End Function

	''' <summary>
	''' 請求年月順序番号の取得
	''' </summary>
	Public Function GetClaimYmmSeqNo() As Integer
		Return Me.claimYmmSeqNo
	End Function

	''' <summary>
	''' 様式番号の取得
	''' </summary>
	Public Function GetStyleNo() As String
		Return Me.styleNo
	End Function

	''' <summary>
	''' 作成区分名（新規・修正・取消）の取得
	''' </summary>
	Public Function GetMakingDivisionName() As String
		Return GetMakingDivisionName(Me.makingDivisionCode)
	End Function

	''' <summary>
	''' 作成区分コードの名称（情報区分マスタの新規・修正・取消、無ければ空）
	''' </summary>
	Public Shared Function GetMakingDivisionName(ByVal makingDivisionCode As String) As String
		For Each item As ControlMaster.TO.CodeName In ControlMaster.CodeNameMaster.GetInstance().GetInformationDivisions()
			If item.GetCode().Equals(makingDivisionCode) Then
				Return item.GetName()
			End If
		Next
		Return String.Empty
	End Function

	''' <summary>
	''' サービス提供年月のセット
	''' </summary>
	Public Sub SetServiceYmd(ByVal serviceYmd As String)
		Me.serviceYmd = serviceYmd
	End Sub

	''' <summary>
	''' 請求年月のセット
	''' </summary>
	Public Sub SetClaimYmm(ByVal claimYmm As String)
		Me.claimYmm = claimYmm
	End Sub

	''' <summary>
	''' 請求年月順序番号のセット
	''' </summary>
	Public Sub SetClaimYmmSeqNo(ByVal claimYmmSeqNo As Integer)
		Me.claimYmmSeqNo = claimYmmSeqNo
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

End Class
