Imports Business.Benefit.DAO

Namespace Business.Benefit

    ''' <summary>
    ''' 請求書（様式第七・第七の二）の作成対象者一覧を提供します。
    ''' </summary>
    Public Class InvoiceSevenCreationInfoList

        ''' <summary>
        ''' 作成対象者（InvoiceSevenCreationUser）の一覧を取得します。
        ''' </summary>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <param name="code">除外する要介護状態区分コード（事業対象者）</param>
        ''' <param name="serviceKindCode">サービス種類コード（"43"、"46"）</param>
        ''' <returns>作成対象者の一覧</returns>
        Public Function GetCreationUserList2(ByVal serviceMonth As String, ByVal code As String, ByVal serviceKindCode As String) As IList
            ' A single read passes the month, the excluded care level code and the service kind
            ' straight to the DAO.
            Return BusinessDataAccess.Read(Function(con) InvoiceSevenDAOFactory.GetInvoiceSevenCreationInfoDAO().FindCreationUser2(con, serviceMonth, code, serviceKindCode))
        End Function

    End Class

End Namespace
