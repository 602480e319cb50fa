Imports Business.Benefit.TO
Imports Business.Ledger.MUser.TO

Namespace Business.Benefit

    ''' <summary>
    ''' 請求書（様式第七・第七の二）を生成するファクトリです。
    ''' </summary>
    Public Class StyleInvoiceSevenFactory

        ''' <summary>
        ''' 新規の請求書を生成します。基本情報は利用者の提供年月末時点の要介護状態で作成し、
        ''' サービス内容番号は"99"とします。
        ''' </summary>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <param name="invoiceYmmSeqNo">請求年月連番</param>
        ''' <param name="styleNo">様式番号</param>
        ''' <param name="user">利用者</param>
        ''' <returns>請求書</returns>
        Public Shared Function GetBasicInfoInvoiceSeven2(ByVal serviceMonth As String, ByVal invoiceYmmSeqNo As Integer, ByVal styleNo As String, ByVal user As User) As IStyleInvoiceSeven2
            ' Apart from the user and month passed to the constructor, only the sequence number,
            ' style number and service number are set here.
            Dim basicInfo As New InvoiceSevenBasicInfo2(user, serviceMonth)
            basicInfo.SetInvoiceYmmSeqNo(invoiceYmmSeqNo)
            basicInfo.SetStyleNo(styleNo)
            ' Service number "99" makes SaveStyle on the result write the summary row as well.
            basicInfo.SetServiceNo(StyleInvoiceSeven2.MAIN_SERVICE_NO)
            Return New StyleInvoiceSeven2(basicInfo)
        End Function

        ''' <summary>
        ''' 登録済みの請求書（その１行）から請求書を生成します。
        ''' </summary>
        ''' <param name="basic">請求書の行</param>
        ''' <returns>請求書</returns>
        Public Shared Function GetBasicInfoInvoiceSeven2(ByVal basic As InvoiceSevenBasicInfo2) As IStyleInvoiceSeven2
            ' The stored line is wrapped as it is. Its own service number decides whether
            ' SaveStyle writes a summary, and its key is what DeleteStyle searches with.
            Return New StyleInvoiceSeven2(basic)
        End Function

    End Class

End Namespace
