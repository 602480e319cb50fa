' Reads and rewrites the three linked record tables T3KHN01, T3MEI01 and T3SYU01 for one invoice
' entry, through a single shared DAO instance. The read path builds one SELECT that joins the
' three tables with the master T1MST04. It binds five key values from an InvoiceSevenBasicInfo2
' and turns each row into a new InvoiceSevenBasicInfo2 built around a User from UserLedger. The
' write path has one public Insert method per table, and each first deletes the rows matching the
' key and then inserts a fresh row, both on the caller's transaction. Each SQL text comes from a
' private builder and its positional parameters from a matching private setter, so the two must
' list the same columns in the same order. Database errors are logged with the SQL text and
' rethrown as DAOException carrying the message for EKD002.
Imports System
Imports System.Text
Imports System.Data
Imports System.Data.OleDb
Imports Util.Logger
Imports Util.Resource
Imports DAO
Imports Business.Benefit.TO
Imports Business.Ledger.MUser.TO
Imports Business.Ledger.MUser


''' <summary>
''' Holds no instance fields, so every call keeps its state in local variables and the one shared
''' instance can serve all callers.
''' </summary>
Public Class InvoiceSevenInfoDAO
    Implements IInvoiceSevenInfoDAO

    ''' <summary>
    ''' Created once when the type is first used; GetInstance returns this same object on every
    ''' call.
    ''' </summary>
    Private Shared singleton As New InvoiceSevenInfoDAO

    Public Shared Function GetInstance() As InvoiceSevenInfoDAO
        Return singleton
    End Function
    ''' <summary>
    ''' Private so that the shared instance handed out by GetInstance is the only one created.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Returns every row that matches the five key values of pkBasic, as InvoiceSevenBasicInfo2
    ''' objects in the query's sort order; when nothing matches, the list is empty rather than
    ''' Nothing. Only OleDbException is logged and wrapped; an error raised while assembling a row
    ''' reaches the caller unchanged.
    ''' </summary>
    Public Function FindInvoiceSevenBasicInfo2(ByRef con As IDbConnection, _
                            pkBasic As InvoiceSevenBasicInfo2) As IList Implements IInvoiceSevenInfoDAO.FindInvoiceSevenBasicInfo2
        Dim sqlString As String = CreateFindSql2()
        Try
            Dim command As IDbCommand = con.CreateCommand
            command.CommandText = sqlString
            command.Connection = con
            ' Binds the key values in the order of the five question marks in the WHERE clause;
            ' OleDb matches placeholders by position, so the parameter names have no effect on
            ' binding.
            SetFindParameters2(command, pkBasic)

            Dim basicInfo As InvoiceSevenBasicInfo2 = Nothing
            Dim list As New ArrayList
            Dim dataReader As IDataReader = command.ExecuteReader()
            Try
                While dataReader.Read()
                    basicInfo = AssembleBasicInfo2(dataReader)
                    list.Add(basicInfo)
                End While
            Finally
                ' Closed in Finally so the reader is released even when AssembleBasicInfo2 throws
                ' part way through the rows.
                dataReader.Close()
            End Try
            Return list
        Catch ex As OleDbException
            ' The SQL text is logged with Nothing in place of a data object, so the key values of
            ' pkBasic are not passed to the logger.
            LogUtil.WriteLog(ex, sqlString, Nothing)
            'データベースでエラーが発生しました。
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try
    End Function

    ''' <summary>
    ''' Replaces the T3KHN01 row for the six-part key of basic: the delete first removes any
    ''' existing row so that the insert does not duplicate it. Both statements run on tx, so the
    ''' caller's commit or rollback decides whether the replacement takes effect. If the insert
    ''' fails after the delete, only a rollback brings the old row back.
    ''' </summary>
    Public Sub InsertBasicInfo(ByRef tx As IDbTransaction, basic As InvoiceSevenBasicInfo2) Implements Business.Benefit.DAO.IInvoiceSevenInfoDAO.InsertBasicInfo
        Try
            DeleteBasicInfoSeven(tx, basic)
            InsertBasicInfoSeven(tx, basic)
        Catch ex As DAOException
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one T3KHN01 row with record type code 01 and does no prior delete; use
    ''' InsertBasicInfo to replace a row that may already exist under the same key.
    ''' </summary>
    Public Sub InsertBasicInfoSeven(ByRef tx As IDbTransaction, basic As InvoiceSevenBasicInfo2) Implements Business.Benefit.DAO.IInvoiceSevenInfoDAO.InsertBasicInfoSeven
        Dim sqlString As String = InsertBasicInfoSql()
        Try
            ' The command is made from the transaction's own connection and then joined to tx,
            ' which OleDb requires for a command run while a transaction is pending.
            Dim command As IDbCommand = tx.Connection.CreateCommand()
            command.CommandText = sqlString
            command.Transaction = tx
            SetInsertBasicInfoParameters(command, basic)

            command.ExecuteNonQuery()
        Catch ex As OleDbException
            ' Logs the SQL text together with basic, the object whose values were bound, before
            ' wrapping the error in DAOException.
            LogUtil.WriteLog(ex, sqlString, basic)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes by all six key columns, including DB_YSK_BAN, so rows with other style numbers for
    ''' the same office, month, insured and insurance numbers are kept. A delete that matches no row
    ''' is not an error; ExecuteNonQuery simply affects nothing.
    ''' </summary>
    Public Sub DeleteBasicInfoSeven(ByRef tx As IDbTransaction, basic As InvoiceSevenBasicInfo2) Implements Business.Benefit.DAO.IInvoiceSevenInfoDAO.DeleteBasicInfoSeven
        Dim sqlString As String = DeleteBasicInfoSql()
        Try
            Dim command As IDbCommand = tx.Connection.CreateCommand()
            command.CommandText = sqlString
            command.Transaction = tx
            SetDeleteBasicInfoParameters(command, basic)

            command.ExecuteNonQuery()
        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sqlString, basic)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same delete-then-insert replacement as InsertBasicInfo, but on T3MEI01 and keyed
    ''' also by the service number from GetServiceNo. Only the detail line with that number is
    ''' replaced, and other detail lines of the same invoice stay.
    ''' </summary>
    Public Sub InsertDetailInfo(ByRef tx As IDbTransaction, basic As InvoiceSevenBasicInfo2) Implements Business.Benefit.DAO.IInvoiceSevenInfoDAO.InsertDetailInfo
        Try
            DeleteDetailInfoSeven(tx, basic)
            InsertDetailInfoSeven(tx, basic)
        Catch ex As DAOException
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Writes one detail line with record type code 02; the service code of basic is split into its
    ''' type and item parts by SetInsertDetailInfoParameters.
    ''' </summary>
    Public Sub InsertDetailInfoSeven(ByRef tx As IDbTransaction, basic As InvoiceSevenBasicInfo2) Implements Business.Benefit.DAO.IInvoiceSevenInfoDAO.InsertDetailInfoSeven
        Dim sqlString As String = InsertDetailInfoSql()
        Try
            Dim command As IDbCommand = tx.Connection.CreateCommand()
            command.CommandText = sqlString
            command.Transaction = tx
            SetInsertDetailInfoParameters(command, basic)

            command.ExecuteNonQuery()
        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sqlString, basic)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try
    End Sub
    ''' <summary>
    ''' The seventh key value, the service number, narrows the delete to a single detail line;
    ''' without it, every line under the six header keys would be removed.
    ''' </summary>
    Public Sub DeleteDetailInfoSeven(ByRef tx As IDbTransaction, basic As InvoiceSevenBasicInfo2) Implements Business.Benefit.DAO.IInvoiceSevenInfoDAO.DeleteDetailInfoSeven
        Dim sqlString As String = DeleteDetailInfoSql()
        Try
            Dim command As IDbCommand = tx.Connection.CreateCommand()
            command.CommandText = sqlString
            command.Transaction = tx
            SetDeleteDetailInfoParameters(command, basic)

            command.ExecuteNonQuery()
        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sqlString, basic)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the T3SYU01 summary row keyed by the same six columns as the header row. The delete
    ''' ignores the service code, so every summary row under that key is removed before the single
    ''' insert, whatever its service type code.
    ''' </summary>
    Public Sub InsertSummaryInfo(ByRef tx As IDbTransaction, basic As InvoiceSevenBasicInfo2) Implements Business.Benefit.DAO.IInvoiceSevenInfoDAO.InsertSummaryInfo
        Try
            DeleteSummaryInfoSeven(tx, basic)
            InsertSummaryInfoSeven(tx, basic)
        Catch ex As DAOException
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one summary row with record type code 10, holding the total unitage and the claimed
    ''' amount taken from basic.
    ''' </summary>
    Public Sub InsertSummaryInfoSeven(ByRef tx As IDbTransaction, basic As InvoiceSevenBasicInfo2) Implements Business.Benefit.DAO.IInvoiceSevenInfoDAO.InsertSummaryInfoSeven
        Dim sqlString As String = InsertSummaryInfoSql()
        Try
            Dim command As IDbCommand = tx.Connection.CreateCommand()
            command.CommandText = sqlString
            command.Transaction = tx
            SetInsertSummaryInfoParameters(command, basic)

            command.ExecuteNonQuery()
        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sqlString, basic)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try
    End Sub
    Public Sub DeleteSummaryInfoSeven(ByRef tx As IDbTransaction, basic As InvoiceSevenBasicInfo2) Implements Business.Benefit.DAO.IInvoiceSevenInfoDAO.DeleteSummaryInfoSeven
        Dim sqlString As String = DeleteSummaryInfoSql()
        Try
            Dim command As IDbCommand = tx.Connection.CreateCommand()
            command.CommandText = sqlString
            command.Transaction = tx
            SetDeleteSummaryInfoParameters(command, basic)

            command.ExecuteNonQuery()
        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sqlString, basic)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the read query. KHN1 supplies the per-insured header fields, MEI1 the detail lines
    ''' and SYU1 the totals, all linked on the same six key columns. MST supplies two master counts,
    ''' matched by the detail line's service type and item code.
    ''' </summary>
    Private Function CreateFindSql2() As String
        Dim sql As New StringBuilder
        sql.Append("SELECT ")
        sql.Append("    KHN1.DB_JGS_BAN, ")
        sql.Append("    KHN1.DB_SVSTKY_YMM, ")
        sql.Append("    KHN1.DB_SKYYMMJUN_BAN, ")
        sql.Append("    KHN1.DB_YSK_BAN, ")
        sql.Append("    KHN1.DB_HHS_BAN, ")
        sql.Append("    KHN1.DB_PWI_BAN, ")
        sql.Append("    KHN1.DB_BTH_YMD, ")
        sql.Append("    KHN1.DB_SEX_COD, ")
        sql.Append("    KHN1.DB_YKGJTIKBN_COD, ")
        sql.Append("    KHN1.DB_ATVSTA_YMD, ")
        sql.Append("    KHN1.DB_ATVEND_YMD, ")
        sql.Append("    KHN1.DB_KH1FTS_BAN, ")
        sql.Append("    KHN1.DB_KH1JKS_BAN, ")
        sql.Append("    KHN1.DB_KYTSVPMAK_KBN, ")
        sql.Append("    KHN1.DB_KYTCASJGS_BAN, ")
        sql.Append("    KHN1.DB_STR_YMD, ")
        sql.Append("    MEI1.DB_MSIJHOJUN_BAN, ")
        sql.Append("    MEI1.DB_SVSSYU_COD, ")
        sql.Append("    MEI1.DB_SVSKMK_COD, ")
        sql.Append("    MEI1.DB_TNI_TNI, ")
        sql.Append("    MEI1.DB_DAYKAI_SUU,  ")
        sql.Append("    MEI1.DB_SVS_TNI, ")
        sql.Append("    MEI1.DB_SUM_MEM, ")
        sql.Append("    MEI1.DB_TNI_TNK, ")
        sql.Append("    SYU1.DB_HKNTNIGKI_SUU, ")
        sql.Append("    SYU1.DB_HKNSKY_GAK, ")
        sql.Append("    MST.DB_SGN_SUU, ")
        sql.Append("    MST.DB_SNT_SUU  ")
        sql.Append("FROM ")
        sql.Append("    T3KHN01 AS KHN1, ")
        sql.Append("    T3MEI01 AS MEI1, ")
        sql.Append("    T3SYU01 AS SYU1, ")
        sql.Append("    T1MST04 AS MST,  ")

        sql.Append("    KHN1 INNER JOIN MEI1 ON ( KHN1.DB_JGS_BAN = MEI1.DB_JGS_BAN ")
        sql.Append("    AND KHN1.DB_SVSTKY_YMM = MEI1.DB_SVSTKY_YMM ")
        sql.Append("    AND KHN1.DB_SKYYMMJUN_BAN = MEI1.DB_SKYYMMJUN_BAN ")
        sql.Append("    AND KHN1.DB_YSK_BAN = MEI1.DB_YSK_BAN ")
        sql.Append("    AND KHN1.DB_HHS_BAN = MEI1.DB_HHS_BAN ")
        sql.Append("    AND KHN1.DB_PWI_BAN = MEI1.DB_PWI_BAN ), ")

        sql.Append("    KHN1 INNER JOIN SYU1 ON ( KHN1.DB_JGS_BAN = SYU1.DB_JGS_BAN ")
        sql.Append("    AND KHN1.DB_SVSTKY_YMM = SYU1.DB_SVSTKY_YMM ")
        sql.Append("    AND KHN1.DB_SKYYMMJUN_BAN = SYU1.DB_SKYYMMJUN_BAN ")
        sql.Append("    AND KHN1.DB_YSK_BAN = SYU1.DB_YSK_BAN ")
        sql.Append("    AND KHN1.DB_HHS_BAN = SYU1.DB_HHS_BAN ")
        sql.Append("    AND KHN1.DB_PWI_BAN = SYU1.DB_PWI_BAN ) ")
        sql.Append("WHERE ")
        sql.Append("        MEI1.DB_SVSSYU_COD = MST.DB_SVSSYU_COD ")
        sql.Append("    AND MEI1.DB_SVSKMK_COD = MST.DB_SVSKMK_COD ")
        ' Appends '01' to the service month so that the month compares as the first day of that
        ' month against the master's start and end day strings. A master row counts only if that
        ' day falls within its period, with both ends included. The comparison is between strings,
        ' so both sides must share the same fixed-width digit layout.
        sql.Append("    AND KHN1.DB_SVSTKY_YMM + '01' >= MST.DB_TKYSTA_YMD ")
        sql.Append("    AND KHN1.DB_SVSTKY_YMM + '01' <= MST.DB_TKYEND_YMD ")

        ' The five placeholders are filled by SetFindParameters2 in this exact order: office,
        ' service month, sequence number, insured number, insurance number.
        sql.Append("    AND KHN1.DB_JGS_BAN = ?  ")
        sql.Append("    AND KHN1.DB_SVSTKY_YMM = ? ")
        sql.Append("    AND KHN1.DB_SKYYMMJUN_BAN = ? ")
        sql.Append("    AND KHN1.DB_HHS_BAN = ? ")
        sql.Append("    AND KHN1.DB_PWI_BAN = ? ")
        ' The style number is not a parameter: only rows with one of these two fixed values are
        ' read, whatever style number pkBasic holds.
        sql.Append("    AND KHN1.DB_YSK_BAN IN ('12','24') ")

        ' Sorting by insured number, insurance number and then detail sequence number returns each
        ' person's detail lines in sequence order.
        sql.Append("ORDER BY KHN1.DB_HHS_BAN, KHN1.DB_PWI_BAN, MEI1.DB_MSIJHOJUN_BAN ")
        Return sql.ToString()
    End Function

    ''' <summary>
    ''' Seventeen columns against seventeen placeholders. SetInsertBasicInfoParameters must add its
    ''' values in this column order, since a value added out of place is written into the wrong
    ''' column.
    ''' </summary>
    Private Function InsertBasicInfoSql() As String
        Dim sql As New StringBuilder
        sql.Append("INSERT INTO T3KHN01 (")
        sql.Append("    DB_JGS_BAN, ")
        sql.Append("    DB_SVSTKY_YMM, ")
        sql.Append("    DB_SKYYMMJUN_BAN, ")
        sql.Append("    DB_YSK_BAN, ")
        sql.Append("    DB_HHS_BAN, ")
        sql.Append("    DB_PWI_BAN, ")
        'Add Start 2017/10/04
        sql.Append("    DB_RECSYB_COD, ")
        'Add End 2017/10/04
        sql.Append("    DB_BTH_YMD, ")
        sql.Append("    DB_SEX_COD, ")
        sql.Append("    DB_YKGJTIKBN_COD, ")
        sql.Append("    DB_ATVSTA_YMD, ")
        sql.Append("    DB_ATVEND_YMD, ")
        sql.Append("    DB_KH1FTS_BAN, ")
        sql.Append("    DB_KH1JKS_BAN, ")
        sql.Append("    DB_KYTSVPMAK_KBN, ")
        sql.Append("    DB_KYTCASJGS_BAN, ")
        sql.Append("    DB_STR_YMD) ")
        sql.Append("VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)")
        Return sql.ToString()
    End Function

    ''' <summary>
    ''' Uses the same six columns that the find query's join conditions use to link header, detail
    ''' and summary rows.
    ''' </summary>
    Private Function DeleteBasicInfoSql() As String
        Dim sql As New StringBuilder
        sql.Append("DELETE FROM T3KHN01 ")
        sql.Append("WHERE ")
        sql.Append("        DB_JGS_BAN = ? ")
        sql.Append("    AND DB_SVSTKY_YMM = ? ")
        sql.Append("    AND DB_SKYYMMJUN_BAN = ? ")
        sql.Append("    AND DB_YSK_BAN = ? ")
        sql.Append("    AND DB_HHS_BAN = ? ")
        sql.Append("    AND DB_PWI_BAN = ? ")
        Return sql.ToString()
    End Function

    ''' <summary>
    ''' Fifteen columns and placeholders; the record type code sits between the service item code
    ''' and the unitage, where SetInsertDetailInfoParameters adds the literal 02.
    ''' </summary>
    Private Function InsertDetailInfoSql() As String
        Dim sql As New StringBuilder
        sql.Append("INSERT INTO T3MEI01 (")
        sql.Append("    DB_JGS_BAN, ")
        sql.Append("    DB_SVSTKY_YMM, ")
        sql.Append("    DB_SKYYMMJUN_BAN, ")
        sql.Append("    DB_YSK_BAN, ")
        sql.Append("    DB_HHS_BAN, ")
        sql.Append("    DB_PWI_BAN, ")
        sql.Append("    DB_MSIJHOJUN_BAN, ")
        sql.Append("    DB_SVSSYU_COD, ")
        sql.Append("    DB_SVSKMK_COD, ")
        'Add Start 2017/10/04
        sql.Append("    DB_RECSYB_COD, ")
        'Add End 2017/10/04
        sql.Append("    DB_TNI_TNI, ")
        sql.Append("    DB_DAYKAI_SUU, ")
        sql.Append("    DB_SVS_TNI, ")
        sql.Append("    DB_SUM_MEM, ")
        sql.Append("    DB_TNI_TNK) ")
        sql.Append("VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)")
        Return sql.ToString()
    End Function

    ''' <summary>
    ''' Differs from the header and summary deletes only by the detail sequence column at the end.
    ''' </summary>
    Private Function DeleteDetailInfoSql() As String
        Dim sql As New StringBuilder
        sql.Append("DELETE FROM T3MEI01 ")
        sql.Append("WHERE ")
        sql.Append("        DB_JGS_BAN = ? ")
        sql.Append("    AND DB_SVSTKY_YMM = ? ")
        sql.Append("    AND DB_SKYYMMJUN_BAN = ? ")
        sql.Append("    AND DB_YSK_BAN = ? ")
        sql.Append("    AND DB_HHS_BAN = ? ")
        sql.Append("    AND DB_PWI_BAN = ? ")
        sql.Append("    AND DB_MSIJHOJUN_BAN = ? ")
        Return sql.ToString()
    End Function

    ''' <summary>
    ''' Ten columns and placeholders; the summary stores only the service type code, not the item
    ''' code.
    ''' </summary>
    Private Function InsertSummaryInfoSql() As String
        Dim sql As New StringBuilder
        sql.Append("INSERT INTO T3SYU01 (")
        sql.Append("    DB_JGS_BAN, ")
        sql.Append("    DB_SVSTKY_YMM, ")
        sql.Append("    DB_SKYYMMJUN_BAN, ")
        sql.Append("    DB_YSK_BAN, ")
        sql.Append("    DB_HHS_BAN, ")
        sql.Append("    DB_PWI_BAN, ")
        sql.Append("    DB_SVSSYU_COD, ")
        'Add Start 2017/10/04
        sql.Append("    DB_RECSYB_COD, ")
        'Add End 2017/10/04
        sql.Append("    DB_HKNTNIGKI_SUU, ")
        sql.Append("    DB_HKNSKY_GAK) ")
        sql.Append("VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)")
        Return sql.ToString()
    End Function

    ''' <summary>
    ''' Uses the same six-column key as the header delete, so it clears every summary row stored
    ''' under that key.
    ''' </summary>
    Private Function DeleteSummaryInfoSql() As String
        Dim sql As New StringBuilder
        sql.Append("DELETE FROM T3SYU01 ")
        sql.Append("WHERE ")
        sql.Append("        DB_JGS_BAN = ? ")
        sql.Append("    AND DB_SVSTKY_YMM = ? ")
        sql.Append("    AND DB_SKYYMMJUN_BAN = ? ")
        sql.Append("    AND DB_YSK_BAN = ? ")
        sql.Append("    AND DB_HHS_BAN = ? ")
        sql.Append("    AND DB_PWI_BAN = ? ")
        Return sql.ToString()
    End Function


    ''' <summary>
    ''' Clears any earlier parameters so that the command carries exactly the five values the find
    ''' query expects. The names with the KHN1 prefix are labels only, because binding is by
    ''' position.
    ''' </summary>
    Private Sub SetFindParameters2(ByRef command As IDbCommand, basic As InvoiceSevenBasicInfo2)
        command.Parameters.Clear()
        command.Parameters.Add(New OleDbParameter("KHN1.DB_JGS_BAN", basic.GetOfficeNo()))
        command.Parameters.Add(New OleDbParameter("KHN1.DB_SVSTKY_YMM", basic.GetServiceMonth()))
        command.Parameters.Add(New OleDbParameter("KHN1.DB_SKYYMMJUN_BAN", basic.GetInvoiceYmmSeqNo()))
        command.Parameters.Add(New OleDbParameter("KHN1.DB_HHS_BAN", basic.GetInsuredNo()))
        command.Parameters.Add(New OleDbParameter("KHN1.DB_PWI_BAN", basic.GetInsuranceNo()))
    End Sub

    ''' <summary>
    ''' The order must follow InsertBasicInfoSql column by column, including the record type literal
    ''' 01 in seventh place, between the insurance number and the birthday.
    ''' </summary>
    Private Sub SetInsertBasicInfoParameters(ByRef command As IDbCommand, basic As InvoiceSevenBasicInfo2)
        command.Parameters.Clear()
        command.Parameters.Add(New OleDbParameter("DB_JGS_BAN", basic.GetOfficeNo()))
        command.Parameters.Add(New OleDbParameter("DB_SVSTKY_YMM", basic.GetServiceMonth()))
        command.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", basic.GetInvoiceYmmSeqNo()))
        command.Parameters.Add(New OleDbParameter("DB_YSK_BAN", basic.GetStyleNo()))
        command.Parameters.Add(New OleDbParameter("DB_HHS_BAN", basic.GetInsuredNo()))
        command.Parameters.Add(New OleDbParameter("DB_PWI_BAN", basic.GetInsuranceNo()))
        'Add Start 2017/10/04
        command.Parameters.Add(New OleDbParameter("DB_RECSYB_COD", "01")) '01:被保険者データ
        'Add End 2017/10/04
        command.Parameters.Add(New OleDbParameter("DB_BTH_YMD", basic.GetBirthDay()))
        command.Parameters.Add(New OleDbParameter("DB_SEX_COD", basic.GetGenderCode()))
        command.Parameters.Add(New OleDbParameter("DB_YKGJTIKBN_COD", basic.GetCareStateCode()))
        command.Parameters.Add(New OleDbParameter("DB_ATVSTA_YMD", basic.GetUserInsuranceStartYmd()))
        command.Parameters.Add(New OleDbParameter("DB_ATVEND_YMD", basic.GetUserInsuranceEndYmd()))
        command.Parameters.Add(New OleDbParameter("DB_KH1FTS_BAN", basic.GetDefrayerNo()))
        command.Parameters.Add(New OleDbParameter("DB_KH1JKS_BAN", basic.GetBeneficiaryNo()))
        command.Parameters.Add(New OleDbParameter("DB_KYTSVPMAK_KBN", basic.GetBusinessOfficeType()))
        command.Parameters.Add(New OleDbParameter("DB_KYTCASJGS_BAN", basic.GetChargeCareManagerNumber()))
        command.Parameters.Add(New OleDbParameter("DB_STR_YMD", basic.GetCreationDate()))
    End Sub

    ''' <summary>
    ''' Adds six key values in the order of the WHERE clause in DeleteBasicInfoSql. They are read
    ''' from basic through the same getters as in the insert, so a delete and an insert on one basic
    ''' object address the same row.
    ''' </summary>
    Private Sub SetDeleteBasicInfoParameters(ByRef command As IDbCommand, basic As InvoiceSevenBasicInfo2)
        command.Parameters.Clear()
        command.Parameters.Add(New OleDbParameter("DB_JGS_BAN", basic.GetOfficeNo()))
        command.Parameters.Add(New OleDbParameter("DB_SVSTKY_YMM", basic.GetServiceMonth()))
        command.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", basic.GetInvoiceYmmSeqNo()))
        command.Parameters.Add(New OleDbParameter("DB_YSK_BAN", basic.GetStyleNo()))
        command.Parameters.Add(New OleDbParameter("DB_HHS_BAN", basic.GetInsuredNo()))
        command.Parameters.Add(New OleDbParameter("DB_PWI_BAN", basic.GetInsuranceNo()))
    End Sub

    ''' <summary>
    ''' Supplies fifteen values in the column order of InsertDetailInfoSql.
    ''' </summary>
    Private Sub SetInsertDetailInfoParameters(ByRef command As IDbCommand, basic As InvoiceSevenBasicInfo2)
        command.Parameters.Clear()
        command.Parameters.Add(New OleDbParameter("DB_JGS_BAN", basic.GetOfficeNo()))
        command.Parameters.Add(New OleDbParameter("DB_SVSTKY_YMM", basic.GetServiceMonth()))
        command.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", basic.GetInvoiceYmmSeqNo()))
        command.Parameters.Add(New OleDbParameter("DB_YSK_BAN", basic.GetStyleNo()))
        command.Parameters.Add(New OleDbParameter("DB_HHS_BAN", basic.GetInsuredNo()))
        command.Parameters.Add(New OleDbParameter("DB_PWI_BAN", basic.GetInsuranceNo()))
        command.Parameters.Add(New OleDbParameter("DB_MSIJHOJUN_BAN", basic.GetServiceNo())) 'Upd 2017/10/04
        ' Splits the service code: characters 0 to 1 become the type code and characters 2 to 5
        ' the item code, so a six-character code such as ABCDEF is stored as AB and CDEF. The
        ' code's string form needs at least six characters, or Substring throws
        ' ArgumentOutOfRangeException, which is not an OleDbException and so is neither logged nor
        ' wrapped. Any characters after the sixth are dropped.
        command.Parameters.Add(New OleDbParameter("DB_SVSSYU_COD", basic.GetServiceCode().ToString.Substring(0, 2)))
        command.Parameters.Add(New OleDbParameter("DB_SVSKMK_COD", basic.GetServiceCode().ToString.Substring(2, 4)))
        'Add Start 2017/10/04
        command.Parameters.Add(New OleDbParameter("DB_RECSYB_COD", "02")) '02: 　被保介護シヨン（明細）データ
        'Add End 2017/10/04
        command.Parameters.Add(New OleDbParameter("DB_TNI_TNI", basic.GetUnitage()))
        command.Parameters.Add(New OleDbParameter("DB_DAYKAI_SUU", basic.GetTimes()))
        command.Parameters.Add(New OleDbParameter("DB_SVS_TNI", basic.GetServiceUnitage()))
        command.Parameters.Add(New OleDbParameter("DB_SUM_MEM", basic.GetRecapitulation()))
        command.Parameters.Add(New OleDbParameter("DB_TNI_TNK", basic.GetUnitPrice()))
    End Sub

    ''' <summary>
    ''' Adds the service number as the seventh key after the six header keys, matching
    ''' DeleteDetailInfoSql.
    ''' </summary>
    Private Sub SetDeleteDetailInfoParameters(ByRef command As IDbCommand, basic As InvoiceSevenBasicInfo2)
        command.Parameters.Clear()
        command.Parameters.Add(New OleDbParameter("DB_JGS_BAN", basic.GetOfficeNo()))
        command.Parameters.Add(New OleDbParameter("DB_SVSTKY_YMM", basic.GetServiceMonth()))
        command.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", basic.GetInvoiceYmmSeqNo()))
        command.Parameters.Add(New OleDbParameter("DB_YSK_BAN", basic.GetStyleNo()))
        command.Parameters.Add(New OleDbParameter("DB_HHS_BAN", basic.GetInsuredNo()))
        command.Parameters.Add(New OleDbParameter("DB_PWI_BAN", basic.GetInsuranceNo()))
        command.Parameters.Add(New OleDbParameter("DB_MSIJHOJUN_BAN", basic.GetServiceNo()))
    End Sub

    ''' <summary>
    ''' Supplies ten values in the column order of InsertSummaryInfoSql; the record type literal 10
    ''' goes between the service type code and the unitage total.
    ''' </summary>
    Private Sub SetInsertSummaryInfoParameters(ByRef command As IDbCommand, basic As InvoiceSevenBasicInfo2)
        command.Parameters.Clear()
        command.Parameters.Add(New OleDbParameter("DB_JGS_BAN", basic.GetOfficeNo()))
        command.Parameters.Add(New OleDbParameter("DB_SVSTKY_YMM", basic.GetServiceMonth()))
        command.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", basic.GetInvoiceYmmSeqNo()))
        command.Parameters.Add(New OleDbParameter("DB_YSK_BAN", basic.GetStyleNo()))
        command.Parameters.Add(New OleDbParameter("DB_HHS_BAN", basic.GetInsuredNo()))
        command.Parameters.Add(New OleDbParameter("DB_PWI_BAN", basic.GetInsuranceNo()))
        ' Stores the same first two characters of the service code that the detail insert writes
        ' as its type code, so here the code needs at least two characters.
        command.Parameters.Add(New OleDbParameter("DB_SVSSYU_COD", basic.GetServiceCode().ToString.Substring(0, 2)))
        'Add Start 2017/10/06
        command.Parameters.Add(New OleDbParameter("DB_RECSYB_COD", "10"))
        'Add End 2017/10/06
        command.Parameters.Add(New OleDbParameter("DB_HKNTNIGKI_SUU", basic.GetServiceUnitageTotal()))
        command.Parameters.Add(New OleDbParameter("DB_HKNSKY_GAK", basic.GetAmountClaimed()))
    End Sub

    ''' <summary>
    ''' Binds the same six key values as the header delete, matching the WHERE clause of
    ''' DeleteSummaryInfoSql.
    ''' </summary>
    Private Sub SetDeleteSummaryInfoParameters(ByRef command As IDbCommand, basic As InvoiceSevenBasicInfo2)
        command.Parameters.Clear()
        command.Parameters.Add(New OleDbParameter("DB_JGS_BAN", basic.GetOfficeNo()))
        command.Parameters.Add(New OleDbParameter("DB_SVSTKY_YMM", basic.GetServiceMonth()))
        command.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", basic.GetInvoiceYmmSeqNo()))
        command.Parameters.Add(New OleDbParameter("DB_YSK_BAN", basic.GetStyleNo()))
        command.Parameters.Add(New OleDbParameter("DB_HHS_BAN", basic.GetInsuredNo()))
        command.Parameters.Add(New OleDbParameter("DB_PWI_BAN", basic.GetInsuranceNo()))
    End Sub

    ''' <summary>
    ''' Turns one joined row into an InvoiceSevenBasicInfo2. Header fields go onto the User from
    ''' UserLedger and onto the new object, then the detail, summary and master columns are copied
    ''' field by field. Columns are read by name without table prefixes; each name read here appears
    ''' once in the SELECT list of CreateFindSql2, and adding a second column with the same name
    ''' would make the lookup ambiguous.
    ''' </summary>
    Private Function AssembleBasicInfo2(dataReader As IDataReader) As InvoiceSevenBasicInfo2
        ' The user is looked up by the insured and insurance numbers from the row, and the
        ' following lines write gender, birthday and creation date onto that user object.
        Dim userInfo As User = UserLedger.GetInstance().GetUser( _
                            DBUtil.ToStr(dataReader("DB_HHS_BAN")), _
                            DBUtil.ToStr(dataReader("DB_PWI_BAN")))
        ' Only the code 1 maps to Male; every other value, including an empty string, maps to
        ' Female.
        If DBUtil.ToStr(dataReader("DB_SEX_COD")) = "1" Then
            userInfo.SetGender(User.Gender.Male)
        Else
            userInfo.SetGender(User.Gender.Female)
        End If
        userInfo.SetBirthDay(DBUtil.ToStr(dataReader("DB_BTH_YMD")))
        userInfo.GetUserService().SetCreationDate(DBUtil.ToStr(dataReader("DB_STR_YMD")))

        Dim basicInfo As New InvoiceSevenBasicInfo2(userInfo)
        basicInfo.SetServiceMonth(DBUtil.ToStr(dataReader("DB_SVSTKY_YMM")))
        ' Passed as the raw reader value rather than through a DBUtil conversion like the other
        ' columns, so the setter receives whatever type the provider returns for this column.
        basicInfo.SetInvoiceYmmSeqNo(dataReader("DB_SKYYMMJUN_BAN"))
        basicInfo.SetStyleNo(DBUtil.ToStr(dataReader("DB_YSK_BAN")))
        basicInfo.SetCareStateCode( _
                                    DBUtil.ToStr(dataReader("DB_ATVSTA_YMD")), _
                                    DBUtil.ToStr(dataReader("DB_ATVEND_YMD")), _
                                    DBUtil.ToStr(dataReader("DB_YKGJTIKBN_COD")))
        basicInfo.SetBusinessOfficeType(DBUtil.ToStr(dataReader("DB_KYTSVPMAK_KBN")))
        basicInfo.SetDefrayerNo(DBUtil.ToStr(dataReader("DB_KH1FTS_BAN")))
        basicInfo.SetBeneficiaryNo(DBUtil.ToStr(dataReader("DB_KH1JKS_BAN")))
        basicInfo.SetChargeCareManagerNumber(DBUtil.ToStr(dataReader("DB_KYTCASJGS_BAN")))
        ' Joins the two stored parts back into one code, the reverse of the split done on insert:
        ' AB and CDEF give ABCDEF.
        basicInfo.SetServiceCode(DBUtil.ToStr(dataReader("DB_SVSSYU_COD")) + DBUtil.ToStr(dataReader("DB_SVSKMK_COD")))
        basicInfo.SetUnitage(DBUtil.ToInt(dataReader("DB_TNI_TNI")))
        ' Converted to a Short, so the stored unit price must fit that type's range, at most
        ' 32767.
        basicInfo.SetUnitPrice(DBUtil.ToShort(dataReader("DB_TNI_TNK")))
        basicInfo.SetAmountClaimed(DBUtil.ToLng(dataReader("DB_HKNSKY_GAK")))
        basicInfo.SetRecapitulation(DBUtil.ToStr(dataReader("DB_SUM_MEM")))

        basicInfo.SetServiceNo(DBUtil.ToStr(dataReader("DB_MSIJHOJUN_BAN")))
        basicInfo.SetTimes(DBUtil.ToInt(dataReader("DB_DAYKAI_SUU")))
        basicInfo.SetServiceUnitageTotal(DBUtil.ToInt(dataReader("DB_HKNTNIGKI_SUU")))
        basicInfo.SetServiceUnitage(DBUtil.ToInt(dataReader("DB_SVS_TNI")))
        ' These two values come from the master row selected by service code and period, not from
        ' the invoice tables, and no insert in this class writes them back.
        basicInfo.SetLimitCount(DBUtil.ToInt(dataReader("DB_SGN_SUU")))
        basicInfo.SetCalcPriod(DBUtil.ToStr(dataReader("DB_SNT_SUU")))
        Return basicInfo
    End Function

End Class
