''' <summary>
''' 給付管理票の明細情報（T3KYU02）：サービス事業所1件とサービス種類1件の給付計画単位数。
''' New(serviceOfficeNo) takes the office name and type from the office ledger and throws
''' BusinessException when the office is not in it.
''' </summary>
Public Class BenefitDetailInfo

	Private detailSeq As Integer = 0							'明細行番号
	Private serviceOfficeNo As String = ""						'サービス事業所番号
	Private serviceOfficeName As String = ""					'サービス事業所名
	Private businessOfficeType As String = ""					'事業所区分（指定基準区分）
	Private serviceKindCode As String = ""						'サービス種類コード
	Private serviceKindName As String = ""						'サービス種類名
	Private supplyPlanUnitage As Long = 0						'給付計画単位数

	''' <summary>
	''' デフォルトコンストラクタ
	''' </summary>
	Public Sub New()
	End Sub

	''' <summary>
	''' コンストラクタ（事業所台帳から事業所名・事業所区分を取得）
	''' </summary>
	Public Sub New(ByVal serviceOfficeNo As String)
		Dim office As Ledger.MOffice.TO.Office = Ledger.MOffice.OfficeLedger.GetInstance().GetOffice(serviceOfficeNo)
		If office Is Nothing Then
			Throw New BusinessException("該当する事業所は存在しません。", Nothing)
		End If
		Me.serviceOfficeNo = serviceOfficeNo
		Me.serviceOfficeName = office.GetOfficeName()
		Me.businessOfficeType = office.GetBusinessOfficeType()
	End Sub

	''' <summary>
	''' 明細行番号の取得
	''' </summary>
	Public Function GetDetailSeq() As Integer
		Return Me.detailSeq
	End Function

	''' <summary>
	''' サービス事業所番号の取得
	''' </summary>
	Public Function GetServiceOfficeNo() As String
		Return Me.serviceOfficeNo
	End Function

	''' <summary>
	''' サービス事業所名の取得
	''' </summary>
	Public Function GetServiceOfficeName() As String
		Return Me.serviceOfficeName
	End Function

	''' <summary>
	''' 事業所区分の取得
	''' </summary>
	Public Function GetBusinessOfficeType() As String
		Return Me.businessOfficeType
	End Function

	''' <summary>
	''' 事業所区分名の取得
	''' </summary>
	Public Function GetBusinessOfficeTypeName() As String
		For Each item As ControlMaster.TO.CodeName In ControlMaster.CodeNameMaster.GetInstance().GetOfficeTypes()
			If item.GetCode().Equals(Me.businessOfficeType) Then
				Return item.GetName()
			End If
		Next
		Return String.Empty
	End Function

	''' <summary>
	''' サービス種類コードの取得
	''' </summary>
	Public Function GetServiceKindCode() As String
		Return Me.serviceKindCode
	End Function

	''' <summary>
	''' サービス種類名の取得（サービス種類マスタにない場合は空文字）
	''' </summary>
	Public Function GetServiceKindName() As String
		Return Me.serviceKindName
	End Function

	''' <summary>
	''' 給付計画単位数の取得
	''' </summary>
	Public Function GetSupplyPlanUnitage() As Long
		Return Me.supplyPlanUnitage
	End Function

	''' <summary>
	''' 明細行番号のセット
	''' </summary>
	Public Sub SetDetailSeq(ByVal detailSeq As Integer)
		Me.detailSeq = detailSeq
	End Sub

	''' <summary>
	''' サービス事業所番号のセット
	''' </summary>
	Public Sub SetServiceOffice(ByVal serviceOffice As String)
		Me.serviceOfficeNo = serviceOffice
	End Sub

	''' <summary>
	''' 事業所区分のセット
	''' </summary>
	Public Sub SetBusinessOfficeType(ByVal businessOfficeType As String)
		Me.businessOfficeType = businessOfficeType
	End Sub

	''' <summary>
	''' サービス種類のセット（提供年月のサービス種類マスタから名称を取得）
	''' </summary>
	Public Sub SetServiceKind(ByVal serviceKindCode As String, ByVal serviceMonth As String)
		Me.serviceKindCode = serviceKindCode
		Dim kind As Master.TO.ServiceKind = Master.ServiceKindMaster.GetInstance().GetServiceKind(serviceKindCode, serviceMonth)
		If kind Is Nothing Then
			Me.serviceKindName = String.Empty
		Else
			Me.serviceKindName = kind.GetServiceKindName()
		End If
	End Sub

	''' <summary>
	''' サービス種類のセット（入力時：事業所区分も事業所台帳から取り直す）
	''' </summary>
	Public Sub SetServiceKind(ByVal serviceMonth As String, ByVal serviceKindCode As String, ByVal serviceOfficeNo As String)
		Me.SetServiceKind(serviceKindCode, serviceMonth)
		Dim office As Ledger.MOffice.TO.Office = Ledger.MOffice.OfficeLedger.GetInstance().GetOffice(serviceOfficeNo)
		If office IsNot Nothing Then
			Me.businessOfficeType = office.GetBusinessOfficeType()
		End If
	End Sub

	''' <summary>
	''' 給付計画単位数のセット
	''' </summary>
	Public Sub SetSupplyPlanUnitage(ByVal supplyPlanUnitage As Long)
		Me.supplyPlanUnitage = supplyPlanUnitage
	End Sub

End Class
