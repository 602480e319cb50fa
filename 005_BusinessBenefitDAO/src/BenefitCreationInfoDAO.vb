' Reads benefit-calculation data for the logged-in office through OLE DB. It covers three lookups:
' a per-insured-person checklist for one service month, the benefit records of one person for that
' month, and the most recent record that can be copied. Each public Find method follows the same
' path. A private Create...Sql method builds the query text with ? placeholders, a matching Set...
' method adds the parameters in placeholder order, and an Assemble... method maps each reader row
' to a transfer object. Every parameter set takes the office number from OfficeLedger's login
' office, so results depend on who is logged in. An OleDbException is logged with the failing SQL
' and rethrown as a DAOException carrying the EKD002 UI message.
Imports System.Data.OleDb
Imports System.Text
Imports Business.Benefit.TO
Imports Business.Ledger.MOffice
Imports Business.Ledger.MUser
Imports Util.Logger
Imports Util.Resource
Imports Util
Imports Business.Ledger.MUser.TO
Imports Business.Ledger.MOffice.TO
Imports DAO


''' <summary>
''' Holds no fields, so an instance carries no state between calls. The connection belongs to the
''' caller, and none of these methods opens or closes it.
''' </summary>
Public Class BenefitCreationInfoDAO

    Implements IBenefitCreationInfoDAO

    ''' <summary>
    ''' 第一表(給付費算定用被保険者情報チェックリスト)の一覧表示用
    ''' </summary>
    ''' <param name="con">コネクション</param>
    ''' <param name="serviceYmm">サービス提供月</param>
    ''' <param name="sortType">0:  カナ順　1:  被保険者番号順　2:  保険番号順</param>
    ''' <returns>List</returns>
    ''' <remarks>BenefitCreationInfoをリストで返す</remarks>
    Public Function FindCreationUser(ByRef con As IDbConnection, ByVal serviceYmm As String, ByVal sortType As Integer) As IList Implements IBenefitCreationInfoDAO.FindCreationUser

        ' Built outside the Try so that the catch block can pass the exact SQL text to the log.
        Dim sql As String = CreateFindUserSql(sortType)

        Try

            Dim command As IDbCommand = con.CreateCommand()
            command.CommandText = sql
            command.Connection = con
            ' OLE DB binds parameters by position, not by name, so SetFindUserParameters must add
            ' its values in the order the ? marks appear in the SQL.
            SetFindUserParameters(command, serviceYmm)

            Dim users As IList = New ArrayList()
            Dim dataReader As IDataReader = command.ExecuteReader()

            ' Each row becomes one BenefitCreationUser. When no rows match, an empty list is
            ' returned, not Nothing.
            While dataReader.Read()
                Dim cuser As BenefitCreationUser = AssembleCreationUser(dataReader)
                users.Add(cuser)
            End While

            ' An open reader ties up the connection for further commands, so it is closed before
            ' the list is handed back.
            dataReader.Close()

            Return users

        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, Nothing)
            ' Only OleDbException is logged and translated. Any other exception leaves the method
            ' unwrapped and unlogged.
            Throw New DAOException(
                 UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage, ex)
        End Try

    End Function

    ''' <summary>
    ''' 第二表(給付費算定一覧表)以降の一覧表示用
    ''' </summary>
    ''' <param name="con">コネクション</param>
    ''' <param name="user">対象ユーザー</param>
    ''' <param name="serviceYmm">サービス提供月</param>
    ''' <returns>List</returns>
    ''' <remarks>BenefitCreationInfoをリストで返す</remarks>
    Public Function FindCreationInfo(ByRef con As IDbConnection, ByVal user As User, ByVal serviceYmm As String) As IList Implements IBenefitCreationInfoDAO.FindCreationInfo

        ' Same flow as FindCreationUser, but narrowed to one person. Rows come back newest claim
        ' month first, then highest claim sequence within that month.
        Dim sql As String = CreateFindInfoSql()

        Try

            Dim command As IDbCommand = con.CreateCommand()
            command.CommandText = sql
            command.Connection = con
            ' Adds office, service month, both of the user's numbers and the fixed INF code, in
            ' that order.
            SetFindInfoParameters(command, user, serviceYmm)

            Dim infos As IList = New ArrayList()
            Dim dataReader As IDataReader = command.ExecuteReader()

            While dataReader.Read()
                Dim cinfo As BenefitCreationInfo = AssembleCreationInfo(dataReader)
                infos.Add(cinfo)
            End While

            dataReader.Close()

            Return infos

        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, Nothing)
            Throw New DAOException(
                 UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage, ex)
        End Try

    End Function

    ''' <summary>
    ''' コピーする給付費情報取得
    ''' </summary>
    ''' <param name="con">コネクション</param>
    ''' <param name="user">対象ユーザー</param>
    ''' <param name="identificationNo">識別番号</param>
    ''' <param name="serviceYmm">サービス提供月</param>
    ''' <returns>給付費情報</returns>
    ''' <remarks>コピーする給付費情報取得</remarks>
    Public Function FindCopySource(ByRef con As IDbConnection, ByVal user As User, ByVal identificationNo As String, ByVal serviceYmm As String) As BenefitCreationInfo Implements IBenefitCreationInfoDAO.FindCopySource

        ' Same build, bind and read steps as the other Find methods, but at most one object is
        ' produced.
        Dim sql As String = CreateFindCopySourceSql()

        Try
            Dim command As IDbCommand = con.CreateCommand()
            command.CommandText = sql
            command.Connection = con
            ' Binds office, person, the upper service-month limit, the identification number and
            ' the two fixed filter values, in placeholder order.
            SetFindCopySource(command, user, identificationNo, serviceYmm)

            Dim dataReader As IDataReader = command.ExecuteReader()

            Dim info As BenefitCreationInfo = Nothing
            ' The query sorts newest first, so only the first row is mapped and the loop exits at
            ' once. With no matching row, info stays Nothing and Nothing is returned.
            While dataReader.Read()
                info = AssembleCopyCreationInfo(dataReader)
                Exit While
            End While

            dataReader.Close()

            Return info

        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, Nothing)
            Throw New DAOException(
                 UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage, ex)
        End Try

    End Function

    ''' <summary>
    ''' 第一表用一覧取得SQL生成
    ''' </summary>
    ''' <returns>ユーザー情報取得SQL</returns>
    ''' <remarks>ユーザー情報取得SQL</remarks>
    Private Function CreateFindUserSql(ByVal sorttype As Integer) As String

        ' Builds one row per person from the RYS subquery. RYS is left-joined to two benefit
        ' subqueries, so a person without benefit data still appears with empty benefit columns.
        ' The three subqueries hold eleven ? marks in total, which SetFindUserParameters fills in
        ' the same order.
        Dim sql As New StringBuilder()
        sql.Append("SELECT ")
        sql.Append("	RYS.DB_HHS_BAN, ")
        sql.Append("	RYS.DB_PWI_BAN, ")
        sql.Append("    RYS.DB_FGN_KNA, ")
        sql.Append("    RYS.DB_NAM_KNJ, ")
        sql.Append("	MSS_KYU.DB_KKHMAKKBN_COD, ")
        ' The LEFT JOIN leaves MSS_KYU columns null when a person has no match. Testing its key
        ' for null therefore yields '0' for no record and '1' for a record present, which
        ' AssembleCreationUser turns into booleans.
        sql.Append("	IIF(ISNULL(MSS_KYU.DB_HHS_BAN) = TRUE, '0', '1') AS DB_KYUMAK_COD,  ")
        ' Same presence test, made against SSZ_KYU.
        sql.Append("	IIF(ISNULL(SSZ_KYU.DB_HHS_BAN) = TRUE, '0', '1') AS DB_KYUSED_COD,  ")
        sql.Append("	MSS_KYU.DB_YKGJTIKBN_COD, ")
        sql.Append("	MSS_KYU.DB_CCM_BAN, ")
        sql.Append("	MSS_KYU.DB_KHKGKI_SUU, ")
        sql.Append("	SSZ_KYU.DB_KHKGKI ")
        sql.Append("FROM ")
        ' Keeps people whose RYS3 validity period covers the service date and whose RYS5 row names
        ' the login office. DISTINCT collapses the duplicates that arise when one person has
        ' several matching RYS3 or RYS5 rows.
        sql.Append("    (SELECT DISTINCT ")
        sql.Append("        RYS1.DB_HHS_BAN, ")
        sql.Append("        RYS1.DB_PWI_BAN, ")
        sql.Append("        RYS1.DB_FGN_KNA, ")
        sql.Append("        RYS1.DB_NAM_KNJ  ")
        sql.Append("    FROM ")
        sql.Append("        T2RYS01 AS RYS1, ")
        sql.Append("        T2RYS03 AS RYS3, ")
        sql.Append("        T2RYS05 AS RYS5, ")
        sql.Append("        RYS1 INNER JOIN RYS3 ON ( RYS1.DB_SEQ_BAN = RYS3.DB_SEQ_BAN ), ")
        sql.Append("        RYS1 INNER JOIN RYS5 ON ( RYS1.DB_SEQ_BAN = RYS5.DB_SEQ_BAN )  ")
        sql.Append("    WHERE ")
        sql.Append("        RYS3.DB_TKYSTA_YMD        <= ?  ")
        sql.Append("        AND RYS3.DB_TKYEND_YMD    >= ?  ")
        sql.Append("        AND RYS5.DB_KYTCASJGS_BAN = ?   ")
        ' Rows whose kana equals this literal are dropped. The IS NULL branch keeps people with no
        ' kana, because a plain <> comparison with null is never true.
        sql.Append("        AND (RYS1.DB_FGN_KNA <> '○×△' OR RYS1.DB_FGN_KNA IS NULL) ")
        sql.Append("    ) AS RYS, ")
        ' Benefit records for the service month and office whose INF claim month equals the bound
        ' fixed value. KYU2, INF2 and KYU3 are tied by office, claim sequence and service month,
        ' and the WHERE clause also matches KYU3 to KYU2 by person.
        sql.Append("    (SELECT DISTINCT ")
        sql.Append("        KYU2.DB_KYTCASJGS_BAN, ")
        sql.Append("        KYU2.DB_SVSTSY_YMM, ")
        sql.Append("        KYU2.DB_HHS_BAN, ")
        sql.Append("        KYU2.DB_PWI_BAN, ")
        sql.Append("        KYU2.DB_KKHMAKKBN_COD, ")
        sql.Append("	KYU2.DB_YKGJTIKBN_COD, ")
        sql.Append("	KYU2.DB_CCM_BAN, ")
        sql.Append("	KYU3.DB_KHKGKI_SUU ")
        sql.Append("    FROM ")
        sql.Append("        T3KYU01 AS KYU2, ")
        sql.Append("        T3INF01 AS INF2, ")
        sql.Append("        T3KYU03 AS KYU3, ")
        sql.Append("        KYU2 INNER JOIN INF2 ON ( ")
        sql.Append("             KYU2.DB_KYTCASJGS_BAN = INF2.DB_JGS_BAN ")
        sql.Append("        AND  KYU2.DB_SKYYMMJUN_BAN = INF2.DB_SKYYMMJUN_BAN ")
        sql.Append("        AND  KYU2.DB_SVSTSY_YMM    = INF2.DB_TSY_YMM), ")
        sql.Append("        KYU3 INNER JOIN INF2 ON ( ")
        sql.Append("             KYU3.DB_KYTCASJGS_BAN = INF2.DB_JGS_BAN ")
        sql.Append("        AND  KYU3.DB_SVSTSY_YMM = INF2.DB_TSY_YMM ")
        sql.Append("        AND  KYU3.DB_SKYYMMJUN_BAN    = INF2.DB_SKYYMMJUN_BAN), ")
        sql.Append("        KYU2 INNER JOIN KYU3 ON ( ")
        sql.Append("             KYU2.DB_KYTCASJGS_BAN = KYU3.DB_KYTCASJGS_BAN ")
        sql.Append("        AND  KYU2.DB_SKYYMMJUN_BAN = KYU3.DB_SKYYMMJUN_BAN ")
        sql.Append("        AND  KYU2.DB_SVSTSY_YMM    = KYU3.DB_SVSTSY_YMM) ")
        sql.Append("    WHERE KYU2.DB_SVSTSY_YMM       = ? ")
        sql.Append("    AND   KYU2.DB_KYTCASJGS_BAN    = ? ")
        sql.Append("    AND   INF2.DB_SKY_YMM          = ? ")
        sql.Append("    AND   INF2.DB_KKNJHOSKB_BAN    = ? ")
        sql.Append("    AND   KYU3.DB_HHS_BAN = KYU2.DB_HHS_BAN ")
        sql.Append("    AND   KYU3.DB_PWI_BAN = KYU2.DB_PWI_BAN ")
        sql.Append("    ) AS MSS_KYU, ")
        ' Built like MSS_KYU, but compares the claim month with <>. Since both subqueries receive
        ' the same value, they split the records between them. Its amount column is renamed
        ' DB_KHKGKI so it does not clash with MSS_KYU's DB_KHKGKI_SUU.
        sql.Append("    (SELECT DISTINCT ")
        sql.Append("        KYUSSZ3.DB_KYTCASJGS_BAN, ")
        sql.Append("        KYUSSZ3.DB_SVSTSY_YMM, ")
        sql.Append("        KYUSSZ4.DB_KHKGKI_SUU AS DB_KHKGKI, ")
        sql.Append("        KYUSSZ3.DB_HHS_BAN, ")
        sql.Append("        KYUSSZ3.DB_PWI_BAN ")
        sql.Append("    FROM ")
        sql.Append("        T3KYU01 AS KYUSSZ3, ")
        sql.Append("        T3INF01 AS INFSSZ3, ")
        sql.Append("        T3KYU03 AS KYUSSZ4, ")
        sql.Append("        KYUSSZ3 INNER JOIN INFSSZ3 ON ( ")
        sql.Append("            KYUSSZ3.DB_KYTCASJGS_BAN = INFSSZ3.DB_JGS_BAN ")
        sql.Append("        AND KYUSSZ3.DB_SKYYMMJUN_BAN = INFSSZ3.DB_SKYYMMJUN_BAN ")
        sql.Append("        AND KYUSSZ3.DB_SVSTSY_YMM    = INFSSZ3.DB_TSY_YMM), ")
        sql.Append("        KYUSSZ4 INNER JOIN INFSSZ3 ON ( ")
        sql.Append("            KYUSSZ4.DB_KYTCASJGS_BAN = INFSSZ3.DB_JGS_BAN ")
        sql.Append("        AND KYUSSZ4.DB_SKYYMMJUN_BAN = INFSSZ3.DB_SKYYMMJUN_BAN ")
        sql.Append("        AND KYUSSZ4.DB_SVSTSY_YMM    = INFSSZ3.DB_TSY_YMM), ")
        sql.Append("        KYUSSZ4 INNER JOIN KYUSSZ3 ON ( ")
        sql.Append("            KYUSSZ4.DB_KYTCASJGS_BAN = KYUSSZ3.DB_KYTCASJGS_BAN ")
        sql.Append("        AND KYUSSZ4.DB_SKYYMMJUN_BAN = KYUSSZ3.DB_SKYYMMJUN_BAN ")
        sql.Append("        AND KYUSSZ4.DB_SVSTSY_YMM    = KYUSSZ3.DB_SVSTSY_YMM) ")
        sql.Append("    WHERE KYUSSZ3.DB_SVSTSY_YMM      = ?  ")
        sql.Append("    AND   KYUSSZ3.DB_KYTCASJGS_BAN   = ?  ")
        ' The only condition that differs from MSS_KYU.
        sql.Append("    AND   INFSSZ3.DB_SKY_YMM         <> ? ")
        sql.Append("    AND   INFSSZ3.DB_KKNJHOSKB_BAN   = ?  ")
        sql.Append("    AND   KYUSSZ4.DB_HHS_BAN = KYUSSZ3.DB_HHS_BAN ")
        sql.Append("    AND   KYUSSZ4.DB_PWI_BAN = KYUSSZ3.DB_PWI_BAN ")
        sql.Append("    ) AS SSZ_KYU, ")
        ' Both LEFT JOINs start from RYS on insured and insurance number, which keeps every RYS
        ' person. A person matching several rows in either subquery appears once per combination
        ' of matches.
        sql.Append("    RYS LEFT JOIN MSS_KYU ON ( ")
        sql.Append("             RYS.DB_HHS_BAN = MSS_KYU.DB_HHS_BAN ")
        sql.Append("        AND  RYS.DB_PWI_BAN = MSS_KYU.DB_PWI_BAN ), ")
        sql.Append("    RYS LEFT JOIN SSZ_KYU ON ( ")
        sql.Append("             RYS.DB_HHS_BAN = SSZ_KYU.DB_HHS_BAN ")
        sql.Append("        AND  RYS.DB_PWI_BAN = SSZ_KYU.DB_PWI_BAN )  ")
        sql.Append("ORDER BY ")
        ' Sort type 0 orders by kana, then insured number, then insurance number. Type 1 orders by
        ' insured then insurance number, and type 2 by insurance then insured number. For example,
        ' sortType 2 ends the query with ORDER BY RYS.DB_PWI_BAN, RYS.DB_HHS_BAN.
        If sorttype = 0 Then
            sql.Append("    RYS.DB_FGN_KNA, ")
            sql.Append("    RYS.DB_HHS_BAN, ")
            sql.Append("    RYS.DB_PWI_BAN ")
        ElseIf sorttype = 1 Then
            sql.Append("    RYS.DB_HHS_BAN, ")
            sql.Append("    RYS.DB_PWI_BAN ")
        ElseIf sorttype = 2 Then
            sql.Append("    RYS.DB_PWI_BAN, ")
            sql.Append("    RYS.DB_HHS_BAN ")
        End If


        Return sql.ToString()
    End Function


    ''' <summary>
    ''' 第二表～第七表用一覧取得SQL生成
    ''' </summary>
    ''' <returns>ユーザー情報取得SQL</returns>
    ''' <remarks>ユーザー情報取得SQL</remarks>
    Private Function CreateFindInfoSql() As String

        ' Selects every benefit record of one person, office and service month, joined to its INF
        ' row by office, service month and claim sequence. The five ? marks are filled by
        ' SetFindInfoParameters.
        Dim sql As New StringBuilder()
        sql.Append("SELECT ")
        sql.Append("    KYU.DB_KYTCASJGS_BAN, ")
        sql.Append("    KYU.DB_SVSTSY_YMM, ")
        sql.Append("    KYU.DB_SKYYMMJUN_BAN, ")
        sql.Append("    KYU.DB_YSK_BAN, ")
        sql.Append("    KYU.DB_HHS_BAN, ")
        sql.Append("    KYU.DB_PWI_BAN, ")
        sql.Append("    KYU.DB_KKHMAKKBN_COD, ")
        sql.Append("    INF.DB_SKY_YMM  ")
        sql.Append("FROM ")
        sql.Append("    T3KYU01 AS KYU, ")
        sql.Append("    T3INF01 AS INF, ")
        sql.Append("    KYU INNER JOIN INF ON (KYU.DB_KYTCASJGS_BAN = INF.DB_JGS_BAN ")
        sql.Append("        AND KYU.DB_SVSTSY_YMM    = INF.DB_TSY_YMM ")
        sql.Append("        AND KYU.DB_SKYYMMJUN_BAN = INF.DB_SKYYMMJUN_BAN) ")
        sql.Append("WHERE ")
        sql.Append("    KYU.DB_KYTCASJGS_BAN     = ? ")
        sql.Append("    AND KYU.DB_SVSTSY_YMM    = ? ")
        sql.Append("    AND KYU.DB_HHS_BAN       = ? ")
        sql.Append("    AND KYU.DB_PWI_BAN       = ? ")
        sql.Append("    AND INF.DB_KKNJHOSKB_BAN = ? ")
        sql.Append("ORDER BY ")
        ' Newest claim month first, and for equal months the higher sequence number first.
        sql.Append("    INF.DB_SKY_YMM       DESC, ")
        sql.Append("    KYU.DB_SKYYMMJUN_BAN DESC ")

        Return sql.ToString()

    End Function

    ''' <summary>
    ''' コピーする給付費情報取得SQL生成
    ''' </summary>
    ''' <returns>コピーする給付費情報取得SQL</returns>
    ''' <remarks>コピーする給付費情報取得SQL</remarks>
    Private Function CreateFindCopySourceSql() As String

        Dim sql As New StringBuilder()

        ' Finds benefit records of one person that can be copied. KKS links each record's style
        ' number to an identification number whose validity range covers the record's service
        ' month, and SKY supplies the claim month.
        sql.Append("SELECT ")
        sql.Append("	KYU.DB_KYTCASJGS_BAN, ")
        sql.Append("	KYU.DB_SVSTSY_YMM, ")
        sql.Append("	KYU.DB_SKYYMMJUN_BAN, ")
        sql.Append("	KYU.DB_YSK_BAN,	 ")
        sql.Append("	KYU.DB_HHS_BAN,	 ")
        sql.Append("	KYU.DB_PWI_BAN,	 ")
        sql.Append("    KYU.DB_KKHMAKKBN_COD, ")
        sql.Append("	SKY.DB_SKY_YMM,	 ")
        sql.Append("	KKS.DB_SKB_BAN   ")
        sql.Append("FROM ")
        sql.Append("	T3INF01 AS SKY, ")
        sql.Append("	T3KYU01 AS KYU, ")
        sql.Append("	T0SKB01 AS KKS, ")
        ' Both range bounds are inclusive, so a service month equal to the KKS start or end still
        ' joins.
        sql.Append("	KYU INNER JOIN KKS ON( KYU.DB_YSK_BAN = KKS.DB_YSK_BAN ")
        sql.Append("		AND KYU.DB_SVSTSY_YMM >= KKS.DB_TKYSTA_YMM ")
        sql.Append("		AND KYU.DB_SVSTSY_YMM <= KKS.DB_TKYEND_YMM ")
        sql.Append("	), ")
        sql.Append("	KYU INNER JOIN SKY ON( KYU.DB_KYTCASJGS_BAN = SKY.DB_JGS_BAN ")
        sql.Append("	AND KYU.DB_SKYYMMJUN_BAN = SKY.DB_SKYYMMJUN_BAN ")
        sql.Append("	AND KYU.DB_SVSTSY_YMM = SKY.DB_TSY_YMM ")
        sql.Append("	) ")
        sql.Append("WHERE ")
        sql.Append("	KYU.DB_KYTCASJGS_BAN = ?  ")
        sql.Append("	AND KYU.DB_HHS_BAN = ? ")
        sql.Append("	AND KYU.DB_PWI_BAN = ? ")
        ' Only an upper bound is set, so records for the given month and any earlier month
        ' qualify. Records with making code '3' are excluded, and so are those whose claim month
        ' equals the bound fixed value.
        sql.Append("	AND KYU.DB_SVSTSY_YMM <= ? ")
        sql.Append("	AND KYU.DB_KKHMAKKBN_COD <> '3' ")
        sql.Append("	AND KKS.DB_SKB_BAN = ? ")
        sql.Append("	AND SKY.DB_KKNJHOSKB_BAN = ? ")
        sql.Append("	AND SKY.DB_SKY_YMM <> ? ")
        sql.Append("ORDER BY ")
        ' Sorted so the latest service month, then the highest claim sequence, is read first. For
        ' example, if records for the given month and one month earlier both pass the filters, the
        ' given month's record is returned.
        sql.Append("	KYU.DB_SVSTSY_YMM DESC, ")
        sql.Append("	KYU.DB_SKYYMMJUN_BAN DESC ")

        Return sql.ToString()

    End Function

    ''' <summary>
    ''' 第一表用一覧取得パラメータバインド
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="serviceMonth">サービス提供月</param>
    Private Sub SetFindUserParameters(ByRef command As IDbCommand, ByVal serviceMonth As String)
        ' The service month passes through DateUtil conversions to get the date compared with the
        ' RYS3 validity columns. Binding the same value as start and end bound makes a row match
        ' when its period includes that date.
        Dim validDate As String = DateUtil.ToDominicalDate(DateUtil.ToJapaneseMonth(serviceMonth), False)
        ' Office number of the logged-in office; it is bound three times, once per subquery.
        Dim office As Office = OfficeLedger.GetInstance().GetLoginOffice()
        ' The names here are for reading only. OLE DB matches parameters by position, so this
        ' sequence must mirror the ? order in CreateFindUserSql: three for RYS, four for MSS_KYU,
        ' four for SSZ_KYU.
        command.Parameters.Add(New OleDbParameter("RYS3.DB_TKYSTA_YMD", validDate))
        command.Parameters.Add(New OleDbParameter("RYS3.DB_TKYEND_YMD", validDate))
        command.Parameters.Add(New OleDbParameter("RYS5.DB_KYTCASJGS_BAN", office.GetOfficeNo()))
        command.Parameters.Add(New OleDbParameter("KYU2.DB_SVSTSY_YMM", serviceMonth))
        command.Parameters.Add(New OleDbParameter("KYU2.DB_KYTCASJGS_BAN", office.GetOfficeNo()))
        ' The same fixed claim-month value goes to MSS_KYU, compared with =, and to SSZ_KYU,
        ' compared with <>. This is what keeps the two subqueries disjoint.
        command.Parameters.Add(New OleDbParameter("INF2.DB_SKY_YMM", "999999"))
        command.Parameters.Add(New OleDbParameter("INF2.DB_KKNJHOSKB_BAN", "8121"))
        command.Parameters.Add(New OleDbParameter("KYUSSZ3.DB_SVSTSY_YMM", serviceMonth))
        command.Parameters.Add(New OleDbParameter("KYUSSZ3.DB_KYTCASJGS_BAN", office.GetOfficeNo()))
        command.Parameters.Add(New OleDbParameter("INFSSZ3.DB_SKY_YMM", "999999"))
        command.Parameters.Add(New OleDbParameter("INFSSZ3.DB_KKNJHOSKB_BAN", "8121"))
    End Sub

    ''' <summary>
    ''' 第二表～第七表用一覧取得パラメータバインド
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="user">対象ユーザー</param>
    ''' <param name="serviceYmm">サービス提供月</param>
    Private Sub SetFindInfoParameters(ByRef command As IDbCommand, ByVal user As Business.Ledger.MUser.TO.User, ByVal serviceYmm As String)

        ' Order follows CreateFindInfoSql: office, service month, insured number, insurance
        ' number, then the fixed INF code.
        Dim office As Office = OfficeLedger.GetInstance().GetLoginOffice()
        command.Parameters.Add(New OleDbParameter("KYU.DB_KYTCASJGS_BAN", office.GetOfficeNo()))
        command.Parameters.Add(New OleDbParameter("KYU.DB_SVSTSY_YMM", serviceYmm))
        command.Parameters.Add(New OleDbParameter("KYU.DB_HHS_BAN", user.GetInsuredNo()))
        command.Parameters.Add(New OleDbParameter("KYU.DB_PWI_BAN", user.GetInsuranceNo()))
        command.Parameters.Add(New OleDbParameter("INF.DB_KKNJHOSKB_BAN", "8121"))

    End Sub


    ''' <summary>
    ''' コピーする給付費情報取得パラメータバインド
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="user">対象ユーザー</param>
    ''' <param name="identificationNo">識別番号</param>
    ''' <param name="serviceYmm">サービス提供月</param>
    ''' <remarks>コピーする給付費情報取得パラメータバインド</remarks>
    Private Sub SetFindCopySource(ByRef command As IDbCommand, ByVal user As Business.Ledger.MUser.TO.User, ByVal identificationNo As String, ByVal serviceYmm As String)

        ' Order follows CreateFindCopySourceSql. That is office, insured number, insurance number,
        ' service-month upper bound and identification number, then the fixed SKY code and the
        ' excluded claim month.
        Dim office As Office = OfficeLedger.GetInstance().GetLoginOffice()
        command.Parameters.Add(New OleDbParameter("KYU.DB_KYTCASJGS_BAN", office.GetOfficeNo()))
        command.Parameters.Add(New OleDbParameter("KYU.DB_HHS_BAN", user.GetInsuredNo()))
        command.Parameters.Add(New OleDbParameter("KYU.DB_PWI_BAN", user.GetInsuranceNo()))
        command.Parameters.Add(New OleDbParameter("KYU.DB_SVSTSY_YMM", serviceYmm))
        command.Parameters.Add(New OleDbParameter("KKS.DB_SKB_BAN", identificationNo))
        command.Parameters.Add(New OleDbParameter("SKY.DB_KKNJHOSKB_BAN", "8121"))
        command.Parameters.Add(New OleDbParameter("SKY.DB_SKY_YMM", "999999"))

    End Sub


    ''' <summary>
    ''' 第一表用被保険者情報取得マッピング
    ''' </summary>
    ''' <param name="dataReader">データリーダー</param>
    ''' <returns>ユーザー情報</returns>
    Private Function AssembleCreationUser(ByVal dataReader As IDataReader) As BenefitCreationUser

        ' Numbers and names come straight from RYS. Benefit-side columns arrive null for people
        ' without a matching record and pass through DBUtil.ToStr or DBUtil.ToInt.
        Dim result As New BenefitCreationUser()
        result.SetInsuredNo(DBUtil.ToStr(dataReader.Item("DB_HHS_BAN")))
        result.SetInsuranceNo(DBUtil.ToStr(dataReader.Item("DB_PWI_BAN")))
        result.SetName(DBUtil.ToStr(dataReader.Item("DB_NAM_KNJ")))
        result.SetHurigana(DBUtil.ToStr(dataReader.Item("DB_FGN_KNA")))
        result.SetUntransmittedBenefitMakingDivision(DBUtil.ToStr(dataReader.Item("DB_KKHMAKKBN_COD")))
        ' The '0' or '1' flags built by IIF in the SQL become booleans here, true only for '1'.
        result.SetUntransmittedDataBenefit(DBUtil.ToStr(dataReader.Item("DB_KYUMAK_COD")).Equals("1"))
        result.SetTransmittedDataBenefit(DBUtil.ToStr(dataReader.Item("DB_KYUSED_COD")).Equals("1"))
        result.SetYkgjtikbnCd(DBUtil.ToStr(dataReader.Item("DB_YKGJTIKBN_COD")))
        result.SetCcmBan(DBUtil.ToStr(dataReader.Item("DB_CCM_BAN")))
        ' DB_KHKGKI_SUU comes from MSS_KYU, and DB_KHKGKI is SSZ_KYU's renamed amount column.
        result.SetKhkgkiSuu(DBUtil.ToInt(dataReader.Item("DB_KHKGKI_SUU")))
        result.SetKhkgki(DBUtil.ToInt(dataReader.Item("DB_KHKGKI")))

        Return result

    End Function


    ''' <summary>
    ''' 第二表～第七表用給付費情報取得マッピング
    ''' </summary>
    ''' <param name="dataReader">データリーダー</param>
    ''' <returns>給付費情報</returns>
    Private Function AssembleCreationInfo(ByVal dataReader As IDataReader) As BenefitCreationInfo

        ' DB_SVSTSY_YMM is stored through SetServiceYmd. Style number, making code and claim
        ' sequence are passed as raw reader values without DBUtil conversion.
        Dim result As New BenefitCreationInfo()
        result.SetServiceYmd(DBUtil.ToStr(dataReader.Item("DB_SVSTSY_YMM")))
        result.SetClaimYmm(DBUtil.ToStr(dataReader.Item("DB_SKY_YMM")))
        result.SetStyleNo(dataReader.Item("DB_YSK_BAN"))
        result.SetMakingDivisionCode(dataReader.Item("DB_KKHMAKKBN_COD"))
        result.SetClaimYmmSeqNo(dataReader.Item("DB_SKYYMMJUN_BAN"))
        Return result

    End Function


    ''' <summary>
    ''' コピーする給付費情報取得マッピング
    ''' </summary>
    ''' <param name="dataReader">データリーダー</param>
    ''' <returns>給付費情報</returns>
    ''' <remarks>コピーする給付費情報取得マッピング</remarks>
    Private Function AssembleCopyCreationInfo(ByVal dataReader As IDataReader) As BenefitCreationInfo

        ' Maps the same five columns in the same way as AssembleCreationInfo.
        Dim result As New BenefitCreationInfo()
        result.SetServiceYmd(DBUtil.ToStr(dataReader.Item("DB_SVSTSY_YMM")))
        result.SetClaimYmm(DBUtil.ToStr(dataReader.Item("DB_SKY_YMM")))
        result.SetStyleNo(dataReader.Item("DB_YSK_BAN"))
        result.SetMakingDivisionCode(dataReader.Item("DB_KKHMAKKBN_COD"))
        result.SetClaimYmmSeqNo(dataReader.Item("DB_SKYYMMJUN_BAN"))
        Return result

    End Function

    ''' <summary>
    ''' 基本情報給付費情報取得マッピング
    ''' </summary>
    ''' <param name="dataReader">データリーダー</param>
    ''' <returns>基本情報給付費情報</returns>
    Private Function AssembleCreationBasicInfo(ByVal dataReader As IDataReader) As BenefitBasicInfo

        ' Resolves the User through UserLedger from the row's insured and insurance numbers. The
        ' reader must also supply DB_SVSTKY_YMM, DB_SVSTSY_YMM and DB_YSK_BAN.
        Dim user As User = UserLedger.GetInstance().GetUser(DBUtil.ToStr(dataReader.Item("DB_HHS_BAN")), DBUtil.ToStr(dataReader.Item("DB_PWI_BAN")))
        Dim result As New BenefitBasicInfo(user, DBUtil.ToStr(dataReader.Item("DB_SVSTKY_YMM")))

        result.SetServiceMonth(DBUtil.ToStr(dataReader.Item("DB_SVSTSY_YMM")))
        result.SetStyleNo(dataReader.Item("DB_YSK_BAN"))

        Return result

    End Function

End Class
