''' <summary>
''' Carries one service line: service month, invoice and line sequence numbers, style number, kind
''' and item codes, unit counts, public-expense counts, two insurer numbers, office number and a
''' memo. Each value has its own getter and setter. The only derived value is GetServiceCode, which
''' joins the two code parts with a hyphen. Clone gives a field-by-field copy that callers can edit
''' on its own.
''' </summary>
Public Class InvoiceSevenSOConsult
	Implements ICloneable

	''' <summary>
	''' Every field starts at an empty string or zero, and each getter returns that default until
	''' its setter is called.
	''' </summary>
	Private serviceMonth As String = ""                     	'提供年月
	Private invoiceYmmSeqNo As Integer = 0                  	'請求年月連番
	Private styleNo As String = ""                          	'様式番号
	Private serviceKindCode As String = "" 						'サービス種類コード
	Private serviceItemCode As String = "" 						'サービス項目コード
	Private unitage As Integer = 0 								'単位数
	Private serviceUnitage As Integer = 0 						'サービス単位数
	Private times As Integer = 0 								'回数
	''' <summary>
	''' Stored as a count, not a flag; this class only stores and returns it and never tests it
	''' against other fields.
	''' </summary>
	Private limitCount As Integer = 0							'限度額管理対象者かどうかの判定
	''' <summary>
	''' pubTimes and pubUnitage hold the public-expense share apart from times and serviceUnitage,
	''' and nothing here adds them together or checks one against the other.
	''' </summary>
	Private pubTimes As Integer = 0                        		'公費回数
	Private pubUnitage As Integer = 0                       	'公費単位数
	''' <summary>
	''' hokensyaNo and insuranceNo are two independent fields described the same way. Each has its
	''' own setter and nothing copies one into the other, so a caller must set whichever one its
	''' reader uses.
	''' </summary>
	Private hokensyaNo As String = ""                       	'保険者番号
	Private serviceName As String = ""                      	'サービス項目名

	Private insuredNo As String = ""                        	'被保険者番号
	Private insuranceNo As String = ""                      	'保険者番号

	Private memo As String = ""                             	'メモ
	Private officeNo As String = ""                         	'事業所
	''' <summary>
	''' Integer line number, kept apart from invoiceYmmSeqNo; no member links the two.
	''' </summary>
	Private seqNo As Integer = 0                            	'連番
	Private unitagePrice As Integer = 0                         '単位単価

	''' <summary>
	''' Set independently of the kind and item codes; nothing checks that the name matches
	''' GetServiceCode.
	''' </summary>
	Public Sub SetServiceName(ByVal serviceName As String)
		Me.serviceName = serviceName
	End Sub
	Public Function GetServiceName() As String
		Return serviceName
	End Function

	Public Sub SetOfficeNo(ByVal officeNo As String)
		Me.officeNo = officeNo
	End Sub
	Public Function GetOfficeNo() As String
		Return officeNo
	End Function

	Public Sub SetSeqNo(ByVal seqNo As Integer)
		Me.seqNo = seqNo
	End Sub
	Public Function GetSeqNo() As Integer
		Return seqNo
	End Function

	Public Sub SetMemo(ByVal memo As String)
		Me.memo = memo
	End Sub

	Public Function GetMemo() As String
		Return memo
	End Function

	Public Function GetLimitCount() As Integer
		Return Me.limitCount
	End Function

	''' <summary>
	''' 被保険者番号のセット
	''' </summary>
	Public Sub SetInsuredNo(ByVal insuredNo As String)
		Me.insuredNo = insuredNo
	End Sub

	''' <summary>
	''' 被保険者番号の取得
	''' </summary>
	Public Function GetInsuredNo() As String
		Return insuredNo
	End Function

	''' <summary>
	''' 保険者番号のセット
	''' </summary>
	Public Sub SetInsuranceNo(ByVal insuranceNo As String)
		Me.insuranceNo = insuranceNo
	End Sub

	''' <summary>
	''' 保険者番号の取得
	''' </summary>
	Public Function GetInsuranceNo() As String
		Return insuranceNo
	End Function

	''' <summary>
	''' 提供年月の取得
	''' </summary>
	Public Function GetServiceMonth() As String
		Return serviceMonth
	End Function

	''' <summary>
	''' 請求年月連番の取得
	''' </summary>
	Public Function GetInvoiceYmmSeqNo() As Integer
		Return invoiceYmmSeqNo
	End Function

	''' <summary>
	''' 様式番号の取得
	''' </summary>
	Public Function GetStyleNo() As String
		Return styleNo
	End Function

	''' <summary>
	''' 公費単位数の取得
	''' </summary>
	Public Function GetPubUnitage() As Integer
		Return Me.pubUnitage
	End Function

	''' <summary>
	''' 保険者番号の取得
	''' </summary>
	Public Function GetHokensyaNo() As String
		Return Me.hokensyaNo
	End Function

	''' <summary>
	''' サービス種類コードのセット
	''' </summary>
	Public Sub SetServiceKindCode(ByVal serviceKindCode As String)
		Me.serviceKindCode = serviceKindCode
	End Sub

	''' <summary>
	''' サービス項目コードのセット
	''' </summary>
	Public Sub SetServiceItemCode(ByVal serviceItemCode As String)
		Me.serviceItemCode = serviceItemCode
	End Sub

	''' <summary>
	''' サービス種類コードの取得
	''' </summary>
	Public Function GetServiceKindCode() As String
		Return serviceKindCode
	End Function

	''' <summary>
	''' サービス項目コードの取得
	''' </summary>
	Public Function GetServiceItemCode() As String
		Return serviceItemCode
	End Function

	''' <summary>
	''' サービスコードの取得
	''' </summary>
	Public Function GetServiceCode() As String
		' Joins the two codes with a hyphen; for example, "43" and "1000" give "43-1000".
		Return Me.serviceKindCode + "-" + Me.serviceItemCode
	End Function

	''' <summary>
	''' 単位数の取得
	''' </summary>
	Public Function GetUnitage() As Integer
		Return unitage
	End Function

	Public Function GetUnitagePrice() As Integer
		Return unitagePrice
	End Function

	''' <summary>
	''' サービス単位数の取得
	''' </summary>
	Public Function GetServiceUnitage() As Integer
		Return serviceUnitage
	End Function

	''' <summary>
	''' 回数の取得
	''' </summary>
	Public Function GetTimes() As Integer
		Return times
	End Function

	''' <summary>
	''' 公費回数の取得
	''' </summary>
	Public Function GetPubTimes() As Integer
		Return Me.pubTimes
	End Function

	''' <summary>
	''' 提供年月のセット
	''' </summary>
	Public Sub SetServiceMonth(ByVal serviceMonth As String)
		Me.serviceMonth = serviceMonth
	End Sub

	''' <summary>
	''' 請求年月連番のセット
	''' </summary>
	Public Sub SetInvoiceYmmSeqNo(ByVal invoiceYmmSeqNo As Integer)
		Me.invoiceYmmSeqNo = invoiceYmmSeqNo
	End Sub

	''' <summary>
	''' 様式番号のセット
	''' </summary>
	Public Sub SetStyleNo(ByVal styleNo As String)
		Me.styleNo = styleNo
	End Sub

	''' <summary>
	''' 公費単位数のセット
	''' </summary>
	Public Sub SetPubUnitage(ByVal pubUnitage As Integer)
		' Setting a public count leaves unitage, serviceUnitage and times as they were.
		Me.pubUnitage = pubUnitage
	End Sub

	''' <summary>
	''' 単位数のセット
	''' </summary>
	Public Sub SetUnitage(ByVal unitage As Integer)
		Me.unitage = unitage
	End Sub

	''' <summary>
	''' Stored exactly as given; nothing here scales or formats the price.
	''' </summary>
	Public Sub SetUnitagePrice(ByVal unitagePrice As Integer)
		Me.unitagePrice = unitagePrice
	End Sub

	''' <summary>
	''' 保険者番号のセット
	''' </summary>
	Public Sub SetHokensyaNo(ByVal hokensyaNo As String)
		Me.hokensyaNo = hokensyaNo
	End Sub

	''' <summary>
	''' 回数のセット
	''' </summary>
	Public Sub SetTimes(ByVal times As Integer)
		Me.times = times
	End Sub

	''' <summary>
	''' 公費回数のセット
	''' </summary>
	Public Sub SetPubTimes(ByVal pubTimes As Integer)
		Me.pubTimes = pubTimes
	End Sub


	''' <summary>
	''' サービス単位数のセット
	''' </summary>
	Public Sub SetServiceUnitage(ByVal serviceUnitage As Integer)
		Me.serviceUnitage = serviceUnitage
	End Sub

	''' <summary>
	''' 限度額管理対象者かどうかの判定のセット
	''' </summary>
	Public Sub SetLimitCount(ByVal limitCount As Integer)
		Me.limitCount = limitCount
	End Sub

	''' <summary>
	''' シャローコピー
	''' </summary>
	Public Function Clone() As Object Implements ICloneable.Clone
		' Shallow copy; all fields are Strings or Integers, and .NET strings are immutable, so
		' setters on the copy never change the original.
		Return Me.MemberwiseClone()
	End Function
End Class
