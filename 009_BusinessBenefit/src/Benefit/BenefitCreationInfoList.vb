Imports Business.Benefit.TO
Imports Business.Ledger.MUser.TO

Namespace Business.Benefit

    ''' <summary>
    ''' 給付管理票の作成対象者・作成済み情報の一覧を取得するビジネスロジッククラスです。
    ''' </summary>
    Public Class BenefitCreationInfoList

        ''' <summary>
        ''' サービス提供年月の給付管理票作成対象者の一覧を取得します。
        ''' </summary>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <param name="sortType">並び順（0:フリガナ 1:被保険者番号 2:保険者番号）</param>
        ''' <returns>作成対象者（BenefitCreationUser）のリスト</returns>
        Public Function GetCreationUserList(ByVal serviceMonth As String, ByVal sortType As Integer) As IList
            ' The DAO query runs inside the lambda with the connection that
            ' BusinessDataAccess.Read supplies. serviceMonth and sortType are passed through
            ' untouched.
            Return BusinessDataAccess.Read(Function(con) DAO.BenefitDAOFactory.GetBenefitCreationInfoDAO().FindCreationUser(con, serviceMonth, sortType))
        End Function

        ''' <summary>
        ''' 利用者のサービス提供年月の給付管理票の作成済み情報を、請求年月・請求年月順序番号の降順で取得します。
        ''' </summary>
        ''' <param name="user">利用者</param>
        ''' <param name="styleNo">様式番号</param>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <returns>作成済み情報（BenefitCreationInfo）のうち様式番号が一致するもののリスト</returns>
        Public Function GetCreationInfoList(ByVal user As User, ByVal styleNo As String, ByVal serviceMonth As String) As IList

            ' Reads every creation record for the user and month, whatever its style. Filtering by
            ' style number is done in memory below, and the DAO's order is kept.
            Dim infos As IList = BusinessDataAccess.Read(Function(con) DAO.BenefitDAOFactory.GetBenefitCreationInfoDAO().FindCreationInfo(con, user, serviceMonth))

            Dim result As IList = New ArrayList()
            For Each info As BenefitCreationInfo In infos
                ' The Shared String.Equals accepts Nothing: two Nothing values match, and Nothing
                ' never matches a non-empty style number.
                If String.Equals(info.GetStyleNo(), styleNo) Then
                    result.Add(info)
                End If
            Next

            Return result

        End Function

        ''' <summary>
        ''' 利用者のサービス提供年月の未送信（請求年月999999）の給付管理票の作成済み情報を取得します。
        ''' </summary>
        ''' <param name="user">利用者</param>
        ''' <param name="styleNo">様式番号</param>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <returns>未送信の作成済み情報（無い場合Nothing）</returns>
        Public Function GetUntransmissionCreationInfo(ByVal user As User, ByVal styleNo As String, ByVal serviceMonth As String) As BenefitCreationInfo

            ' Goes through GetCreationInfoList, so each call makes a fresh read. The first record
            ' in list order whose claim month is the unsent marker wins.
            For Each info As BenefitCreationInfo In Me.GetCreationInfoList(user, styleNo, serviceMonth)
                ' The marker is the "999999" constant that SaveStyle writes when it registers a
                ' new claim year.
                If info.GetClaimYmm().Equals(StyleBenefit.UntransmissionClaimMonth) Then
                    Return info
                End If
            Next

            ' Reached when no record has this style number, or when every matching record has a
            ' real claim month.
            Return Nothing

        End Function

    End Class

End Namespace
