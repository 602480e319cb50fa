''' <summary>
''' Holds one user together with a care-state kind code, a remark and a care manager number. Insured
''' number, insurer number and name are read straight from the stored user. A care-state code passed
''' to SetCareStateCodeToCareStateKaindCode is folded into a kind code. GetCareStateKaindName then
''' turns that kind code into a display name from the code-name master.
''' </summary>
Public Class InvoiceSevenCreationUser
	''' <summary>
	''' The only constructor replaces this initial User with the result of user.Clone().
	''' </summary>
	Private user As Ledger.MUser.TO.User = New Ledger.MUser.TO.User()	'利用者情報
	Private careStateKaindCode As String = ""							'要介護状態区分区分番号
	Private recapitulation As String = ""								'（摘要）備考
	Private chargeCareManagerNumber As String = ""						'担当介護支援専門員番号

	''' <summary>
	''' デフォルトコンストラクタ(新規作成用)
	''' </summary>
	Public Sub New(ByVal user As Ledger.MUser.TO.User)
		Me.user = user.Clone()													'利用者情報
	End Sub

	''' <summary>
	''' 明細情報（利用者情報）の取得
	''' </summary>
	Public Function GetUser() As Ledger.MUser.TO.User
		Return Me.user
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
	''' 氏名の取得
	''' </summary>
	Public Function GetName() As String
		Return Me.user.GetName()
	End Function

	''' <summary>
	''' 要介護状態区分コードの取得
	''' </summary>
	Public Function GetCareStateKaindCode() As String
		Return Me.careStateKaindCode
	End Function

	''' <summary>
	'''要介護状態区分区分(名前)の取得
	''' </summary>
	Public Function GetCareStateKaindName(ByVal mode As Integer) As String
		Dim item As ControlMaster.TO.CodeName							'戻り値用
		Dim list As System.Collections.IList = Nothing
		' Scans the list in order and returns the name of the first entry whose code equals
		' careStateKaindCode. If no entry matches, String.Empty is returned. Equals is an exact,
		' case-sensitive comparison.
		list = ControlMaster.CodeNameMaster.GetInstance().GetCareStateKaind2()	'要介護状態区分
		For Each item In list
			If item.GetCode.Equals(Me.careStateKaindCode) Then
				Return item.GetName
			End If
		Next
		Return [String].Empty
	End Function

	''' <summary>
	''' 担当介護支援専門員番号の取得
	''' </summary>
	Public Function GetChargeCareManagerNumber() As String
		Return Me.chargeCareManagerNumber
	End Function

	''' <summary>
	''' 備考の取得
	''' </summary>
	Public Function GetRecapitulation() As String
		Return Me.recapitulation
	End Function

	''' <summary>
	''' 担当介護支援専門員番号のセット
	''' </summary>
	Public Sub SetChargeCareManagerNumber(ByVal chargeCareManagerNumber As String)
		Me.chargeCareManagerNumber = chargeCareManagerNumber
	End Sub

	''' <summary>
	''' 備考のセット
	''' </summary>
	Public Sub SetRecapitulation(ByVal recapitulation As String)
		Me.recapitulation = recapitulation
	End Sub

	''' <summary>
	''' 要介護状態区分区分一覧のセット
	''' </summary>
	Public Sub SetCareStateKaindCode(ByVal careStateKaindCode As String)
		Me.careStateKaindCode = careStateKaindCode
	End Sub

	''' <summary>
	''' 要介護状態区分区分一覧のセット
	''' </summary>
	Public Sub SetCareStateCodeToCareStateKaindCode(ByVal careStateCode As String, ByVal mode As Integer)
		' "21" or "22" becomes "1", and "23", "24" or "25" becomes "2". Any other value, Nothing
		' included, falls to Case Else. For example, "24" sets "2", which GetCareStateKaindName
		' then looks up.
		Select Case careStateCode
			Case "21", "22"
				careStateKaindCode = "1"
			Case "23", "24", "25"
				careStateKaindCode = "2"
			Case Else
				careStateKaindCode = ""
		End Select
	End Sub

End Class
