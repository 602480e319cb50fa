' Finds the insured persons to process for a service month and builds an InvoiceSevenCreationUser
' for each one. FindCreationUser2 gets its SQL from CreateFindUserSql2, whose text depends on the
' service-kind code. It binds twelve positional values through SetFindUserParameters, then turns
' each result row into a TO through AssembleCreationUser. The office number comes from the login
' office held by OfficeLedger, and each row's user and care state come from UserLedger, so both
' ledgers are consulted during the search. Database errors are logged and rethrown as
' DAOException.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Text
Imports Business.Common
Imports Business.Benefit.TO
Imports Business.Ledger.MOffice
Imports Business.Ledger.MOffice.TO
Imports Business.Ledger.MUser
Imports Business.Ledger.MUser.TO
Imports Util
Imports Util.DateUtil
Imports Util.Resource
Imports Util.Logger
Imports DAO

''' <summary>
''' 給付管理機能（請求管理票7更新処理）の認定情報データアクセスオブジェクトクラスです。
''' </summary>
Public Class InvoiceSevenCreationInfoDAO
    Implements IInvoiceSevenCreationInfoDAO

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' 処理対象とする被保険者情報を表示対象者検索より探し出します。
    ''' </summary>
    ''' <param name="con">コネクション情報</param>
    ''' <param name="serviceMonth">処理年月</param>
    ''' <param name="code">保険給付取扱い区分コード</param>
    ''' <returns>対象者一覧を含むリスト</returns>
    Public Function FindCreationUser2(ByRef con As IDbConnection, _
                                      ByVal serviceMonth As String, _
                                      ByVal code As String, _
                                      ByVal serviceKindCode As String) As IList Implements DAO.IInvoiceSevenCreationInfoDAO.FindCreationUser2
        Dim userList As IList
        Dim sql As String
        Dim command As System.Data.IDbCommand
        Dim reader As System.Data.IDataReader
        Dim creationUser As InvoiceSevenCreationUser

        '一覧生成用TO格納配列の初期化
        userList = New ArrayList()

        ' SQL生成
        sql = CreateFindUserSql2(serviceKindCode)

        ' Rows arrive sorted by DB_HHS_BAN and then DB_PWI_BAN, and the list keeps that order. A
        ' search with no matches returns an empty list, not Nothing.
        Try
            ' コマンド生成
            command = con.CreateCommand()
            command.CommandText = sql
            command.Connection = con

            ' パラメタ設定
            SetFindUserParameters(command, serviceMonth, code)
            ' データの取得
            reader = command.ExecuteReader()
            ' Each row triggers its own ledger lookup inside AssembleCreationUser while the reader
            ' is still open.
            While reader.Read()
                '読み込み結果をTOに設定し直し
                creationUser = AssembleCreationUser(reader, serviceMonth)
                userList.Add(creationUser)
            End While
            reader.Close()
            FindCreationUser2 = userList
        Catch ex As OleDbException

            ' SQL実行例外処理
            Call LogUtil.WriteLog(ex, sql, Nothing)
            ' Only OleDbException is wrapped. Any other exception, including one from the ledger
            ' lookups while rows are assembled, reaches the caller unchanged.
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)

        End Try

    End Function

    ''' <summary>
    ''' 処理対象とする被保険者情報を表示対象者検索より探し出す際のSQL文を生成します。
    ''' </summary>
    ''' <param name="serviceKindCode">事業区分</param>
    ''' <returns>SQL文</returns>
    Private Function CreateFindUserSql2(ByVal serviceKindCode As String) As String
        ' Three derived tables are combined. RYS lists persons whose T2RYS03 period covers the
        ' bound date, whose T2RYS05 row has DB_Y07TSY_FLG '1' for the office, and whose
        ' DB_YKGJTIKBN_COD differs from the given code. KYU supplies care manager numbers from
        ' T3KYU01 for the month. YO7 lists persons with a T3KHN01 record whose DB_YSK_BAN is 12 or
        ' 24.
        Dim sql As StringBuilder = New StringBuilder()

        sql.Append("SELECT ")
        sql.Append("	RYS.DB_HHS_BAN, ")
        sql.Append("	RYS.DB_PWI_BAN, ")
        sql.Append("    RYS.DB_NAM_KNJ, ")
        sql.Append("    KYU.DB_YKGJTIKBN_COD, ")
        sql.Append("    KYU.DB_CCM_BAN,  ")
        sql.Append("    KYU.DB_CSTCCM_BAN  ")
        sql.Append("FROM ")
        sql.Append("    (SELECT DISTINCT ")
        sql.Append("        RYS1.DB_HHS_BAN, ")
        sql.Append("        RYS1.DB_PWI_BAN, ")
        sql.Append("        RYS1.DB_NAM_KNJ  ")
        sql.Append("    FROM ")
        sql.Append("        T2RYS01 AS RYS1, ")
        sql.Append("        T2RYS03 AS RYS3, ")
        sql.Append("        T2RYS05 AS RYS5, ")
        sql.Append("        RYS1 INNER JOIN RYS3 ON ( RYS1.DB_SEQ_BAN = RYS3.DB_SEQ_BAN ), ")
        sql.Append("        RYS1 INNER JOIN RYS5 ON ( RYS1.DB_SEQ_BAN = RYS5.DB_SEQ_BAN )  ")
        sql.Append("    WHERE RYS3.DB_TKYSTA_YMD    <= ?  ")
        sql.Append("    AND   RYS3.DB_TKYEND_YMD    >= ?  ")
        sql.Append("    AND   RYS5.DB_Y07TSY_FLG    = '1' ")
        sql.Append("    AND   RYS5.DB_KYTCASJGS_BAN = ?   ")
        sql.Append("    AND   RYS3.DB_YKGJTIKBN_COD <> ? ")
        ' Only the exact string "43" selects DB_KYTSVPMAK_KBN '1'; any other value, Nothing
        ' included, selects '3'. For example, "43" gives '1' and "44" gives '3'.
        If serviceKindCode = "43" Then
            sql.Append("    AND   RYS5.DB_KYTSVPMAK_KBN = '1' ")
        Else
            sql.Append("    AND   RYS5.DB_KYTSVPMAK_KBN = '3' ")
        End If
        sql.Append("    ) AS RYS, ")
        sql.Append("    (SELECT DISTINCT ")
        sql.Append("        KYU1.DB_HHS_BAN, ")
        sql.Append("        KYU1.DB_PWI_BAN, ")
        sql.Append("        KYU1.DB_YKGJTIKBN_COD, ")
        sql.Append("        KYU1.DB_CCM_BAN,  ")
        sql.Append("        KYU1.DB_CSTCCM_BAN  ")
        sql.Append("    FROM ")
        sql.Append("        T3KYU01 AS KYU1, ")
        sql.Append("        T3INF01 AS INF1, ")
        sql.Append("        KYU1 INNER JOIN INF1 ON ( ")
        sql.Append("             KYU1.DB_KYTCASJGS_BAN = INF1.DB_JGS_BAN ")
        sql.Append("        AND  KYU1.DB_SKYYMMJUN_BAN = INF1.DB_SKYYMMJUN_BAN ")
        sql.Append("        AND  KYU1.DB_SVSTSY_YMM    = INF1.DB_TSY_YMM) ")
        sql.Append("    WHERE KYU1.DB_SVSTSY_YMM       = ? ")
        sql.Append("    AND   KYU1.DB_KYTCASJGS_BAN    = ? ")
        sql.Append("    AND   INF1.DB_SKY_YMM          = ? ")
        sql.Append("    AND   INF1.DB_KKNJHOSKB_BAN    = ? ")
        sql.Append("    ) AS KYU, ")
        sql.Append("    (SELECT DISTINCT ")
        sql.Append("        SVS2.DB_HHS_BAN, ")
        sql.Append("        SVS2.DB_PWI_BAN ")
        sql.Append("    FROM ")
        sql.Append("        T3KHN01 AS SVS2, ")
        sql.Append("        T3INF01 AS INF2, ")
        sql.Append("        SVS2 INNER JOIN INF2 ON ( ")
        sql.Append("             SVS2.DB_JGS_BAN       = INF2.DB_JGS_BAN ")
        sql.Append("        AND  SVS2.DB_SKYYMMJUN_BAN = INF2.DB_SKYYMMJUN_BAN ")
        sql.Append("        AND  SVS2.DB_SVSTKY_YMM    = INF2.DB_TSY_YMM) ")
        sql.Append("    WHERE SVS2.DB_SVSTKY_YMM       = ? ")
        sql.Append("    AND   SVS2.DB_JGS_BAN          = ? ")
        sql.Append("    AND   INF2.DB_SKY_YMM          = ? ")
        sql.Append("    AND   INF2.DB_KKNJHOSKB_BAN    = ? ")
        sql.Append("    AND SVS2.DB_YSK_BAN IN ('12','24') ")
        sql.Append("    ) AS YO7, ")
        ' KYU is left-joined, so a person with no matching T3KYU01 row still appears, with null
        ' manager columns.
        sql.Append("    RYS LEFT JOIN KYU ON ( ")
        sql.Append("             RYS.DB_HHS_BAN = KYU.DB_HHS_BAN ")
        sql.Append("        AND  RYS.DB_PWI_BAN = KYU.DB_PWI_BAN ), ")
        sql.Append("    RYS LEFT JOIN YO7 ON ( ")
        sql.Append("             RYS.DB_HHS_BAN = YO7.DB_HHS_BAN ")
        sql.Append("        AND  RYS.DB_PWI_BAN = YO7.DB_PWI_BAN )  ")
        ' Keeping only rows where YO7 found no match drops every person who already has a
        ' DB_YSK_BAN 12 or 24 record for this month and office.
        sql.Append("WHERE YO7.DB_HHS_BAN IS NULL ")
        sql.Append("ORDER BY ")
        sql.Append("    RYS.DB_HHS_BAN, ")
        sql.Append("    RYS.DB_PWI_BAN ")

        Return sql.ToString()

    End Function

    '処理対象とする被保険者情報を表示対象者検索より探し出す際のパラメータ設定処理を行います。
    Private Sub SetFindUserParameters(ByRef command As System.Data.IDbCommand, _
                                      ByVal serviceMonth As String, _
                                      ByVal code As String)

        Dim currentDate As String
        Dim loginOffice As Office

        ' The same converted date is bound to both period bounds, so a T2RYS03 row qualifies when
        ' DB_TKYSTA_YMD <= date <= DB_TKYEND_YMD.
        currentDate = DateUtil.ToDominicalDate(DateUtil.ToJapaneseMonth(serviceMonth), False)
        ' The office number comes from the login office, not from an argument, and is bound three
        ' times, once for each derived table.
        loginOffice = OfficeLedger.GetInstance().GetLoginOffice()

        ' Parameters are added strictly in placeholder order: four for RYS, four for KYU, then
        ' four for YO7. OLE DB ignores the names when matching, so reordering these lines would
        ' shift every value.
        command.Parameters.Add(New OleDbParameter("RYS3.DB_TKYSTA_YMD", _
                                           currentDate))
        command.Parameters.Add(New OleDbParameter("RYS3.DB_TKYEND_YMD", _
                                           currentDate))
        command.Parameters.Add(New OleDbParameter("RYS5.DB_KYTCASJGS_BAN", _
                                           loginOffice.GetOfficeNo()))
        command.Parameters.Add(New OleDbParameter("RYS3.DB_YKGJTIKBN_COD", _
                                            code))
        command.Parameters.Add(New OleDbParameter("KYU1.DB_SVSTSY_YMM", _
                                                  serviceMonth))
        command.Parameters.Add(New OleDbParameter("KYU1.DB_KYTCASJGS_BAN", _
                                                  loginOffice.GetOfficeNo()))
        ' Fixed literals are bound for the INF1 filters here and for the INF2 filters below; the
        ' two DB_KKNJHOSKB_BAN values differ between KYU and YO7.
        command.Parameters.Add(New OleDbParameter("INF1.DB_SKY_YMM", _
                                                  "999999"))
        command.Parameters.Add(New OleDbParameter("INF1.DB_KKNJHOSKB_BAN", _
                                                  "8121"))
        command.Parameters.Add(New OleDbParameter("SVS2.DB_SVSTKY_YMM", _
                                                  serviceMonth))
        command.Parameters.Add(New OleDbParameter("SVS2.DB_JGS_BAN", _
                                                  loginOffice.GetOfficeNo()))
        command.Parameters.Add(New OleDbParameter("INF2.DB_SKY_YMM", _
                                                  "999999"))
        command.Parameters.Add(New OleDbParameter("INF2.DB_KKNJHOSKB_BAN ", _
                                                  "7111"))

    End Sub

    ''' <summary>
    ''' 処理対象とする被保険者情報を検索し、データをデータリーダーから取得します。
    ''' </summary>
    ''' <param name="dataReader">検索結果のDataReader</param>
    ''' <param name="serviceMonth">処理年月</param>
    ''' <returns>請求管理票7作成用被保険者TO</returns>
    Private Function AssembleCreationUser(ByVal dataReader As IDataReader, _
                                          ByVal serviceMonth As String) As InvoiceSevenCreationUser
        Dim ledgerUser As User
        Dim creationUser As InvoiceSevenCreationUser
        Dim careState As UserCareState

        ' The TO wraps the ledger's User found by DB_HHS_BAN and DB_PWI_BAN, rather than the name
        ' column returned by the query.
        ledgerUser = UserLedger.GetInstance().GetUser(DBUtil.ToStr(dataReader("DB_HHS_BAN")), _
                                                      DBUtil.ToStr(dataReader("DB_PWI_BAN")))
        creationUser = New InvoiceSevenCreationUser(ledgerUser)
        '担当介護支援専門員番号
        creationUser.SetChargeCareManagerNumber(DBUtil.ToStr(dataReader("DB_CCM_BAN")))

        ' The care state comes from the ledger as of the end of serviceMonth, not from the
        ' DB_YKGJTIKBN_COD value in the row.
        careState = ledgerUser.GetUserCareStateByEndOfMonth(serviceMonth)

        '要支援要介護度区分コード

        creationUser.SetCareStateCodeToCareStateKaindCode(careState.GetCareStateCode(), 1)
        Return creationUser

    End Function

End Class
