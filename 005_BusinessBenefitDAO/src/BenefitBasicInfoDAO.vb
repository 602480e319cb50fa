' Reads and writes the basic-information rows of a benefit management ledger in table T3KYU01,
' keyed by six columns: office number, service month, invoice sequence number, insured number,
' insurer number and style number. Writes run on the caller's transaction, while the two lookups
' run on a plain connection. Every statement is OLE DB SQL with positional ? placeholders, so each
' Set...Parameters method must add its parameters in exactly the order its SQL lists them. A
' replace is done as a delete followed by an insert on the same key, and a lookup maps at most one
' row into a BenefitBasicInfo built around a User taken from UserLedger. Only OleDbException is
' logged and rewrapped as DAOException with the EKD002 UI message; other exceptions pass through
' unchanged.
Imports System.Text
Imports Business.Benefit.TO
Imports Business.Ledger.MUser
Imports Business.Ledger.MUser.TO
Imports Util
Imports Util.Resource
Imports DAO

''' <summary>
''' The class holds no per-call state, so one instance can serve all callers; the connection or
''' transaction is passed in on each call.
''' </summary>
Public Class BenefitBasicInfoDAO
    Implements IBenefitBasicInfoDAO
    ''' <summary>
    ''' Created when the class is first used; together with the private constructor, this is the
    ''' only instance GetInstance hands out.
    ''' </summary>
    Private Shared singleton As BenefitBasicInfoDAO = New BenefitBasicInfoDAO

    ''' <summary>
    '''   インスタンスを取得する。
    ''' </summary>
    ''' <returns>インスタンス</returns>
    Public Shared Function GetInstance() As BenefitBasicInfoDAO
        Return singleton
    End Function

    ''' <summary>
    ''' Private so that instances can only be obtained through GetInstance.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    '''   給付管理の基本情報を作成する。
    ''' </summary>
    ''' <param name="tx">トランザクション</param>
    ''' <param name="basic">給付管理台帳基本情報TO</param>
    Public Sub InsertBasicBenefit(ByRef tx As IDbTransaction, ByVal basic As BenefitBasicInfo) Implements IBenefitBasicInfoDAO.InsertBasicBenefit
        Try
            ' Deleting first makes this a replace: whether or not a row with the same six key
            ' values exists, one row holding basic's values remains once both statements succeed.
            ' Both statements run on tx and nothing here commits, so if the insert fails, the
            ' caller's rollback also undoes the delete.
            DeleteBasicBenefit(tx, basic)
            InsertOnlyBasicBenefit(tx, basic)
        Catch ex As DAOException
            ' Each step has already logged its OleDbException and wrapped it in a DAOException, so
            ' that exception is passed straight on to the caller.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    '''   給付管理台帳基本情報を登録する。
    ''' </summary>
    ''' <param name="tx">トランザクション</param>
    ''' <param name="basic">給付管理台帳基本情報TO</param>
    Public Sub InsertOnlyBasicBenefit(ByRef tx As IDbTransaction, ByVal basic As BenefitBasicInfo) Implements IBenefitBasicInfoDAO.InsertOnlyBasicBenefit
        Dim sql As String = Me.CreateInsertBasicSql()

        Try
            ' The command comes from the transaction's own connection and must also have
            ' Transaction set, because ADO.NET refuses to execute a command on a connection with a
            ' pending local transaction unless the command is enlisted in it.
            Dim command As IDbCommand = tx.Connection.CreateCommand
            command.CommandText = sql
            command.Transaction = tx
            Me.SetInsertBasicParameters(command, basic)
            ' The number of rows affected is not checked.
            command.ExecuteNonQuery()
        Catch ex As System.Data.OleDb.OleDbException
            ' The SQL and basic are both logged so the failing statement and its input values can
            ' be seen; the original OleDbException is kept as the inner exception.
            Logger.LogUtil.WriteLog(ex, sql, basic)
            Throw New DAOException(UIMessageResource.GetInstance.GetUIMessage("EKD002").GetMessage, ex)
        End Try
    End Sub


    ''' <summary>
    '''   給付管理台帳基本情報を削除する。
    ''' </summary>
    ''' <param name="tx">トランザクション</param>
    ''' <param name="basic">給付管理台帳基本情報TO</param>
    Public Sub DeleteBasicBenefit(ByRef tx As IDbTransaction, ByVal basic As BenefitBasicInfo) Implements IBenefitBasicInfoDAO.DeleteBasicBenefit
        Dim sql As String = Me.CreateDeleteBasicSql()

        Try
            Dim command As IDbCommand = tx.Connection.CreateCommand
            command.CommandText = sql
            command.Transaction = tx
            ' The WHERE clause uses all six key columns. If no row matches, the statement affects
            ' zero rows without raising an error, which lets InsertBasicBenefit call it
            ' unconditionally.
            Me.SetDeleteBasicParameters(command, basic)
            command.ExecuteNonQuery()
        Catch ex As System.Data.OleDb.OleDbException
            Logger.LogUtil.WriteLog(ex, sql, basic)
            Throw New DAOException(UIMessageResource.GetInstance.GetUIMessage("EKD002").GetMessage, ex)
        End Try
    End Sub

    ''' <summary>
    '''   給付管理台帳基本情報を検索する。
    ''' </summary>
    ''' <param name="con">コネクション</param>
    ''' <param name="basic">給付管理台帳基本情報TO</param>
    ''' <returns>給付管理台帳基本情報が登録されていた場合は、その情報をBenefitBasicInfoで返す。
    ''' 登録されていない場合はnullを返す</returns>
    Public Function FindBasicBenefit(ByRef con As IDbConnection, ByVal basic As BenefitBasicInfo) As BenefitBasicInfo Implements IBenefitBasicInfoDAO.FindBasicBenefit
        'SQL作成
        Dim sql As String = Me.CreateFindBasicSql()

        Try
            ' This command has no transaction attached; it runs only on the connection passed in.
            Dim command As IDbCommand = con.CreateCommand
            command.CommandText = sql
            command.Connection = con
            Me.SetFindBasicParameters(command, basic)

            Dim basicInfo As BenefitBasicInfo = Nothing
            Dim dr As IDataReader = command.ExecuteReader
            Try
                ' Only the first row is used, because Exit While stops after it and any further
                ' matching rows are ignored. With no rows, the loop body never runs and Nothing is
                ' returned.
                While dr.Read
                    basicInfo = Me.AssembleBasicInfo(dr)
                    Exit While
                End While
            Finally
                ' Closing the reader in Finally frees it even when AssembleBasicInfo throws, so
                ' the connection is not left with an open reader.
                dr.Close()
            End Try

            Return basicInfo
        Catch ex As System.Data.OleDb.OleDbException
            ' Nothing is passed instead of the input TO, so the log shows only the SQL and the
            ' error.
            Logger.LogUtil.WriteLog(ex, sql, Nothing)
            Throw New DAOException(UIMessageResource.GetInstance.GetUIMessage("EKD002").GetMessage, ex)
        End Try
    End Function


    ''' <summary>
    '''   給付管理台帳基本情報をコピー用に検索する。
    ''' </summary>
    ''' <param name="con">コネクション</param>
    ''' <param name="basic">給付管理台帳基本情報TO</param>
    ''' <param name="info">コピー元の請求年月、様式番号、請求年月順序番号を含む給付管理台帳管理情報TO</param>
    ''' <returns>給付管理台帳基本情報が登録されていた場合は、その情報をBenefitBasicInfoで返す。
    ''' 登録されていない場合はnullを返す</returns>
    Public Function FindCopyBasicBenefit(ByRef con As IDbConnection, ByVal basic As BenefitBasicInfo _
                                    , ByVal info As BenefitCreationInfo) As BenefitBasicInfo Implements IBenefitBasicInfoDAO.FindCopyBasicBenefit
        'SQL作成
        Dim sql As String = Me.CreateFindBasicSql()

        Try
            Dim command As IDbCommand = con.CreateCommand
            command.CommandText = sql
            command.Connection = con
            ' The plain lookup SQL is reused and only the bound values differ. The row found has
            ' the same office, insured person and insurer as basic, but the service month,
            ' sequence number and style number from info. Example: if basic holds month A and info
            ' holds month B, the row for month B is returned.
            Me.SetFindCopyBasicParameters(command, basic, info)

            Dim basicInfo As BenefitBasicInfo = Nothing
            Dim dr As IDataReader = command.ExecuteReader
            Try
                While dr.Read
                    basicInfo = Me.AssembleBasicInfo(dr)
                    Exit While
                End While
            Finally
                dr.Close()
            End Try

            Return basicInfo
        Catch ex As System.Data.OleDb.OleDbException
            Logger.LogUtil.WriteLog(ex, sql, Nothing)
            Throw New DAOException(UIMessageResource.GetInstance.GetUIMessage("EKD002").GetMessage, ex)
        End Try
    End Function

    ''' <summary>
    ''' SQLを作成する
    ''' </summary>
    ''' <returns>SQL</returns>
    Private Function CreateInsertBasicSql() As String
        Dim sql As New StringBuilder
        ' Eighteen columns are listed and the VALUES clause has eighteen placeholders;
        ' SetInsertBasicParameters adds eighteen parameters in the same order. Adding a column
        ' means changing all three together.
        sql.Append("INSERT INTO T3KYU01 (")
        sql.Append("    DB_KYTCASJGS_BAN, ")
        sql.Append("    DB_SVSTSY_YMM, ")
        sql.Append("    DB_SKYYMMJUN_BAN, ")
        sql.Append("    DB_HHS_BAN, ")
        sql.Append("    DB_PWI_BAN, ")
        sql.Append("    DB_KKHSYBKBN_COD, ")
        sql.Append("    DB_YSK_BAN, ")
        sql.Append("    DB_KKHMAKKBN_COD, ")
        sql.Append("    DB_KKHMAK_YMD, ")
        sql.Append("    DB_BTH_YMD, ")
        sql.Append("    DB_SEX_COD, ")
        sql.Append("    DB_YKGJTIKBN_COD, ")
        sql.Append("    DB_LMTTKYSTR_YMM, ")
        sql.Append("    DB_LMTTKYEND_YMM, ")
        sql.Append("    DB_KYTSVPMAK_KBN, ")
        sql.Append("    DB_CCM_BAN, ")
        sql.Append("    DB_CSTJGS_BAN, ")
        sql.Append("    DB_CSTCCM_BAN) ")

        sql.Append("VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)")

        Return sql.ToString()
    End Function

    ''' <summary>
    ''' SQLを作成する
    ''' </summary>
    ''' <returns>SQL</returns>
    Private Function CreateDeleteBasicSql() As String
        Dim sql As New StringBuilder
        sql.Append("DELETE FROM T3KYU01 ")
        sql.Append("WHERE ")
        ' These six key columns form the WHERE clause shared with CreateFindBasicSql; the
        ' parameter setters bind them in exactly this order.
        sql.Append("    DB_KYTCASJGS_BAN = ? ")
        sql.Append("    AND DB_SVSTSY_YMM = ? ")
        sql.Append("    AND DB_SKYYMMJUN_BAN = ? ")
        sql.Append("    AND DB_HHS_BAN = ? ")
        sql.Append("    AND DB_PWI_BAN = ?")
        sql.Append("    AND DB_YSK_BAN = ? ")

        Return sql.ToString()
    End Function

    ''' <summary>
    ''' SQLを作成する
    ''' </summary>
    ''' <returns>SQL</returns>
    Private Function CreateFindBasicSql() As String
        ' This selects the same eighteen columns that the insert writes. AssembleBasicInfo reads
        ' them by column name, so the select order does not matter there, but the WHERE
        ' placeholders below are positional.
        Dim sql As New StringBuilder
        sql.Append("SELECT ")
        sql.Append("    DB_KYTCASJGS_BAN, ")
        sql.Append("    DB_SVSTSY_YMM, ")
        sql.Append("    DB_SKYYMMJUN_BAN, ")
        sql.Append("    DB_HHS_BAN, ")
        sql.Append("    DB_PWI_BAN, ")
        sql.Append("    DB_KKHSYBKBN_COD, ")
        sql.Append("    DB_YSK_BAN, ")
        sql.Append("    DB_KKHMAKKBN_COD, ")
        sql.Append("    DB_KKHMAK_YMD, ")
        sql.Append("    DB_BTH_YMD, ")
        sql.Append("    DB_SEX_COD, ")
        sql.Append("    DB_YKGJTIKBN_COD, ")
        sql.Append("    DB_LMTTKYSTR_YMM, ")
        sql.Append("    DB_LMTTKYEND_YMM, ")
        sql.Append("    DB_KYTSVPMAK_KBN, ")
        sql.Append("    DB_CCM_BAN, ")
        sql.Append("    DB_CSTJGS_BAN, ")
        sql.Append("    DB_CSTCCM_BAN  ")
        sql.Append("FROM T3KYU01 ")
        sql.Append("WHERE ")
        sql.Append("    DB_KYTCASJGS_BAN = ? ")
        sql.Append("    AND DB_SVSTSY_YMM = ? ")
        sql.Append("    AND DB_SKYYMMJUN_BAN = ? ")
        sql.Append("    AND DB_HHS_BAN = ? ")
        sql.Append("    AND DB_PWI_BAN = ?")
        sql.Append("    AND DB_YSK_BAN = ? ")

        Return sql.ToString()
    End Function

    ''' <summary>
    ''' SQLに給付管理台帳基本情報番号を設定する
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="basic">給付管理台帳基本情報番号TO</param>
    Private Sub SetInsertBasicParameters(ByRef command As IDbCommand, ByVal basic As BenefitBasicInfo)
        ' Clear ensures no earlier parameters remain on the command before the eighteen are added.
        ' OLE DB binds ? by position, not by the names given here, so the sequence below must
        ' follow the column list in CreateInsertBasicSql.
        command.Parameters.Clear()

        '給付管理事業所番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_KYTCASJGS_BAN", basic.GetOfficeNo()))
        'サービス提供年月
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_SVSTSY_YMM", basic.GetServiceMonth()))
        '請求年月順序番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_SKYYMMJUN_BAN", basic.GetInvoiceYmmSeqNo()))
        '被保険者番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_HHS_BAN", basic.GetInsuredNo()))
        '保険者番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_PWI_BAN", basic.GetInsuranceNo()))
        '種類区分コード
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_KKHSYBKBN_COD", basic.GetTypeDivisionCode()))
        '様式番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_YSK_BAN", basic.GetStyleNo()))
        '作成区分コード
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_KKHMAKKBN_COD", basic.GetMakingDivisionCode()))
        '作成日
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_KKHMAK_YMD", basic.GetMakingDate()))
        '生年月日
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_BTH_YMD", basic.GetBirthDay()))
        '性別コード
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_SEX_COD", basic.GetGenderCode()))
        '要介護状態区分コード
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_YKGJTIKBN_COD", basic.GetCareStateCode()))
        '利用者負担額有効期間開始年月
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_LMTTKYSTR_YMM", basic.GetUserInsuranceStartYmd()))
        '利用者負担額有効期間終了年月
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_LMTTKYEND_YMM", basic.GetUserInsuranceEndYmd()))
        '給付管理票作成区分
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_KYTSVPMAK_KBN", basic.GetCreationType()))
        '主担当介護支援専門員番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_CCM_BAN", basic.GetChargeCareManagerNumber()))
        '委託先事業所番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_CSTJGS_BAN", basic.GetConsignmentOfficeNo()))
        '委託先介護支援専門員番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_CSTCCM_BAN", basic.GetConsignmentChargeCareManagerNumber()))
    End Sub

    ''' <summary>
    ''' SQLに給付管理台帳基本情報番号を設定する
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="basic">給付管理台帳基本情報番号TO</param>
    Private Sub SetDeleteBasicParameters(ByRef command As IDbCommand, ByVal basic As BenefitBasicInfo)
        ' Binds only the six key values, in the order of the WHERE clause in CreateDeleteBasicSql.
        command.Parameters.Clear()

        '給付管理事業所番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_KYTCASJGS_BAN", basic.GetOfficeNo()))
        'サービス提供年月
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_SVSTSY_YMM", basic.GetServiceMonth()))
        '請求年月順序番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_SKYYMMJUN_BAN", basic.GetInvoiceYmmSeqNo()))
        '被保険者番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_HHS_BAN", basic.GetInsuredNo()))
        '保険者番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_PWI_BAN", basic.GetInsuranceNo()))
        '様式番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_YSK_BAN", basic.GetStyleNo()))
    End Sub

    ''' <summary>
    ''' SQLに給付管理台帳管理情報番号を設定する
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="basic">給付管理台帳管理情報番号TO</param>
    Private Sub SetFindBasicParameters(ByRef command As IDbCommand, ByVal basic As BenefitBasicInfo)
        ' Same six values in the same order as the delete, since the find SQL uses the same WHERE
        ' clause.
        command.Parameters.Clear()

        '給付管理事業所番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_KYTCASJGS_BAN", basic.GetOfficeNo()))
        'サービス提供年月
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_SVSTSY_YMM", basic.GetServiceMonth()))
        '請求年月順序番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_SKYYMMJUN_BAN", basic.GetInvoiceYmmSeqNo()))
        '被保険者番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_HHS_BAN", basic.GetInsuredNo()))
        '保険者番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_PWI_BAN", basic.GetInsuranceNo()))
        '様式番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_YSK_BAN", basic.GetStyleNo()))
    End Sub

    ''' <summary>
    ''' コピー用のSQLに給付管理台帳管理情報番号を設定する
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="basic">コピー先給付管理台帳管理情報番号TO</param>
    ''' <param name="info">コピー元の請求年月、様式番号、請求年月順序番号を含む給付管理台帳管理情報TO</param>
    Private Sub SetFindCopyBasicParameters(ByRef command As IDbCommand, ByVal basic As BenefitBasicInfo _
                                    , ByVal info As BenefitCreationInfo)
        ' Values come from two sources: office, insured and insurer numbers from basic (the copy
        ' target), and service month, sequence number and style number from info (the copy
        ' source). Positions must still match the WHERE clause, so the third parameter is info's
        ' sequence number and the sixth is info's style number.
        command.Parameters.Clear()

        '給付管理事業所番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_KYTCASJGS_BAN", basic.GetOfficeNo()))
        'サービス提供年月
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_SVSTSY_YMM", info.GetServiceYmm()))
        '請求年月順序番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_SKYYMMJUN_BAN", info.GetClaimYmmSeqNo()))
        '被保険者番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_HHS_BAN", basic.GetInsuredNo()))
        '保険者番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_PWI_BAN", basic.GetInsuranceNo()))
        '様式番号
        command.Parameters.Add(New System.Data.OleDb.OleDbParameter("DB_YSK_BAN", info.GetStyleNo()))
    End Sub

    ''' <summary>
    ''' 取得結果から給付管理台帳基本情報を作成する
    ''' </summary>
    ''' <param name="dataReader">データリーダー</param>
    ''' <returns>給付管理台帳基本情報</returns>
    Private Function AssembleBasicInfo(ByVal dataReader As IDataReader) As BenefitBasicInfo

        ' The User is looked up in UserLedger by the row's insured number and insurer number, and
        ' the row's gender and birth date are then written onto that object.
        Dim user As User = UserLedger.GetInstance.GetUser(
                            DBUtil.ToStr(dataReader("DB_HHS_BAN")),
                            DBUtil.ToStr(dataReader("DB_PWI_BAN")))
        '性別
        If DBUtil.ToStr(dataReader("DB_SEX_COD")) = "1" Then
            user.SetGender(User.Gender.Male)
        Else
            ' Every code other than "1" lands here, so any unexpected gender code is read as
            ' Female.
            user.SetGender(User.Gender.Female)
        End If
        '生年月日
        user.SetBirthDay(DBUtil.ToStr(dataReader("DB_BTH_YMD")))

        ' Values are read from the reader by column name, mostly as strings through DBUtil.ToStr.
        ' The invoice sequence number is converted with CInt instead, so that column must hold a
        ' value that converts to Integer. The period start, period end and care state code are
        ' passed to SetCareStateCode together.
        Dim info As New BenefitBasicInfo(user)
        'サービス提供年月
        info.SetServiceMonth(DBUtil.ToStr(dataReader("DB_SVSTSY_YMM")))
        '請求年月順序番号
        info.SetInvoiceYmmSeqNo(CInt(dataReader("DB_SKYYMMJUN_BAN")))
        '様式番号
        info.SetStyleNo(DBUtil.ToStr(dataReader("DB_YSK_BAN")))
        '作成区分
        info.SetMakingDivisionCode(DBUtil.ToStr(dataReader("DB_KKHMAKKBN_COD")))
        '作成日
        info.SetMakingDate()
        '利用者要介護状態区分
        info.SetCareStateCode(
                    DBUtil.ToStr(dataReader("DB_LMTTKYSTR_YMM")),
                    DBUtil.ToStr(dataReader("DB_LMTTKYEND_YMM")),
                    DBUtil.ToStr(dataReader("DB_YKGJTIKBN_COD")))
        '給付管理票作成区分
        info.SetCreationType(DBUtil.ToStr(dataReader("DB_KYTSVPMAK_KBN")))
        '主担当介護支援専門員番号
        info.SetChargeCareManagerNumber(DBUtil.ToStr(dataReader("DB_CCM_BAN")))
        '委託先事業所番号
        info.SetConsignmentOfficeNo(DBUtil.ToStr(dataReader("DB_CSTJGS_BAN")))
        '委託先介護支援専門員番号
        info.SetConsignmentChargeCareManagerNumber(DBUtil.ToStr(dataReader("DB_CSTCCM_BAN")))

        ' Each call returns a new BenefitBasicInfo, but its User is the instance UserLedger
        ' supplied.
        Return info
    End Function
End Class
