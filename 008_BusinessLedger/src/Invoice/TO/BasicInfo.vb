Imports Business.Ledger.MOffice.TO
Imports Business.Ledger.MUser.TO

Namespace Business.Invoice.TO

    ''' <summary>
    ''' 請求書（様式第七の三）の基本情報。公費欄は AddBasicPublicExpense で最大3欄を順に追加し、
    ''' 1 から始まる欄番号で読む（追加されていない欄は空）。
    ''' </summary>
    Public Class BasicInfo

        ''' <summary>
        ''' Holds whatever User was passed to the constructor; the class has no setter for it.
        ''' </summary>
        Private user As User
        ''' <summary>
        ''' Set to the login office at construction and replaced only by setOffice.
        ''' </summary>
        Private office As Office
        ''' <summary>
        ''' Set at construction and replaced by SetServiceYmm.
        ''' </summary>
        Private serviceYmm As String = ""
        Private styleNo As String = ""
        ''' <summary>
        ''' Starts at 0 until SetInvoiceYmmSeqNo is called.
        ''' </summary>
        Private invoiceYmmSeqNo As Integer = 0
        ''' <summary>
        ''' Starts at 0 until SetInsureBenefitRate is called.
        ''' </summary>
        Private insureBenefitRate As Integer = 0
        ''' <summary>
        ''' Holds BasicPublicExpense items in the order they were added. An item's position plus one
        ''' is its column number.
        ''' </summary>
        Private publicExpenses As IList = New ArrayList

        ''' <summary>利用者と提供年月で作成する（事業所はログイン事業所）</summary>
        Public Sub New(ByVal user As User, ByVal serviceYmm As String)
            Me.user = user
            Me.serviceYmm = serviceYmm
            ' The office comes from the login office at creation time. Calling setOffice later
            ' replaces it with a lookup by office number.
            Me.office = Global.Business.Ledger.MOffice.OfficeLedger.GetInstance().GetLoginOffice()
        End Sub

        ''' <summary>利用者の取得</summary>
        Public Function GetUser() As User
            Return user
        End Function

        ''' <summary>事業所の取得</summary>
        Public Function GetOffice() As Office
            Return office
        End Function

        ''' <summary>事業所のセット（事業所番号で事業所台帳から）</summary>
        Public Sub setOffice(ByVal officeNo As String)
            ' The office is replaced by whatever the office ledger returns for officeNo.
            office = Global.Business.Ledger.MOffice.OfficeLedger.GetInstance().GetOffice(officeNo)
        End Sub

        ''' <summary>提供年月の取得</summary>
        Public Function GetServiceYmm() As String
            Return serviceYmm
        End Function

        ''' <summary>提供年月のセット</summary>
        Public Sub SetServiceYmm(ByVal serviceYmm As String)
            Me.serviceYmm = serviceYmm
        End Sub

        ''' <summary>様式番号の取得</summary>
        Public Function GetStyleNo() As String
            Return styleNo
        End Function

        ''' <summary>様式番号のセット</summary>
        Public Sub SetStyleNo(ByVal styleNo As String)
            Me.styleNo = styleNo
        End Sub

        ''' <summary>請求年月順番号の取得</summary>
        Public Function GetInvoiceYmmSeqNo() As Integer
            Return invoiceYmmSeqNo
        End Function

        ''' <summary>請求年月順番号のセット</summary>
        Public Sub SetInvoiceYmmSeqNo(ByVal invoiceYmmSeqNo As Integer)
            Me.invoiceYmmSeqNo = invoiceYmmSeqNo
        End Sub

        ''' <summary>保険給付率の取得</summary>
        Public Function GetInsureBenefitRate() As Integer
            Return insureBenefitRate
        End Function

        ''' <summary>保険給付率のセット</summary>
        Public Sub SetInsureBenefitRate(ByVal insureBenefitRate As Integer)
            Me.insureBenefitRate = insureBenefitRate
        End Sub

        ''' <summary>公費欄を追加する</summary>
        Public Sub AddBasicPublicExpense(ByVal publicExpense As BasicPublicExpense)
            ' Each call appends to the end, so the first item added is column 1, the second is
            ' column 2, and so on.
            publicExpenses.Add(publicExpense)
        End Sub

        ''' <summary>公費欄（1 から）の法別番号</summary>
        Public Function GetLawNo(ByVal index As Integer) As String
            Dim pe As BasicPublicExpense = GetBasicPublicExpense(index)
            ' An absent column reads as "" rather than Nothing, so callers can print it directly.
            Return If(pe Is Nothing, "", pe.GetLawNo())
        End Function

        ''' <summary>公費欄（1 から）の給付率</summary>
        Public Function GetBenefitRate(ByVal index As Integer) As Integer
            Dim pe As BasicPublicExpense = GetBasicPublicExpense(index)
            ' An absent column reads as a rate of 0.
            Return If(pe Is Nothing, 0, pe.GetBenefitRate())
        End Function

        ''' <summary>公費欄（1 から）の本人負担額</summary>
        Public Function GetOwnBurdenAmount(ByVal index As Integer) As Long
            Dim pe As BasicPublicExpense = GetBasicPublicExpense(index)
            ' An absent column reads as 0. A present amount is widened from Integer to Long.
            Return If(pe Is Nothing, 0, pe.GetOwnBurdenAmount())
        End Function

        ''' <summary>公費欄（1 から）。追加されていない欄は Nothing（負担者番号・受給者番号の保存用）</summary>
        Public Function GetBasicPublicExpense(ByVal index As Integer) As BasicPublicExpense
            ' The column index is 1-based. Index 0, a negative index, or an index past the last
            ' added column returns Nothing. For example, with two columns added, index 3 →
            ' Nothing.
            If index < 1 OrElse index > publicExpenses.Count Then Return Nothing
            ' index - 1 converts the 1-based column number into the list's 0-based position.
            Return CType(publicExpenses(index - 1), BasicPublicExpense)
        End Function

    End Class

End Namespace
