Imports Business.Benefit.DAO
Imports Business.Benefit.TO

Namespace Business.Benefit

    ''' <summary>
    ''' 請求書（様式第七の三）の作成対象者・サービス条件・作成済み明細を提供します。
    ''' </summary>
    Public Class InvoiceSevenSOCreationInfoList

        ''' <summary>施設所在保険者が複数ある場合の保険者番号</summary>
        Private Const HOKENSYAFUKUSU As String = "(複数あり)"

        ''' <summary>
        ''' 作成対象者（InvoiceSevenSOCreationUser）の一覧を取得します。
        ''' 施設所在保険者番号（保険者別保険者HIS）が１件の場合はその番号、複数の場合は"(複数あり)"を設定します。
        ''' </summary>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <returns>作成対象者の一覧</returns>
        Public Function GetCreationUserList(ByVal serviceMonth As String) As IList
            ' The DAO is obtained once and captured by the delegate, so the user query and each
            ' insurer query use the same DAO.
            Dim dao As InvoiceSevenSOCreationInfoDAO = InvoiceSevenSODAOFactory.GetInvoiceSevenSOCreationInfoDAO()
            Return BusinessDataAccess.Read(
                Function(con)
                    ' The insurer query runs once per user on the same connection, so the number
                    ' of queries grows with the number of users.
                    Dim users As IList = dao.FindCreationUser(con, serviceMonth)
                    For Each user As InvoiceSevenSOCreationUser In users
                        Dim hokensyaList As IList = dao.FindHokensyaNo(con, serviceMonth, user)
                        ' With exactly one insurer, its number is copied onto the user. With none,
                        ' the number is left as the user query set it.
                        If hokensyaList.Count = 1 Then
                            user.SetHokensyaNo(CType(hokensyaList(0), InvoiceSevenSOCreationUser).GetHokensyaNo())
                        ElseIf hokensyaList.Count > 1 Then
                            ' With more than one insurer, the marker text replaces any single
                            ' number.
                            user.SetHokensyaNo(HOKENSYAFUKUSU)
                        End If
                    Next
                    ' The same list returned by the DAO is returned, with its users updated in
                    ' place.
                    Return users
                End Function)
        End Function

        ''' <summary>
        ''' サービス条件（InvoiceSevenSOConditions）の一覧を取得します。
        ''' </summary>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <returns>サービス条件の一覧</returns>
        Public Function GetConditionSO(ByVal serviceMonth As String) As IList
            ' One read returns the service conditions for the month unchanged.
            Return BusinessDataAccess.Read(Function(con) InvoiceSevenSODAOFactory.GetInvoiceSevenSOCreationInfoDAO().FindConditionSO(con, serviceMonth))
        End Function

        ''' <summary>
        ''' 作成済みの明細（InvoiceSevenSOConsult）の一覧を取得します。
        ''' </summary>
        ''' <param name="result">作成結果</param>
        ''' <returns>明細の一覧</returns>
        Public Function GetCreationConsultList(ByVal result As InvoiceSevenSOResult) As IList
            ' The stored detail rows for the creation result are returned as the DAO builds them.
            Return BusinessDataAccess.Read(Function(con) InvoiceSevenSODAOFactory.GetInvoiceSevenSOCreationInfoDAO().FindCreationConsult(con, result))
        End Function

        ''' <summary>
        ''' 利用者の給付率（InvoiceSevenSOResult）の一覧を取得します。
        ''' </summary>
        ''' <param name="result">作成結果</param>
        ''' <returns>給付率の一覧</returns>
        Public Function GetBenefitRates(ByVal result As InvoiceSevenSOResult) As IList
            ' One read returns the benefit rates tied to the creation result.
            Return BusinessDataAccess.Read(Function(con) InvoiceSevenSODAOFactory.GetInvoiceSevenSOCreationInfoDAO().FindBenefitRates(con, result))
        End Function

        ''' <summary>
        ''' 作成済みの明細（回数・単位数・摘要）を更新します。
        ''' </summary>
        ''' <param name="info">明細</param>
        Public Sub UpdateCreationConsult(ByVal info As InvoiceSevenSOConsult)
            ' Nothing is passed as the read delegate, so only the update runs, inside the
            ' transaction.
            BusinessDataAccess.Write(Nothing, Sub(tx) InvoiceSevenSODAOFactory.GetInvoiceSevenSOCreationInfoDAO().UpdateCreationConsult(tx, info))
        End Sub

    End Class

End Namespace
