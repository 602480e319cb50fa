Imports Business.Benefit.TO

Namespace Business.Benefit

    ''' <summary>
    ''' 請求書（様式第七・第七の二：居宅介護支援／介護予防支援）１利用者分のインターフェースです。
    ''' </summary>
    Public Interface IStyleInvoiceSeven2

        ''' <summary>
        ''' 請求書の基本情報（サービス内容番号"99"の行）を取得します。
        ''' </summary>
        Function GetInvoiceSevenBasicInfo() As InvoiceSevenBasicInfo2

        ''' <summary>
        ''' 登録済みの請求書の全行（InvoiceSevenBasicInfo2）を取得します。
        ''' </summary>
        Function GetInvoiceSevenInfoList() As IList

        ''' <summary>
        ''' 請求書の１行を保存します（基本・明細、"99"の行は集計も）。
        ''' </summary>
        Sub SaveStyle(ByVal to1 As InvoiceSevenBasicInfo2)

        ''' <summary>
        ''' 請求書を削除します（基本・全明細・集計）。
        ''' </summary>
        Sub DeleteStyle()

    End Interface

End Namespace
