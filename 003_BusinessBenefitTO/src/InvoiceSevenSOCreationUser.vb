''' <summary>
''' Created-user row for the consultation form. Unlike InvoiceSevenCreationUser it keeps a full
''' care-state object, so GetCareStateKaindCode returns the raw care-state code, not a grouped
''' "1" or "2".
''' </summary>
Public Class InvoiceSevenSOCreationUser

	Private user As Ledger.MUser.TO.User = New Ledger.MUser.TO.User()		'利用者情報

	Private serviceMonth As String = ""                                 	'提供年月

	Private careState As Ledger.MUser.TO.UserCareState = Nothing            '要介護状態区分
	Private hokensyaNo As String = ""                                       '保険者番号
	Private seqNo As String = ""                                            '連番

	''' <summary>
	''' デフォルトコンストラクタ(新規作成用)
	''' </summary>
	Public Sub New(ByVal user As Ledger.MUser.TO.User)
		Me.user = user.Clone()													'利用者情報
		' Empty placeholder so the care-state getters work before SetCareStateCode is called.
		Me.careState = New Ledger.MUser.TO.UserCareState("", "", "")            '要介護状態区分(値がある場合がある為)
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
		Return Me.careState.GetCareStateCode()
	End Function

	''' <summary>
	''' 要介護状態区分コードのセット
	''' </summary>
	Public Sub SetCareStateCode(ByVal startDate As String, ByVal endDate As String, ByVal careStateCode As String)
		If Me.careState IsNot Nothing Then
			Me.careState = Nothing
		End If
		' A new object replaces the old one on every call.
		Me.careState = New Ledger.MUser.TO.UserCareState(startDate, endDate, careStateCode)
	End Sub

	''' <summary>
	'''要介護状態区分区分(名前)の取得
	''' </summary>
	Public Function GetCareStateKaindName() As String
		Return Me.careState.GetCareStateName
	End Function

	''' <summary>
	'''資格取得日の取得
	''' </summary>
	Public Function GetUserInsuranceStartYmd() As String
		Return Me.careState.GetStartDate
	End Function

	''' <summary>
	'''資格喪失日の取得
	''' </summary>
	Public Function GetUserInsuranceEndYmd() As String
		Return Me.careState.GetEndDate
	End Function

	''' <summary>
	''' 保険者番号の取得
	''' </summary>
	Public Function GetHokensyaNo() As String
		Return Me.hokensyaNo
	End Function

	''' <summary>
	''' 保険者番号のセット
	''' </summary>
	Public Sub SetHokensyaNo(ByVal hokensyaNo As String)
		Me.hokensyaNo = hokensyaNo
	End Sub

	''' <summary>
	''' 連番の取得
	''' </summary>
	Public Function GetSeqNo() As String
		Return Me.seqNo
	End Function

	''' <summary>
	''' 連番のセット
	''' </summary>
	Public Sub SetSeqNo(ByVal seqNo As String)
		Me.seqNo = seqNo
	End Sub

End Class
