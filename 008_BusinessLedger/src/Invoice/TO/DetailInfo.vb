Imports Business.Master.TO

Namespace Business.Invoice.TO

    ''' <summary>
    ''' 請求書（様式第七の三）の明細行。公費の回数・単位数は公費欄番号（1～3）ごとに持つ。
    ''' </summary>
    Public Class DetailInfo

        ''' <summary>
        ''' Holds one detail line of the invoice as plain state. Callers fill it through the Set
        ''' methods and read it back through the Get methods, and no method computes, validates or
        ''' derives one field from another. String fields start as "" and numeric fields as 0, so an
        ''' unset line reads as empty rather than Nothing; careService is the exception and stays
        ''' Nothing until SetCareService is called. Public-expense counts and unitages are kept in
        ''' arrays indexed by column number, alongside the insurance-side count and unitage.
        ''' </summary>
        Private careService As EnterpriseService
        Private serviceKindCode As String = ""
        Private serviceItemCode As String = ""
        Private unitage As Integer = 0
        ''' <summary>
        ''' A price of 10.72 per unit is held as 1072, so callers scale by 100 when turning it into
        ''' money.
        ''' </summary>
        Private unitPrice As Integer = 0            '単位単価（×100）
        Private serviceCount As Integer = 0
        ''' <summary>
        ''' Long, unlike unitage and serviceCount, so a total beyond Integer range can be stored.
        ''' The setter does not check it against unitage times count.
        ''' </summary>
        Private serviceUnitage As Long = 0
        Private userAddress As String = ""          '保険者番号（施設所在保険者、無ければ "000000"）
        ''' <summary>
        ''' An array declared with upper bound 3 has four slots, 0 to 3, so column numbers 1 to 3
        ''' index it directly. Both public-expense arrays use the same column numbering.
        ''' </summary>
        Private publicExpenseCount(3) As Integer
        Private publicExpenseServiceUnitage(3) As Long

        Public Sub New()
        End Sub

        ''' <summary>サービス（総合事業サービスコード）の取得</summary>
        Public Function GetCareService() As EnterpriseService
            Return careService
        End Function

        ''' <summary>サービス（総合事業サービスコード）のセット</summary>
        Public Sub SetCareService(ByVal careService As EnterpriseService)
            Me.careService = careService
        End Sub

        ''' <summary>サービス種類コードの取得</summary>
        Public Function GetServiceKindCode() As String
            Return serviceKindCode
        End Function

        ''' <summary>サービス種類コードのセット</summary>
        Public Sub SetServiceKindCode(ByVal serviceKindCode As String)
            Me.serviceKindCode = serviceKindCode
        End Sub

        ''' <summary>サービス項目コードの取得</summary>
        Public Function GetServiceItemCode() As String
            Return serviceItemCode
        End Function

        ''' <summary>サービス項目コードのセット</summary>
        Public Sub SetServiceItemCode(ByVal serviceItemCode As String)
            Me.serviceItemCode = serviceItemCode
        End Sub

        ''' <summary>単位数の取得</summary>
        Public Function GetUnitage() As Integer
            Return unitage
        End Function

        ''' <summary>単位数のセット</summary>
        Public Sub SetUnitage(ByVal unitage As Integer)
            Me.unitage = unitage
        End Sub

        ''' <summary>単位単価の取得</summary>
        Public Function GetUnitPrice() As Integer
            Return unitPrice
        End Function

        ''' <summary>単位単価のセット</summary>
        Public Sub SetUnitPrice(ByVal unitPrice As Integer)
            Me.unitPrice = unitPrice
        End Sub

        ''' <summary>回数の取得</summary>
        Public Function GetServiceCount() As Integer
            Return serviceCount
        End Function

        ''' <summary>回数のセット</summary>
        Public Sub SetServiceCount(ByVal serviceCount As Integer)
            Me.serviceCount = serviceCount
        End Sub

        ''' <summary>サービス単位数の取得</summary>
        Public Function GetServiceUnitage() As Long
            Return serviceUnitage
        End Function

        ''' <summary>サービス単位数のセット</summary>
        Public Sub SetServiceUnitage(ByVal serviceUnitage As Long)
            Me.serviceUnitage = serviceUnitage
        End Sub

        ''' <summary>保険者番号（住所地）の取得</summary>
        Public Function GetUserAddress() As String
            Return userAddress
        End Function

        ''' <summary>保険者番号（住所地）のセット</summary>
        Public Sub SetUserAddress(ByVal userAddress As String)
            Me.userAddress = userAddress
        End Sub

        ''' <summary>公費回数の取得（公費欄番号 1～3）</summary>
        Public Function GetPublicExpenseCount(ByVal index As Integer) As Integer
            ' An index outside 0 to 3 throws IndexOutOfRangeException, and a column never set
            ' returns 0.
            Return publicExpenseCount(index)
        End Function

        ''' <summary>公費回数のセット（公費欄番号 1～3）</summary>
        Public Sub SetPublicExpenseCount(ByVal count As Integer, ByVal index As Integer)
            publicExpenseCount(index) = count
        End Sub

        ''' <summary>公費対象単位数の取得（公費欄番号 1～3）</summary>
        Public Function GetPublicExpenseServiceUnitage(ByVal index As Integer) As Long
            Return publicExpenseServiceUnitage(index)
        End Function

        ''' <summary>公費対象単位数のセット（公費欄番号 1～3）</summary>
        Public Sub SetPublicExpenseServiceUnitage(ByVal serviceUnitage As Long, ByVal index As Integer)
            ' Writes only the given column; the other columns and the insurance-side
            ' serviceUnitage keep their values.
            publicExpenseServiceUnitage(index) = serviceUnitage
        End Sub

    End Class

End Namespace
