Imports Business.Sender.TO

Namespace Business.Sender

    ''' <summary>
    ''' 請求年度の送信情報（SenderInfo）を作成するファクトリークラスです。
    ''' </summary>
    Public Class SenderFactory

        ''' <summary>
        ''' The private constructor allows only the shared factory methods to be used.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' 給付管理票（8121）の請求年度の送信情報を取得します。
        ''' </summary>
        ''' <param name="claimYear">請求年度</param>
        ''' <returns>送信情報</returns>
        Public Shared Function GetSenderBenefitInfo(ByVal claimYear As ClaimYear) As SenderInfo
            ' Both factory methods build a SenderInfo from the claim year alone, so choosing
            ' between them does not change the result.
            Return New SenderInfo(claimYear)
        End Function

        ''' <summary>
        ''' 請求書（7111）の請求年度の送信情報を取得します。
        ''' </summary>
        ''' <param name="claimYear">請求年度</param>
        ''' <returns>送信情報</returns>
        Public Shared Function GetSenderInvoiceInfo(ByVal claimYear As ClaimYear) As SenderInfo
            Return New SenderInfo(claimYear)
        End Function

    End Class

End Namespace
