Imports System.Data.OleDb
Imports Business.Ledger.MUser.TO

Namespace Business.Ledger.MUser

    ''' <summary>
    ''' 利用者台帳。呼出し毎に台帳から読み直した別オブジェクトを返す（呼出し側が性別・生年月日等を書き換えるため）。
    ''' </summary>
    Public Class UserLedger

        ''' <summary>
        ''' Created eagerly with the type; the class holds no per-call state, so callers can share
        ''' this one instance.
        ''' </summary>
        Private Shared singleton As New UserLedger

        Private Sub New()
        End Sub

        ''' <summary>UserLedger の Singleton インスタンスを取得する</summary>
        Public Shared Function GetInstance() As UserLedger
            Return singleton
        End Function

        ''' <summary>
        ''' 被保険者番号と保険者番号（8桁）で利用者を取得する。台帳に無い利用者は業務例外。
        ''' </summary>
        Public Function GetUser(ByVal insuredNo As String, ByVal insuranceNo As String) As User
            ' Each call runs FindUser on a connection from BusinessDataAccess.Read, so every call
            ' builds a new User; the second argument labels the lookup for that helper.
            Return BusinessDataAccess.Read(Function(conn) UserLedgerDAO.FindUser(conn, insuredNo, insuranceNo), "被保険者番号:" & insuredNo & " 保険者番号:" & insuranceNo)
        End Function

    End Class

    ''' <summary>
    ''' 利用者台帳（T2RYS01 資格, T2RYS03 要介護状態, T2RYS05 利用サービス, T2RYS06 公費, T2RYS08 住所地特例）の読み込み。
    ''' </summary>
    Friend NotInheritable Class UserLedgerDAO

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Reads five ledger tables in a fixed order: T2RYS01 first, because its DB_SEQ_BAN keys
        ''' the other four queries; then care states, service info, public expenses and
        ''' residence-exception rows fill the User's collections.
        ''' </summary>
        Friend Shared Function FindUser(ByVal conn As IDbConnection, ByVal insuredNo As String, ByVal insuranceNo As String) As User
            Dim user As User = Nothing
            Dim seqNo As Integer = 0
            ' 同じ被保険者の資格が複数あれば、通番の最も新しいものを使う
            LedgerDB.Read(conn, "SELECT DB_SEQ_BAN, DB_HHS_BAN, DB_PWI_BAN, DB_NAM_KNJ, DB_FGN_KNA, DB_BTH_YMD, DB_SEX_COD, DB_SHG_FLG " &
                                "FROM T2RYS01 WHERE DB_HHS_BAN = ? AND DB_PWI_BAN = ? ORDER BY DB_SEQ_BAN DESC ",
                          Sub(dr)
                              ' Rows arrive in descending DB_SEQ_BAN, so keeping only the first
                              ' gives the highest sequence number; later rows are read but
                              ' ignored. E.g. rows 12 and 7 for the same pair give seqNo 12.
                              If user IsNot Nothing Then Return
                              seqNo = Global.DAO.DBUtil.ToInt(dr("DB_SEQ_BAN"))
                              ' Any sex code other than "1", including an empty one, becomes
                              ' Female; lifeInsurance is set on the next line only for DB_SHG_FLG
                              ' "1".
                              user = New User(LedgerDB.Str(dr, "DB_HHS_BAN"), LedgerDB.Str(dr, "DB_PWI_BAN"), LedgerDB.Str(dr, "DB_NAM_KNJ"),
                                              LedgerDB.Str(dr, "DB_FGN_KNA"), LedgerDB.Str(dr, "DB_BTH_YMD"),
                                              If(LedgerDB.Str(dr, "DB_SEX_COD") = "1", User.Gender.Male, User.Gender.Female))
                              user.lifeInsurance = LedgerDB.Str(dr, "DB_SHG_FLG") = "1"
                          End Sub,
                          New OleDbParameter("DB_HHS_BAN", insuredNo), New OleDbParameter("DB_PWI_BAN", insuranceNo))
            ' With no T2RYS01 row for this insured and insurer pair, the lookup ends here, before
            ' any of the dependent queries run.
            If user Is Nothing Then
                Throw New Global.DAO.EntityNotFoundException("該当する利用者は存在しません。")
            End If

            ' Care states are appended in ascending validity start order; with no T2RYS03 rows
            ' nothing is added.
            LedgerDB.Read(conn, "SELECT DB_TKYSTA_YMD, DB_TKYEND_YMD, DB_YKGJTIKBN_COD FROM T2RYS03 WHERE DB_SEQ_BAN = ? ORDER BY DB_TKYSTA_YMD ",
                          Sub(dr) user.careStates.Add(New UserCareState(LedgerDB.Str(dr, "DB_TKYSTA_YMD"), LedgerDB.Str(dr, "DB_TKYEND_YMD"), LedgerDB.Str(dr, "DB_YKGJTIKBN_COD"))),
                          New OleDbParameter("DB_SEQ_BAN", seqNo))

            ' 利用サービス情報はログイン事業所との組を優先する
            Dim loginOffice As MOffice.TO.Office = MOffice.OfficeLedger.GetInstance().GetLoginOffice()
            ' With no login office the key is "", which matches only a service row whose office
            ' number is empty or NULL.
            Dim loginOfficeNo As String = If(loginOffice Is Nothing, "", loginOffice.GetOfficeNo())
            Dim serviceFound As Boolean = False
            LedgerDB.Read(conn, "SELECT DB_KYTCASJGS_BAN, DB_STR_YMD, DB_KYK_YMD FROM T2RYS05 WHERE DB_SEQ_BAN = ? ",
                          Sub(dr)
                              ' Each row overwrites userService until one whose office equals the
                              ' login office is seen; later rows are then skipped. With no match
                              ' the last row read is kept, and the query has no ORDER BY, so which
                              ' row that is depends on the database.
                              If serviceFound Then Return
                              user.userService = New UserService(LedgerDB.Str(dr, "DB_STR_YMD"), LedgerDB.Str(dr, "DB_KYK_YMD"))
                              serviceFound = LedgerDB.Str(dr, "DB_KYTCASJGS_BAN").Equals(loginOfficeNo)
                          End Sub,
                          New OleDbParameter("DB_SEQ_BAN", seqNo))

            ' Public expenses are added in ascending start-date order, one UserPublicExpense per
            ' row.
            LedgerDB.Read(conn, "SELECT DB_HBT_BAN, DB_FTS_BAN, DB_JKS_BAN, DB_KYF_PER, DB_HNFTN_GAK, DB_TKYSTA_YMD, DB_TKYEND_YMD " &
                                "FROM T2RYS06 WHERE DB_SEQ_BAN = ? ORDER BY DB_TKYSTA_YMD ",
                          Sub(dr) user.publicExpenses.Add(New UserPublicExpense(New Global.Business.Master.TO.PublicExpense(LedgerDB.Str(dr, "DB_HBT_BAN")),
                                                                                LedgerDB.Str(dr, "DB_FTS_BAN"), LedgerDB.Str(dr, "DB_JKS_BAN"),
                                                                                Global.DAO.DBUtil.ToInt(dr("DB_KYF_PER")), Global.DAO.DBUtil.ToInt(dr("DB_HNFTN_GAK")),
                                                                                LedgerDB.Str(dr, "DB_TKYSTA_YMD"), LedgerDB.Str(dr, "DB_TKYEND_YMD"))),
                          New OleDbParameter("DB_SEQ_BAN", seqNo))

            ' The correlated MAX subquery yields one insurer name per row even if T1HKN01 holds
            ' several rows for the number, and NULL, read as "", when it holds none.
            LedgerDB.Read(conn, "SELECT RYS8.DB_JSY_KBN, RYS8.DB_SSPWI_BAN, RYS8.DB_TKYSTA_YMM, RYS8.DB_TKYEND_YMM, " &
                                "(SELECT MAX(HKN.DB_PWI_KNJ) FROM T1HKN01 AS HKN WHERE HKN.DB_PWI_BAN = RYS8.DB_SSPWI_BAN) AS DB_PWI_KNJ " &
                                "FROM T2RYS08 AS RYS8 WHERE RYS8.DB_SEQ_BAN = ? ORDER BY RYS8.DB_TKYSTA_YMM ",
                          Sub(dr) user.jusyochiInfos.Add(New UserJusyochi(LedgerDB.Str(dr, "DB_JSY_KBN"), LedgerDB.Str(dr, "DB_SSPWI_BAN"), LedgerDB.Str(dr, "DB_PWI_KNJ"),
                                                                          LedgerDB.Str(dr, "DB_TKYSTA_YMM"), LedgerDB.Str(dr, "DB_TKYEND_YMM"))),
                          New OleDbParameter("RYS8.DB_SEQ_BAN", seqNo))
            Return user
        End Function

    End Class

End Namespace
