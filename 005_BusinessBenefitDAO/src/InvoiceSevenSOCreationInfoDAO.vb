' Reads and updates care-benefit invoice data for one service month over OLE DB, and returns each
' query's rows as an ArrayList of transfer objects. Each public method follows the same path: a
' private Create...Sql method builds the statement text, a matching Set...Parameters method adds
' the positional values, and the reader loop passes each row to an Assemble... method. Any
' OleDbException is logged with the SQL and rethrown as a DAOException carrying message EKD002.
' Callers own the connection or transaction. Parameter setup reads the login office from
' OfficeLedger, and row assembly reads users from UserLedger, so the results depend on both
' ledgers.
Imports System
Imports System.Collections
Imports System.Data
Imports System.Data.OleDb
Imports System.Text
Imports DAO
Imports Business.Benefit.TO
Imports Business.Master.TO
Imports Business.Ledger.MUser.TO
Imports Business.Ledger.MUser
Imports Business.Ledger.MOffice
Imports Business.Ledger.MOffice.TO
Imports Util
Imports Util.Logger
Imports Util.Resource

''' <summary>
''' 給付費請求修正連絡DAOクラス
''' </summary>
''' <remarks></remarks>
Public Class InvoiceSevenSOCreationInfoDAO
    Implements IInvoiceSevenSOCreationInfoDAO

    ''' <summary>シングルトンインスタンス</summary>
    Private Shared singleton As InvoiceSevenSOCreationInfoDAO = New InvoiceSevenSOCreationInfoDAO

    ''' <summary>
    ''' 唯一のインスタンスを返します。
    ''' </summary>
    ''' <returns>唯一のインスタンス</returns>
    ''' <remarks></remarks>
    Public Shared Function GetInstance() As InvoiceSevenSOCreationInfoDAO
        ' The instance is created once, when the shared field is initialised. The class has no
        ' instance fields, so this one object can serve every call.
        Return singleton
    End Function

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' 一覧表画面に表示するデータの作成対象者を取得します。
    ''' </summary>
    ''' <param name="con">DBコネクション</param>
    ''' <param name="serviceMonth">サービス提供年月 (ex."YYYYMM")</param>
    ''' <returns>処理対象ユーザ</returns>
    ''' <remarks></remarks>
    Public Function FindCreationUser(ByRef con As IDbConnection, ByVal serviceMonth As String) As IList Implements IInvoiceSevenSOCreationInfoDAO.FindCreationUser
        ' The SQL text depends on serviceMonth because the care-state code list in its WHERE
        ' clause changes at the 202103 cutoff. It is built first, outside the Try, so the Catch
        ' can log it.
        Dim sql As String = CreateFindUserSql(serviceMonth)
        Try
            Dim command As IDbCommand = con.CreateCommand
            command.CommandText = sql
            command.Connection = con

            ' OleDb binds ? markers by position, not by the names given to OleDbParameter.
            ' SetFindUserParameters must therefore add its seven values in the same order as the
            ' markers in CreateFindUserSql.
            SetFindUserParameters(command, serviceMonth)

            ' The list is created before reading, so a query with no matching users returns an
            ' empty list rather than Nothing.
            Dim users As IList = New ArrayList()
            Dim reader As IDataReader = command.ExecuteReader()
            While reader.Read()
                ' Assembly goes back to UserLedger and filters care states again for each row, so
                ' one query can turn into several ledger lookups.
                Dim creationUser As InvoiceSevenSOCreationUser = _
                    AssembleCreationUser(reader, serviceMonth)
                users.Add(creationUser)
            End While
            ' Closing the reader frees the caller's connection for the next command issued on it.
            reader.Close()
            Return users
        Catch e As OleDbException
            ' Only OleDbException is caught, and it is logged with the SQL but no parameter
            ' object. Exceptions of other types, for example from the ledgers during assembly,
            ' reach the caller unwrapped.
            LogUtil.WriteLog(e, sql, Nothing)
            Throw New DAOException(
                UIMessageResource.GetInstance.GetUIMessage("EKD002").GetMessage, e)
        End Try
    End Function

    ''' <summary>
    ''' 一覧表画面に表示するサービス情報を取得します。
    ''' </summary>
    ''' <param name="con">DBコネクション</param>
    ''' <param name="serviceMonth">サービス提供年月 (ex."YYYYMM")</param>
    ''' <returns>サービス一覧情報</returns>
    ''' <remarks></remarks>
    Public Function FindConditionSO(ByRef con As IDbConnection, ByVal serviceMonth As String) As IList Implements IInvoiceSevenSOCreationInfoDAO.FindConditionSO
        ' This statement has no variable text; only the two date values bound to its markers
        ' change between calls.
        Dim sql As String = CreateFindConditionSOSql()
        Try
            Dim command As IDbCommand = con.CreateCommand
            command.CommandText = sql
            command.Connection = con

            ' serviceMonth is turned into a date here, so each returned master row has a validity
            ' period that covers that date.
            SetConditionSOParameters(command, serviceMonth)

            Dim conditionSOs As IList = New ArrayList()
            Dim reader As IDataReader = command.ExecuteReader()
            While reader.Read()
                ' Each master row becomes one InvoiceSevenSOConditions wrapping a CareService, in
                ' the SQL's order of insurance number, then item code.
                Dim conditionSO As InvoiceSevenSOConditions = AssembleConditionSO(reader)
                conditionSOs.Add(conditionSO)
            End While
            reader.Close()
            Return conditionSOs
        Catch e As OleDbException
            LogUtil.WriteLog(e, sql, Nothing)
            Throw New DAOException(
                UIMessageResource.GetInstance.GetUIMessage("EKD002").GetMessage, e)
        End Try
    End Function

    ''' <summary>
    ''' 処理対象の被保険者に紐づく保険者別保険者HIS情報(H712)から保険者番号を取得します。
    ''' </summary>
    ''' <param name="con">DBコネクション</param>
    ''' <param name="serviceMonth">サービス提供年月 (ex."YYYYMM")</param>
    ''' <param name="info">給付費請求・・ の作成対象者</param>
    ''' <returns>給付費請求修・・ の情報群</returns>
    ''' <remarks></remarks>
    Public Function FindHokensyaNo(ByRef con As IDbConnection, _
            ByVal serviceMonth As String, _
            ByVal info As InvoiceSevenSOCreationUser) As IList Implements IInvoiceSevenSOCreationInfoDAO.FindHokensyaNo
        ' The statement is fixed; the person and the month are supplied only through the five
        ' markers.
        Dim sql As String = CreateFindHokensyaNoSql()
        Try
            Dim command As IDbCommand = con.CreateCommand
            command.CommandText = sql
            command.Connection = con

            ' The creation user's insured number, insurance number and sequence number limit the
            ' query to one person, and the month limits it to T2RYS08 rows valid then.
            SetFindHokensyaNoParameters(command, serviceMonth, info)

            Dim infos As IList = New ArrayList()
            Dim reader As IDataReader = command.ExecuteReader()
            While reader.Read()
                ' Each row builds a fresh InvoiceSevenSOCreationUser that carries the ledger user
                ' and the other-insurer number. The info object passed in is not modified.
                Dim add As InvoiceSevenSOCreationUser = AssembleHokensyaNo(reader)
                infos.Add(add)
            End While
            reader.Close()
            Return infos
        Catch e As OleDbException
            LogUtil.WriteLog(e, sql, Nothing)
            Throw New DAOException(
                UIMessageResource.GetInstance.GetUIMessage("EKD002").GetMessage, e)
        End Try
    End Function

    ''' <summary>
    ''' 給付費請求修正連絡(T3MEI01)より、項目情報を取得します。
    ''' </summary>
    ''' <param name="con">DBコネクション</param>
    ''' <param name="result">給付費請求・・ の情報</param>
    ''' <returns>給付費請求修正連絡の情報群</returns>
    ''' <remarks></remarks>
    Public Function FindCreationConsult(ByRef con As IDbConnection, _
            ByVal result As InvoiceSevenSOResult) As IList Implements IInvoiceSevenSOCreationInfoDAO.FindCreationConsult
        ' The statement selects one invoice's detail rows for service kind 'AF'; the key values
        ' arrive through six markers.
        Dim sql As String = CreateFindConsultSql()
        Try
            Dim command As IDbCommand = con.CreateCommand
            command.CommandText = sql
            command.Connection = con

            ' The six key values come from result plus the login office number, in the marker
            ' order of CreateFindConsultSql.
            SetFindConsultParameters(command, result)

            Dim infos As IList = New ArrayList()

            Dim reader As IDataReader = command.ExecuteReader()
            While reader.Read()
                ' Each row becomes an InvoiceSevenSOConsult carrying its full key, so the same
                ' object can later be handed to UpdateCreationConsult.
                Dim info As InvoiceSevenSOConsult = AssembleCreationConsult(reader)
                infos.Add(info)
            End While
            reader.Close()
            Return infos

        Catch e As OleDbException
            LogUtil.WriteLog(e, sql, Nothing)
            Throw New DAOException(
                UIMessageResource.GetInstance.GetUIMessage("EKD002").GetMessage, e)
        End Try
    End Function

    ''' <summary>
    ''' 給付費請求修正連絡(T3MEI01)を更新します.
    ''' </summary>
    ''' <param name="tx">DBトランザクション</param>
    ''' <param name="info">給付費請求修正連絡の情報群</param>
    ''' <remarks></remarks>
    Public Sub UpdateCreationConsult(ByRef tx As IDbTransaction, ByVal info As InvoiceSevenSOConsult) Implements IInvoiceSevenSOCreationInfoDAO.UpdateCreationConsult
        ' The update statement is fixed; all twelve values, including the row key, come from info.
        Dim sql As String = CreateUpdateConsultSql()
        Try
            ' The command is created on the transaction's connection and enlisted in tx, so the
            ' update commits or rolls back with the rest of the caller's transaction. This method
            ' never commits.
            Dim command As IDbCommand = tx.Connection.CreateCommand
            command.CommandText = sql
            command.Transaction = tx

            SetUpdateConsultParameters(command, info)
            ' The affected row count is not checked, so an update whose key matches no row
            ' completes without error.
            command.ExecuteNonQuery()
        Catch e As OleDbException

            ' Unlike the queries, this log call receives info, so the values being written are
            ' recorded alongside the SQL.
            LogUtil.WriteLog(e, sql, info)
            Throw New DAOException(
                UIMessageResource.GetInstance.GetUIMessage("EKD002").GetMessage, e)
        End Try
    End Sub

    ''' <summary>
    ''' 処理対象の被保険者の給付割合を取得します。
    ''' </summary>
    ''' <param name="con">DBコネクション</param>
    ''' <param name="result">給付費請求・・ の情報</param>
    ''' <returns>給付割合情報群</returns>
    ''' <remarks></remarks>
    Public Function FindBenefitRates(ByRef con As IDbConnection, _
            ByVal result As InvoiceSevenSOResult) As IList Implements IInvoiceSevenSOCreationInfoDAO.FindBenefitRates
        ' The statement is fixed; user sequence and month are bound through three markers.
        Dim sql As String = CreateFindBenefitRateSql()

        Try
            Dim command As IDbCommand = con.CreateCommand
            command.CommandText = sql
            command.Connection = con

            ' Rates are looked up by the user sequence and service month taken from result. The
            ' month is passed as the raw YYYYMM string because the rate table compares month
            ' columns, not dates.
            SetFindBenefitRateParameters(command, result)

            Dim infos As IList = New ArrayList()
            Dim reader As IDataReader = command.ExecuteReader()
            While reader.Read()
                ' Each row becomes a new InvoiceSevenSOResult holding only the rate. Because the
                ' SQL orders by DB_TKYYUS_SEQ, the first list element has the lowest sequence
                ' value.
                Dim add As InvoiceSevenSOResult = AssembleBenefitRate(reader)
                infos.Add(add)
            End While
            reader.Close()
            Return infos
        Catch e As OleDbException
            LogUtil.WriteLog(e, sql, Nothing)
            Throw New DAOException(
                UIMessageResource.GetInstance.GetUIMessage("EKD002").GetMessage, e)
        End Try
    End Function

    ''' <summary>
    ''' 一覧表画面に表示するデータの作成対象者を取得するSQL文を作成します。
    ''' </summary>
    ''' <returns>SQL文</returns>
    ''' <remarks></remarks>
    Private Function CreateFindUserSql(ByVal serviceMonth As String) As String
        Dim sql As StringBuilder = New StringBuilder

        sql.Append("SELECT ")
        sql.Append("    RYS.DB_HHS_BAN, ")
        sql.Append("    RYS.DB_PWI_BAN, ")
        sql.Append("    RYS.DB_NAM_KNJ, ")
        sql.Append("    RYS.DB_SEQ_BAN ")
        sql.Append("FROM ")
        ' Sub-query RYS selects users who hold a care state in the code list on the target date
        ' and whose T2RYS05 row has flag '1' for the login office. DISTINCT collapses a user with
        ' several matching state or office rows into one row.
        sql.Append("    (SELECT DISTINCT ")
        sql.Append("        RYS1.DB_HHS_BAN, ")
        sql.Append("        RYS1.DB_PWI_BAN, ")
        sql.Append("        RYS1.DB_NAM_KNJ, ")
        sql.Append("        RYS1.DB_SEQ_BAN ")
        sql.Append("    FROM ")
        sql.Append("        T2RYS01 AS RYS1, ")
        sql.Append("        T2RYS03 AS RYS3, ")
        sql.Append("        T2RYS05 AS RYS5, ")
        sql.Append("        RYS1 INNER JOIN RYS3 ON ( RYS1.DB_SEQ_BAN = RYS3.DB_SEQ_BAN ), ")
        sql.Append("        RYS1 INNER JOIN RYS5 ON ( RYS1.DB_SEQ_BAN = RYS5.DB_SEQ_BAN )  ")
        ' Comparing YYYYMM strings works because both sides have six digits: "202103" keeps the
        ' three-code list, while "202104" sorts above it and gets the eight-code list.
        ' AssembleCreationUser repeats this cutoff and both lists, so the two must change
        ' together.
        If serviceMonth <= "202103" Then
            sql.Append("    WHERE RYS3.DB_YKGJTIKBN_COD IN ('06', '12', '13') ")
        Else
            sql.Append("    WHERE RYS3.DB_YKGJTIKBN_COD IN ('06', '12', '13', '21', '22', '23', '24', '25') ")
        End If
        ' Both markers receive the same target date, so a state's start must be on or before it
        ' and its end on or after it. A state ending exactly on that date still matches.
        sql.Append("    AND   RYS3.DB_TKYSTA_YMD    <= ?  ")
        sql.Append("    AND   RYS3.DB_TKYEND_YMD    >= ?  ")
        sql.Append("    AND   RYS5.DB_Y07TSY_FLG    = '1' ")
        sql.Append("    AND   RYS5.DB_KYTCASJGS_BAN = ?  ) ")
        sql.Append("    AS RYS, ")
        ' Sub-query YO7 selects users who already have a T3KHN01 row for style '28', this service
        ' month and the login office. Each such row must join to a T3INF01 row carrying the two
        ' fixed values bound last in SetFindUserParameters.
        sql.Append("    (SELECT DISTINCT ")
        sql.Append("        KHN2.DB_HHS_BAN, ")
        sql.Append("        KHN2.DB_PWI_BAN ")
        sql.Append("    FROM ")
        sql.Append("        T3KHN01 AS KHN2, ")
        sql.Append("        T3INF01 AS INF2, ")
        sql.Append("        KHN2 INNER JOIN INF2 ON ( ")
        sql.Append("             KHN2.DB_JGS_BAN       = INF2.DB_JGS_BAN ")
        sql.Append("        AND  KHN2.DB_SKYYMMJUN_BAN = INF2.DB_SKYYMMJUN_BAN ")
        sql.Append("        AND  KHN2.DB_SVSTKY_YMM    = INF2.DB_TSY_YMM) ")
        sql.Append("    WHERE KHN2.DB_YSK_BAN          = '28' ")
        sql.Append("    AND   KHN2.DB_SVSTKY_YMM       = ? ")
        '事業所番号
        sql.Append("    AND   KHN2.DB_JGS_BAN          = ? ")
        sql.Append("    AND   INF2.DB_SKY_YMM          = ? ") '対象外年月
        sql.Append("    AND   INF2.DB_KKNJHOSKB_BAN    = ? ") '介護保険者固定
        sql.Append("    ) AS YO7, ")
        ' The left join keeps every RYS row and fills the YO7 columns with NULL where no YO7 row
        ' matches on insured and insurance number.
        sql.Append("    RYS LEFT JOIN YO7 ON ( ")
        sql.Append("             RYS.DB_HHS_BAN = YO7.DB_HHS_BAN ")
        sql.Append("        AND  RYS.DB_PWI_BAN = YO7.DB_PWI_BAN )  ")
        ' Filtering on NULL leaves only users with no YO7 match, so a user who already has a row
        ' for the month and office is not returned.
        sql.Append("WHERE YO7.DB_HHS_BAN IS NULL ")
        ' Sorting by insured number, then insurance number, gives the list a stable order from
        ' call to call.
        sql.Append("ORDER BY ")
        sql.Append("    RYS.DB_HHS_BAN, ")
        sql.Append("    RYS.DB_PWI_BAN ")

        Return sql.ToString
    End Function

    ''' <summary>
    ''' 一覧表画面の設定から対象者の取得するSQL文を作成します。
    ''' </summary>
    ''' <returns>SQL文</returns>
    ''' <remarks></remarks>
    Private Function CreateFindConditionSOSql() As String
        Dim sql As StringBuilder = New StringBuilder

        ' DISTINCT removes master rows that repeat the same insurance number, service kind, item
        ' code, name and all five care-level flags.
        sql.Append("SELECT DISTINCT ")
        sql.Append("    DB_PWI_BAN , ")
        sql.Append("    DB_SVSSYU_COD, ")
        sql.Append("    DB_SVSKMK_COD, ")
        sql.Append("    DB_SVSRYK_KNJ, ")
        sql.Append("    DB_YKG1JKY_KBN, ")
        sql.Append("    DB_YKG2JKY_KBN, ")
        sql.Append("    DB_YKG3JKY_KBN, ")
        sql.Append("    DB_YKG4JKY_KBN, ")
        sql.Append("    DB_YKG5JKY_KBN ")
        sql.Append("FROM T1MST05 ")
        ' Only service kind 'AF' is read; CreateFindConsultSql fixes the same kind, so the
        ' conditions and the stored detail rows cover the same items.
        sql.Append("WHERE DB_SVSSYU_COD = 'AF' ")
        sql.Append("    AND DB_TKYSTA_YMD <= ? ")
        sql.Append("    AND DB_TKYEND_YMD >= ? ")
        sql.Append("ORDER BY ")
        sql.Append("    DB_PWI_BAN ASC , ")
        sql.Append("    DB_SVSKMK_COD ASC")

        Return sql.ToString
    End Function

    ''' <summary>
    ''' 給付費請求修正連絡(T3MEI01)の項目情報を取得するSQL文を作成します。
    ''' </summary>
    ''' <returns>SQL文</returns>
    ''' <remarks></remarks>
    Private Function CreateFindConsultSql() As String
        Dim sql As StringBuilder = New StringBuilder

        sql.Append("SELECT ")
        sql.Append("    MEI1.DB_SVSSYU_COD, ")
        sql.Append("    MEI1.DB_SVSKMK_COD, ")
        sql.Append("    MEI1.DB_SKYYMMJUN_BAN, ")
        sql.Append("    MEI1.DB_DAYKAI_SUU, ")
        sql.Append("    MEI1.DB_SVS_TNI, ")
        sql.Append("    MEI1.DB_KH1DAYKAI_SUU, ")
        sql.Append("    MEI1.DB_KH1SVS_TNI, ")
        sql.Append("    MEI1.DB_SSPWI_BAN, ")
        sql.Append("    MEI1.DB_SUM_MEM, ")
        sql.Append("    MEI1.DB_JGS_BAN, ")
        sql.Append("    MEI1.DB_SVSTKY_YMM, ")
        sql.Append("    MEI1.DB_YSK_BAN, ")
        sql.Append("    MEI1.DB_HHS_BAN, ")
        sql.Append("    MEI1.DB_PWI_BAN, ")
        sql.Append("    MEI1.DB_MSIJHOJUN_BAN, ")
        sql.Append("    MEI1.DB_TNI_TNI, ")
        sql.Append("    MEI1.DB_TNI_TNK ")
        sql.Append("FROM ")
        sql.Append("    T3MEI01 AS MEI1 ")
        ' The six markers run in this order: office, service month, style, insured, insurance,
        ' then invoice-month sequence.
        sql.Append("WHERE MEI1.DB_JGS_BAN = ? ")
        sql.Append("    AND MEI1.DB_SVSTKY_YMM = ? ")
        sql.Append("    AND MEI1.DB_YSK_BAN = ? ")
        sql.Append("    AND MEI1.DB_HHS_BAN = ? ")
        sql.Append("    AND MEI1.DB_PWI_BAN = ? ")
        sql.Append("    AND MEI1.DB_SVSSYU_COD = 'AF' ")
        sql.Append("    AND MEI1.DB_SKYYMMJUN_BAN = ? ")
        ' Ordering by item code matches the secondary order used by CreateFindConditionSOSql.
        sql.Append("ORDER BY ")
        sql.Append("    MEI1.DB_SVSKMK_COD ")

        Return sql.ToString()
    End Function

    ''' <summary>
    ''' 給付費請求修正連絡(T3MEI01)の更新するSQL文を作成します。
    ''' </summary>
    ''' <returns>SQL文</returns>
    ''' <remarks></remarks>
    Private Function CreateUpdateConsultSql() As String
        Dim sql As StringBuilder = New StringBuilder

        ' Only the five count, unit and memo columns are changed, and the seven WHERE columns form
        ' the row key. SetUpdateConsultParameters fills the twelve markers in SET order first,
        ' then WHERE order.
        sql.Append("UPDATE T3MEI01 SET ")
        sql.Append("    DB_DAYKAI_SUU = ?,")
        sql.Append("    DB_KH1DAYKAI_SUU = ?,")
        sql.Append("    DB_SVS_TNI = ?,")
        sql.Append("    DB_KH1SVS_TNI = ?,")
        sql.Append("    DB_SUM_MEM = ?")
        sql.Append("WHERE DB_JGS_BAN = ?")
        sql.Append("    AND DB_SVSTKY_YMM = ?")
        sql.Append("    AND DB_SKYYMMJUN_BAN = ?")
        sql.Append("    AND DB_YSK_BAN = ?")
        sql.Append("    AND DB_HHS_BAN = ?")
        sql.Append("    AND DB_PWI_BAN = ?")
        sql.Append("    AND DB_MSIJHOJUN_BAN = ?")

        Return sql.ToString
    End Function

    ''' <summary>
    ''' 処理対象の被保険者に紐づく資格情報 (T2RYS01), 保険者別保険者HIS情報 (T2RYS08)
    ''' から保険者番号を取得をおこなうSQL文を作成します。
    ''' </summary>
    ''' <returns>SQL文</returns>
    ''' <remarks></remarks>
    Private Function CreateFindHokensyaNoSql() As String
        Dim sql As StringBuilder = New StringBuilder

        sql.Append("SELECT DISTINCT ")
        sql.Append("    RYS2.DB_HHS_BAN, ")
        sql.Append("    RYS2.DB_PWI_BAN, ")
        sql.Append("    RYS8.DB_SSPWI_BAN  ")
        sql.Append("FROM ")
        'Aテーブル
        sql.Append("(SELECT DISTINCT ")
        sql.Append("    DB_HHS_BAN, ")
        sql.Append("    DB_PWI_BAN, ")
        sql.Append("    MID(DB_PWI_BAN , 3 ) AS PWI_BAN, ")
        sql.Append("    DB_SEQ_BAN  ")
        sql.Append("FROM ")
        sql.Append("    T2RYS01) AS RYS2, ")
        'Bテーブル
        sql.Append("(SELECT ")
        sql.Append("    DB_SEQ_BAN, ")
        sql.Append("    DB_SSPWI_BAN, ")
        sql.Append("    MAX(DB_TKYSTA_YMM) AS TKYSTA_YMM ")
        sql.Append("FROM ")
        sql.Append("    T2RYS08 ")
        sql.Append("WHERE DB_TKYSTA_YMM    <= ?  ")
        sql.Append("AND   DB_TKYEND_YMM    >= ?  ")
        sql.Append("GROUP BY ")
        sql.Append("    DB_SEQ_BAN, ")
        sql.Append("    DB_SSPWI_BAN, ")
        sql.Append("    DB_TKYSTA_YMM ) AS RYS8, ")
        ' The join keeps only rows whose other-insurer number differs from the trimmed insurance
        ' number. A person with no differing number therefore yields no rows, and FindHokensyaNo
        ' returns an empty list.
        sql.Append("    RYS2 INNER JOIN RYS8 ON (  ")
        sql.Append("         RYS2.DB_SEQ_BAN = RYS8.DB_SEQ_BAN ")
        sql.Append("    AND RYS2.PWI_BAN <> RYS8.DB_SSPWI_BAN ")
        ' The three person filters sit in the ON clause, and their markers come after the two RYS8
        ' markers, which fixes the parameter order.
        sql.Append("    AND RYS2.DB_HHS_BAN = ? ")
        sql.Append("    AND RYS2.DB_PWI_BAN = ? ")
        sql.Append("    AND RYS2.DB_SEQ_BAN = ? ) ")

        Return sql.ToString
    End Function

    ''' <summary>
    ''' 給付費請求支払委託Ⅲの給付割合を取得するSQL文を作成します。
    ''' </summary>
    ''' <returns>給付費請求支払委託Ⅲの給付割合を取得SQL</returns>
    ''' <remarks></remarks>
    Private Function CreateFindBenefitRateSql() As String
        Dim sql As StringBuilder = New StringBuilder

        ' Selects the benefit rate and its priority sequence for one user sequence whose RYS4
        ' month range covers the service month.
        sql.Append("SELECT ")
        sql.Append("    RYS4.DB_KYF_PER, ")
        sql.Append("    RYS4.DB_TKYYUS_SEQ ")
        sql.Append("FROM ")
        sql.Append("    T2RYS01 AS RYS1, ")
        sql.Append("    T2RYS04 AS RYS4, ")
        sql.Append("    RYS1 LEFT JOIN RYS4 ON RYS1.DB_SEQ_BAN = RYS4.DB_SEQ_BAN ")
        ' The WHERE conditions on RYS4 columns drop any RYS1 row that found no RYS4 match, so a
        ' user with no rate row gives an empty list.
        sql.Append("WHERE RYS4.DB_SEQ_BAN = ? ")
        sql.Append("    AND RYS4.DB_TKYSTA_YMM <= ? ")
        sql.Append("    AND RYS4.DB_TKYEND_YMM >= ? ")
        sql.Append("ORDER BY ")
        sql.Append("    RYS4.DB_TKYYUS_SEQ")

        Return sql.ToString
    End Function

    ''' <summary>
    ''' 一覧表画面に表示するデータの作成対象者を取得するSQL文のパラメータを設定します。
    ''' </summary>
    ''' <param name="command">データベースコマンドオブジェクト</param>
    ''' <param name="serviceMonth">サービス提供年月 (ex."YYYYMM")</param>
    ''' <remarks></remarks>
    Private Sub SetFindUserParameters(ByRef command As IDbCommand, ByVal serviceMonth As String)
        ' DateUtil converts the YYYYMM month into a date string, which the SQL compares against
        ' the YMD validity columns of T2RYS03.
        Dim targetDate As String = _
            Util.DateUtil.ToDominicalDate(Util.DateUtil.ToJapaneseMonth(serviceMonth), False)
        ' The login office number fills two markers, one in each sub-query, so both the candidate
        ' users and the exclusion check are limited to the office currently logged in.
        Dim loginOffice As Office = OfficeLedger.GetInstance.GetLoginOffice

        ' The names are labels only. The seven Add calls follow the marker order in
        ' CreateFindUserSql: target date twice, office, service month, office, then the two fixed
        ' T3INF01 values.
        command.Parameters.Add(New OleDbParameter("RYS3.DB_TKYSTA_YMD", targetDate))
        command.Parameters.Add(New OleDbParameter("RYS3.DB_TKYEND_YMD", targetDate))
        command.Parameters.Add(New OleDbParameter("RYS5.DB_KYTCASJGS_BAN", loginOffice.GetOfficeNo()))
        command.Parameters.Add(New OleDbParameter("KHN2.DB_SVSTKY_YMM", serviceMonth))
        command.Parameters.Add(New OleDbParameter("KHN2.DB_JGS_BAN", loginOffice.GetOfficeNo()))
        command.Parameters.Add(New OleDbParameter("INF2.DB_SKY_YMM", "999999"))
        command.Parameters.Add(New OleDbParameter("INF2.DB_KKNJHOSKB_BAN ", "7113"))
    End Sub

    ''' <summary>
    ''' 一覧表画面の設定から対象者の取得するSQL文のパラメータを設定します。
    ''' </summary>
    ''' <param name="command">データベースコマンドオブジェクト</param>
    ''' <param name="serviceMonth">サービス提供年月 (ex."YYYYMM")</param>
    ''' <remarks></remarks>
    Private Sub SetConditionSOParameters(ByRef command As IDbCommand, ByVal serviceMonth As String)
        ' This is the same conversion as in SetFindUserParameters, so master rows are matched
        ' against the same date as the user query.
        Dim targetDate As String = _
            Util.DateUtil.ToDominicalDate(Util.DateUtil.ToJapaneseMonth(serviceMonth), False)
        Dim loginOffice As Office = OfficeLedger.GetInstance.GetLoginOffice

        ' Both markers get the same date, which means the master row's start is on or before it
        ' and its end on or after it.
        command.Parameters.Add(New OleDbParameter("DB_TKYSTA_YMD", targetDate))
        command.Parameters.Add(New OleDbParameter("DB_TKYEND_YMD", targetDate))
    End Sub

    ''' <summary>
    ''' 給付費請求修正連絡(T3MEI01)の項目情報を取得するSQL文のパラメータを設定します。
    ''' </summary>
    ''' <param name="command">データベースコマンドオブジェクト</param>
    ''' <param name="result">給付費請求・・ の情報</param>
    ''' <remarks></remarks>
    Private Sub SetFindConsultParameters(ByRef command As IDbCommand, ByVal result As InvoiceSevenSOResult)
        Dim targetDate As String = _
            Util.DateUtil.ToDominicalDate(Util.DateUtil.ToJapaneseMonth(result.GetServiceMonth), False)
        Dim loginOffice As Office = OfficeLedger.GetInstance.GetLoginOffice

        ' The office number comes from the login office, not from result, so a detail row is found
        ' only under the office currently logged in.
        command.Parameters.Add(New OleDbParameter("MEI1.DB_JGS_BAN", loginOffice.GetOfficeNo()))
        command.Parameters.Add(New OleDbParameter("MEI1.DB_SVSTKY_YMM", result.GetServiceMonth()))
        command.Parameters.Add(New OleDbParameter("MEI1.DB_YSK_BAN", result.GetStyleNo()))
        command.Parameters.Add(New OleDbParameter("MEI1.DB_HHS_BAN", result.GetInsuredNo()))
        command.Parameters.Add(New OleDbParameter("MEI1.DB_PWI_BAN", result.GetInsuranceNo()))
        command.Parameters.Add(New OleDbParameter("MEI1.DB_SKYYMMJUN_BAN", result.GetInvoiceYmmSeqNo()))
    End Sub

    ''' <summary>
    ''' 給付費請求修正連絡(T3MEI01)の更新するSQL文のパラメータを設定します。
    ''' </summary>
    ''' <param name="command">データベースコマンドオブジェクト</param>
    ''' <param name="info">給付費請求・・ の情報</param>
    ''' <remarks></remarks>
    Private Sub SetUpdateConsultParameters(ByRef command As IDbCommand, ByVal info As InvoiceSevenSOConsult)
        ' Clearing first means the command carries exactly these twelve positional values, even if
        ' it already held parameters.
        command.Parameters.Clear()
        ' The SET values come first, in column order: times, public times, service units, public
        ' units, then memo.
        command.Parameters.Add(New OleDbParameter("DB_DAYKAI_SUU", info.GetTimes()))
        command.Parameters.Add(New OleDbParameter("DB_KH1DAYKAI_SUU", info.GetPubTimes()))
        command.Parameters.Add(New OleDbParameter("DB_SVS_TNI", info.GetServiceUnitage()))
        command.Parameters.Add(New OleDbParameter("DB_KH1SVS_TNI", info.GetPubUnitage()))
        command.Parameters.Add(New OleDbParameter("DB_SUM_MEM", info.GetMemo()))
        ' The WHERE values follow: office, month, invoice-month sequence, style, insured,
        ' insurance, then detail sequence. The key is taken from info itself, so info must carry
        ' the key values that FindCreationConsult read.
        command.Parameters.Add(New OleDbParameter("DB_JGS_BAN", info.GetOfficeNo()))
        command.Parameters.Add(New OleDbParameter("DB_SVSTKY_YMM", info.GetServiceMonth()))
        command.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", info.GetInvoiceYmmSeqNo()))
        command.Parameters.Add(New OleDbParameter("DB_YSK_BAN", info.GetStyleNo()))
        command.Parameters.Add(New OleDbParameter("DB_HHS_BAN", info.GetInsuredNo()))
        command.Parameters.Add(New OleDbParameter("DB_PWI_BAN", info.GetInsuranceNo()))
        command.Parameters.Add(New OleDbParameter("DB_MSIJHOJUN_BAN", info.GetSeqNo()))
    End Sub

    ''' <summary>
    ''' 処理対象の被保険者に紐づく保険者別保険者HIS情報を取得するSQL文のパラメータを設定します。
    ''' </summary>
    ''' <param name="command">データベースコマンドオブジェクト</param>
    ''' <param name="serviceMonth">サービス提供年月 (ex."YYYYMM")</param>
    ''' <param name="info">給付費請求・・ の作成対象者</param>
    ''' <remarks></remarks>
    Private Sub SetFindHokensyaNoParameters(ByRef command As IDbCommand, _
        ByVal serviceMonth As String, _
        ByVal info As InvoiceSevenSOCreationUser)

        Util.DateUtil.ToJapaneseMonth(serviceMonth)

        ' Both range markers get the raw YYYYMM serviceMonth because T2RYS08 compares month
        ' columns.
        command.Parameters.Add(New OleDbParameter("DB_TKYSTA_YMM", _
            serviceMonth))
        command.Parameters.Add(New OleDbParameter("DB_TKYEND_YMM", _
            serviceMonth))
        ' The person's three keys follow the two month values, matching the marker order in the ON
        ' clause.
        command.Parameters.Add(New OleDbParameter("RYS2.DB_HHS_BAN", _
            info.GetInsuredNo))
        command.Parameters.Add(New OleDbParameter("RYS2.DB_PWI_BAN", _
            info.GetInsuranceNo))
        command.Parameters.Add(New OleDbParameter("RYS2.DB_SEQ_BAN", _
            info.GetSeqNo))
    End Sub

    ''' <summary>
    ''' 給付費請求支払委託Ⅲの給付割合を取得するSQL文のパラメータを設定します。
    ''' </summary>
    ''' <param name="command">データベースコマンドオブジェクト</param>
    ''' <param name="info">給付費請求・・ の情報</param>
    ''' <remarks></remarks>
    Private Sub SetFindBenefitRateParameters(ByRef command As IDbCommand, _
        ByVal info As InvoiceSevenSOResult)

        ' GetUserSeq fills the RYS4 sequence marker, and both range markers get the service month
        ' from info.
        command.Parameters.Add(New OleDbParameter("RYS4.DB_SEQ_BAN", _
            info.GetUserSeq))
        command.Parameters.Add(New OleDbParameter("RYS4.DB_TKYSTA_YMM", _
            info.GetServiceMonth))
        command.Parameters.Add(New OleDbParameter("RYS4.DB_TKYEND_YMM", _
            info.GetServiceMonth))
    End Sub

    ''' <summary>
    ''' データリーダーから作成対象者をアセンブルします。
    ''' </summary>
    ''' <param name="dataReader">作成対象者が格納されたデータリーダー</param>
    ''' <returns>作成対象者</returns>
    ''' <remarks></remarks>
    Private Function AssembleCreationUser(ByVal dataReader As IDataReader, ByVal serviceMonth As String) As InvoiceSevenSOCreationUser

#Region "支給管理台帳情報の作成"

        'ユーザ台帳取得
        Dim ledgerUser As User = UserLedger.GetInstance.GetUser( _
            DBUtil.ToStr(dataReader("DB_HHS_BAN")), _
            DBUtil.ToStr(dataReader("DB_PWI_BAN")))

        ' The ledger user is looked up by the row's insured and insurance numbers and then
        ' wrapped. The row's sequence number is stored so that SetFindHokensyaNoParameters can
        ' filter on it later.
        Dim info As InvoiceSevenSOCreationUser = New InvoiceSevenSOCreationUser(ledgerUser)

        Dim careStates As IList

        info.SetSeqNo(DBUtil.ToStr(dataReader("DB_SEQ_BAN")))

        ' The ledger returns the care states for the month, and they are filtered again below
        ' because a user can hold several states in one month.
        careStates = ledgerUser.GetUserCareStates(serviceMonth)

#End Region

        '処理対象年月の要介護状態を取得。
        Dim targetDate As String = DateUtil.ToDominicalDate(DateUtil.ToJapaneseMonth(serviceMonth), False)

        ' svs collects the states whose code is in the month's list and whose start-to-end range
        ' covers targetDate, using the same cutoff and lists as CreateFindUserSql.
        Dim svs As IList = New ArrayList

        ' 要介護状態区分
        If serviceMonth <= "202103" Then
            For Each ucs As UserCareState In careStates
                Select Case ucs.GetCareStateCode
                    Case "06", "12", "13"
                        Dim wk_from As String = ucs.GetStartDate()
                        Dim wk_to As String = ucs.GetEndDate()

                        ' The range check compares date strings, so it only holds while the ledger
                        ' dates and targetDate share one fixed-width format. Both bounds are
                        ' inclusive.
                        If (wk_from.CompareTo(targetDate) <= 0) And _
                            (wk_to.CompareTo(targetDate) >= 0) Then
                            svs.Add(ucs)
                        End If
                End Select
            Next
        Else
            For Each ucs As UserCareState In careStates
                Select Case ucs.GetCareStateCode
                    Case "06", "12", "13", "21", "22", "23", "24", "25"
                        Dim wk_from As String = ucs.GetStartDate()
                        Dim wk_to As String = ucs.GetEndDate()

                        If (wk_from.CompareTo(targetDate) <= 0) And _
                            (wk_to.CompareTo(targetDate) >= 0) Then
                            svs.Add(ucs)
                        End If
                End Select
            Next
        End If

        ' With exactly one qualifying state, that state is set directly.
        If svs.Count = 1 Then
            For Each ucs As UserCareState In svs
                info.SetCareStateCode( _
                    ucs.GetStartDate, ucs.GetEndDate, ucs.GetCareStateCode)
            Next
        Else
            ' With zero or several states, they are sorted by start-date string in descending
            ' order. With zero states the loop below never runs, and no care state is set on info.
            Dim RegistrationStateOrder As IList = New ArrayList

            Dim orderList = From obj In svs.Cast(Of Object) _
                                    Order By (DirectCast(obj, UserCareState).GetStartDate()) Descending
                Select obj
            RegistrationStateOrder = orderList.ToList()

            '開始日の降順で対象を抽出しInvoiceSevenSOCreationUser(AE5200)にセットする
            For Each ucs As UserCareState In RegistrationStateOrder
                info.SetCareStateCode( _
                    ucs.GetStartDate, ucs.GetEndDate, ucs.GetCareStateCode)
                ' Exit For keeps only the first element, so of two qualifying states the one with
                ' the later start date is set.
                Exit For
            Next
        End If

        Return info
    End Function

    ''' <summary>
    ''' 処理対象の被保険者に紐づく保険者番号をアセンブルします。
    ''' </summary>
    ''' <param name="dataReader">給付費請求支払委託Ⅲの情報群が格納されたデータリーダー</param>
    ''' <returns>給付費請求支払委託Ⅲの情報群</returns>
    ''' <remarks></remarks>
    Private Function AssembleHokensyaNo(ByVal dataReader As IDataReader) As InvoiceSevenSOCreationUser
        '個人台帳情報
        Dim ledgerUser As User = UserLedger.GetInstance.GetUser( _
            DBUtil.ToStr(dataReader("DB_HHS_BAN")), _
            DBUtil.ToStr(dataReader("DB_PWI_BAN")))

        '作成対象者
        Dim creationUser As InvoiceSevenSOCreationUser = New InvoiceSevenSOCreationUser(ledgerUser)
        ' Only the other-insurer number from DB_SSPWI_BAN is set; the sequence number and care
        ' state stay unset on this object.
        creationUser.SetHokensyaNo(DBUtil.ToStr(dataReader("DB_SSPWI_BAN")))

        Return creationUser
    End Function

    ''' <summary>
    ''' 対象のサービス情報をアセンブルします。
    ''' </summary>
    ''' <param name="dataReader">サービス情報一覧情報・・ の情報群が格納されたデータリーダー</param>
    ''' <returns>サービス情報一覧情報・・ の情報群</returns>
    ''' <remarks></remarks>
    Private Function AssembleConditionSO(ByVal dataReader As IDataReader) As InvoiceSevenSOConditions
        'サービス情報
        Dim service As CareService = New CareService
        ' All nine selected columns are copied as strings into the CareService, including the five
        ' care-level flag columns.
        service.SetInsuranceNo(DBUtil.ToStr(dataReader("DB_PWI_BAN")))
        service.SetServiceKindCode(DBUtil.ToStr(dataReader("DB_SVSSYU_COD")))
        service.SetServiceItemCode(DBUtil.ToStr(dataReader("DB_SVSKMK_COD")))
        service.SetServiceName(DBUtil.ToStr(dataReader("DB_SVSRYK_KNJ")))
        service.SetNeedOfCare1(DBUtil.ToStr(dataReader("DB_YKG1JKY_KBN")))
        service.SetNeedOfCare2(DBUtil.ToStr(dataReader("DB_YKG2JKY_KBN")))
        service.SetNeedOfCare3(DBUtil.ToStr(dataReader("DB_YKG3JKY_KBN")))
        service.SetNeedOfCare4(DBUtil.ToStr(dataReader("DB_YKG4JKY_KBN")))
        service.SetNeedOfCare5(DBUtil.ToStr(dataReader("DB_YKG5JKY_KBN")))

        ' The finished CareService is wrapped as the single payload of the conditions object.
        Dim info As InvoiceSevenSOConditions = New InvoiceSevenSOConditions(service)

        Return info
    End Function

    ''' <summary>
    ''' 給付費請求修正連絡の項目情報をアセンブルします。
    ''' </summary>
    ''' <param name="dataReader">給付費請求修正連絡の情報群が格納されたデータリーダー</param>
    ''' <returns>給付費請求修正連絡の情報群</returns>
    ''' <remarks></remarks>
    Private Function AssembleCreationConsult(ByVal dataReader As IDataReader) As InvoiceSevenSOConsult
        Dim info As InvoiceSevenSOConsult = New InvoiceSevenSOConsult

        info.SetServiceKindCode(DBUtil.ToStr(dataReader("DB_SVSSYU_COD")))
        info.SetServiceItemCode(DBUtil.ToStr(dataReader("DB_SVSKMK_COD")))
        ' Counts, units, sequence numbers and unit price go through DBUtil.ToInt, while codes,
        ' numbers, memo and month stay strings.
        info.SetInvoiceYmmSeqNo(DBUtil.ToInt(dataReader("DB_SKYYMMJUN_BAN")))
        info.SetTimes(DBUtil.ToInt(dataReader("DB_DAYKAI_SUU")))
        info.SetServiceUnitage(DBUtil.ToInt(dataReader("DB_SVS_TNI")))
        info.SetPubTimes(DBUtil.ToInt(dataReader("DB_KH1DAYKAI_SUU")))
        info.SetPubUnitage(DBUtil.ToInt(dataReader("DB_KH1SVS_TNI")))
        info.SetHokensyaNo(DBUtil.ToStr(dataReader("DB_SSPWI_BAN")))
        info.SetMemo(DBUtil.ToStr(dataReader("DB_SUM_MEM")))
        ' These key fields (office, month, style, insured and insurance number, plus the two
        ' sequences) are the values SetUpdateConsultParameters later reads back to locate the row.
        info.SetOfficeNo(DBUtil.ToStr(dataReader("DB_JGS_BAN")))
        info.SetServiceMonth(DBUtil.ToStr(dataReader("DB_SVSTKY_YMM")))
        info.SetStyleNo(DBUtil.ToStr(dataReader("DB_YSK_BAN")))
        info.SetInsuredNo(DBUtil.ToStr(dataReader("DB_HHS_BAN")))
        info.SetInsuranceNo(DBUtil.ToStr(dataReader("DB_PWI_BAN")))
        info.SetSeqNo(DBUtil.ToInt(dataReader("DB_MSIJHOJUN_BAN")))
        info.SetUnitage(DBUtil.ToInt(dataReader("DB_TNI_TNI")))
        info.SetUnitagePrice(DBUtil.ToInt(dataReader("DB_TNI_TNK")))

        Return info
    End Function

    ''' <summary>
    ''' 給付費請求支払委託Ⅲの給付割合をアセンブルします。
    ''' </summary>
    ''' <param name="dataReader">給付割合情報群が格納されたデータリーダー</param>
    ''' <returns>給付割合情報群</returns>
    ''' <remarks></remarks>
    Private Function AssembleBenefitRate(ByVal dataReader As IDataReader) As InvoiceSevenSOResult
        Dim info As InvoiceSevenSOResult = New InvoiceSevenSOResult

        ' Only the rate is copied into the new result; the object's other fields are left unset.
        info.SetBenefitRate(DBUtil.ToInt(dataReader("DB_KYF_PER")))

        Return info
    End Function
End Class
