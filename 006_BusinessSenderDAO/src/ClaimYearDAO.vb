Imports System.Data.OleDb
Imports System.Text
Imports Business
Imports Business.Sender.TO
Imports Business.Util.Logger
Imports Business.Util.Resource
Imports DAO

''' <summary>
''' The class has no instance fields, so the single shared instance carries no state between calls.
''' Everything a method needs comes in through its connection, transaction or argument objects.
''' </summary>
Public Class ClaimYearDAO
    Implements IClaimYearDAO

    ' インスタンス
    Private Shared singleton As New ClaimYearDAO()

    ''' <summary>
    ''' インスタンスの取得
    ''' </summary>
    ''' <return>インスタンス</return>
    Public Shared Function GetInstance() As ClaimYearDAO
        ' Returns the one shared instance. Because no method stores anything on it, callers on
        ' different connections do not affect each other through this object.
        Return singleton
    End Function

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Private Sub New()
    End Sub

    ' <summary> 
    ' 請求年度レコードの新規追加を実行する。 
    ' </summary>
    ' <param name="tx">トランザクション</param>
    ' <param name="claimYear">新規請求年度パラメータ</param>
    ' <exception cref="DAOException">実行時例外</exception> 
    Public Sub InsertClaimYear(ByRef tx As IDbTransaction, ByVal claimYear As ClaimYear) Implements IClaimYearDAO.InsertClaimYear

        ' The text is built before the Try block so the catch handler can log the exact statement.
        ' It inserts all eight T3INF01 columns, and SetInsertParameters must add its values in
        ' that same column order.
        Dim sql As String = CreateInsertClaimYearsSql()

        Try

            ' The command comes from the transaction's own connection. Assigning cmd.Transaction
            ' is required, because an OleDbCommand run on a connection with a pending local
            ' transaction throws unless the command is enlisted in it.
            Dim cmd As IDbCommand = tx.Connection.CreateCommand()
            cmd.CommandText = sql
            cmd.Transaction = tx

            ' Clears any parameters, then binds the four key values followed by the claim month,
            ' send date, file name and version, matching the VALUES list position by position.
            SetInsertParameters(cmd, claimYear)
            cmd.ExecuteNonQuery()

        Catch ex As OleDbException
            ' Logs the SQL and the whole ClaimYear before wrapping. Only OleDbException is caught;
            ' any other exception type reaches the caller unchanged.
            LogUtil.WriteLog(ex, sql, claimYear)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try

    End Sub

    ' <summary> 
    ' 請求年度レコードの更新を実行する。 
    ' </summary>
    ' <param name="tx">トランザクション</param>
    ' <param name="claimYear">請求年度パラメータ</param>
    ' <exception cref="DAOException">実行時例外</exception> 
    Public Sub UpdateClaimYear(ByRef tx As IDbTransaction, ByVal claimYear As ClaimYear) Implements IClaimYearDAO.UpdateClaimYear

        ' Uses the same UPDATE text as UpdateClaimYears: four SET columns first, then the four key
        ' columns in the WHERE clause.
        Dim sql As String = CreateUpdateClaimYearsSql()

        Try

            Dim cmd As IDbCommand = tx.Connection.CreateCommand()
            cmd.CommandText = sql
            cmd.Transaction = tx

            ' SetUpdateParameters adds the four new values first and the four key values after
            ' them. That order is what the positional placeholders in CreateUpdateClaimYearsSql
            ' expect.
            SetUpdateParameters(cmd, claimYear)
            cmd.ExecuteNonQuery()

        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, claimYear)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try

    End Sub

    ' <summary> 
    ' 請求年度リストの更新を実行する。 
    ' </summary>
    ' <param name="tx">トランザクション</param>
    ' <param name="claimYears">請求年度リスト</param>
    ' <exception cref="DAOException">実行時例外</exception> 
    Public Sub UpdateClaimYears(ByRef tx As IDbTransaction, ByVal claimYears As IList) Implements IClaimYearDAO.UpdateClaimYears

        ' Builds the UPDATE text once and reuses it for every element of the list.
        Dim sql As String = CreateUpdateClaimYearsSql()
        ' Declared outside the Try block so that the catch handler can log the element being
        ' processed when the failure happened. If the failure comes before the first element,
        ' Nothing is logged.
        Dim claimYear As ClaimYear = Nothing

        Try

            ' A single command object serves the whole loop. Only its parameters change between
            ' rows.
            Dim cmd As IDbCommand = tx.Connection.CreateCommand()
            cmd.CommandText = sql
            cmd.Transaction = tx

            ' Each element is converted to ClaimYear by For Each. An element of another type
            ' raises an InvalidCastException, which is not an OleDbException and so is not
            ' wrapped. An empty list runs no statement at all.
            For Each claimYear In claimYears

                ' SetUpdateParameters clears the previous row's values before adding the new ones,
                ' so the eight placeholders never see leftovers. If a later row fails, the earlier
                ' updates are still pending in tx, and the owner of tx decides whether they stay.
                SetUpdateParameters(cmd, claimYear)
                cmd.ExecuteNonQuery()

            Next

        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, claimYear)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try

    End Sub

    ' <summary> 
    ' 請求年度レコードの削除を実行する。 
    ' </summary>
    ' <param name="tx">トランザクション</param>
    ' <param name="claimYear">請求年度パラメータ</param>
    ' <exception cref="DAOException">実行時例外</exception> 
    Public Sub DeleteClaimYear(ByRef tx As IDbTransaction, ByVal claimYear As ClaimYear) Implements IClaimYearDAO.DeleteClaimYear

        ' Deletes by the full four-column key: office number, identification code, service month
        ' and sequence number.
        Dim sql As String = CreateDeleteClaimYearsSql()

        Try

            Dim cmd As IDbCommand = tx.Connection.CreateCommand()
            cmd.CommandText = sql
            cmd.Transaction = tx

            ' Binds the key in WHERE order: office, identification code, service month, sequence
            ' number.
            SetDeleteParameters(cmd, claimYear)

            ' A key that matches no row simply deletes nothing. The affected-row count is not
            ' checked.
            cmd.ExecuteNonQuery()

        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, claimYear)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try

    End Sub

    ' <summary> 
    ' 未送信情健のあるリストを取得する。 
    ' </summary>
    ' <param name="con">コネクション</param>
    ' <param name="office">事業所</param>
    ' <returns>請求年度リスト</returns>
    ' <exception cref="DAOException">実行時例外</exception>
    Public Function FindByUntransmissionClaimYears(ByRef con As IDbConnection, _
                                                   ByVal office As Ledger.MOffice.TO.Office, ByVal infoFlag As String, ByVal code As String _
                                                  ) As IList Implements IClaimYearDAO.FindByUntransmissionClaimYears


        ' Starts empty. An infoFlag other than "1", "2", "4" or "5" leaves the command text empty
        ' when it is executed.
        Dim sql As String = String.Empty

        ' "1" selects style numbers from T3KHN01, filtered by code; "2" selects from T3KYU01; "4"
        ' selects only styles '12' and '24' from T3KHN01; "5" selects service months from T3SAI01.
        ' Each SQL has the same three WHERE placeholders: office, claim month, identification
        ' code.
        Select Case infoFlag
            Case "1"
                sql = CreateFindByUntransmissionsSql(code)
            Case "2"
                sql = CreateFindByBenefitSql()
            Case "4"
                sql = CreateFindByInvoiceSeven2Sql()
            Case "5"
                sql = CreateFindByReexaminationSql()
        End Select

        Try

            ' Read methods run on the caller's open connection without a transaction.
            Dim cmd As IDbCommand = con.CreateCommand()
            cmd.CommandText = sql
            cmd.Connection = con

            ' The singular helper always adds three values: office number, the literal "999999"
            ' for DB_SKY_YMM, and code. This matches all four SQL variants chosen above.
            SetFindByUntransmissionParameter(cmd, office, code)

            Dim dataReader As IDataReader = cmd.ExecuteReader()

            ' None of the variants uses DISTINCT. Two detail rows with the same month and style
            ' therefore produce two equal entries in the list.
            Dim claimYears As IList = New ArrayList()

            While dataReader.Read()
                ' infoFlag is passed on because the column names differ by variant. For example,
                ' flag "2" reads DB_SVSTSY_YMM, while flag "5" has no DB_YSK_BAN column and gets a
                ' fixed style.
                claimYears.Add(AssembleHasUntransmission(dataReader, infoFlag))
            End While
            dataReader.Close()

            Return claimYears

        Catch ex As OleDbException
            ' The office number is the only context logged. infoFlag and code are not included.
            LogUtil.WriteLog(ex, sql, "事業所番号:" & office.GetOfficeNo())
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try
    End Function


    ' <summary> 
    ' 未送信の請求年度の情報を取得する。 
    ' </summary>
    ' <param name="con">コネクション</param>
    ' <param name="code">交換情報識別番号</param>
    ' <param name="serviceYmm">サービス提供年月</param>
    ' <returns>請求年度情報</returns>
    ' <exception cref="DAOException">実行時例外</exception>
    Public Function FindByUntransmissionClaimYear(ByRef con As IDbConnection, ByVal code As String, ByVal serviceYmm As String, ByVal office As Ledger.MOffice.TO.Office) As ClaimYear Implements Business.Sender.DAO.IClaimYearDAO.FindByUntransmissionClaimYear

        ' Selects every T3INF01 column for one office, code and service month, limited to
        ' DB_SKY_YMM = "999999".
        Dim sql As String = CreateFindByUntransmissionSql()

        Try

            Dim cmd As IDbCommand = con.CreateCommand()
            cmd.CommandText = sql
            cmd.Connection = con

            ' The private four-argument overload binds office, code, service month and "999999" in
            ' the placeholder order JGS, KKNJHOSKB, TSY, SKY.
            SetFindByUntransmissionParameters(cmd, code, serviceYmm, office)

            Dim dataReader As IDataReader = cmd.ExecuteReader()

            Dim claimYear As ClaimYear = Nothing

            ' Each row overwrites the previous one. If several rows match, the last one the reader
            ' returns is kept.
            While dataReader.Read()
                claimYear = AssembleClaimYear(dataReader)
            End While
            dataReader.Close()

            ' Nothing when no row matched, so callers have to test for Nothing.
            Return claimYear

        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, "交換情報識別番号:" & code & ", サービス提供年月:" & serviceYmm)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try

    End Function

    ' <summary> 
    ' 未送信情報のあるリストを取得する。 
    ' </summary>
    ' <param name="con">コネクション</param>
    ' <param name="office">事業所</param>
    ' <returns>請求年度リスト</returns>
    ' <exception cref="DAOException">実行時例外</exception>
    Public Function FindByUntransmissionClaimYears(ByRef con As IDbConnection, _
                                                   ByVal office As Ledger.MOffice.TO.Office, _
                                                   ByVal code As String) As IList Implements IClaimYearDAO.FindByUntransmissionClaimYears

        'SQL定義
        Dim sql As String = CreateFindByUntransmissionsStyleSql(code)

        Try

            Dim cmd As IDbCommand = con.CreateCommand()
            cmd.CommandText = sql
            cmd.Connection = con

            ' The second argument decides whether the identification-code placeholder exists.
            ' CreateFindByUntransmissionsStyleSql and this helper both test code <> "", so the SQL
            ' and the parameters stay in step. In VB a Nothing string compares equal to "", so
            ' Nothing behaves like an empty code and only office and claim month are bound.
            SetFindByUntransmissionParameters(cmd, office, code)

            Dim dataReader As IDataReader = cmd.ExecuteReader()

            Dim claimYears As IList = New ArrayList()

            ' Each T3INF01 row becomes a full ClaimYear. The query selects *, so every column
            ' AssembleClaimYear reads is present.
            While dataReader.Read()
                claimYears.Add(AssembleClaimYear(dataReader))
            End While
            dataReader.Close()

            Return claimYears

        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, "事業所番号:" & office.GetOfficeNo())
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try
    End Function

    ' <summary> 
    ' 未送信情報のあるリストを取得する。 
    ' </summary>
    ' <param name="con">コネクション</param>
    ' <param name="officeservicestyle">事業所サービス</param>
    ' <returns>請求年度リスト</returns>
    ' <exception cref="DAOException">実行時例外</exception>
    Public Function FindByUntransmissionClaimYears2(ByRef con As IDbConnection, _
                                                    ByVal officeservicestyle As Ledger.MOffice.TO.OfficeServiceStyle, ByVal infoFlag As String, ByVal code As String _
                                                   ) As IList Implements IClaimYearDAO.FindByUntransmissionClaimYears2


        ' Only flags "1" and "2" choose a statement here. Any other flag leaves the text empty.
        Dim sql As String = String.Empty

        Select Case infoFlag
            Case "1"
                ' Flag "1" produces four placeholders: the service kind inside the join, then
                ' office, claim month and identification code.
                sql = CreateFindByUntransmissionsSql2(code)
            Case "2"
                ' Flag "2" produces only the three WHERE placeholders. The join with T3KYU01 has
                ' no service-kind condition.
                sql = CreateFindByBenefitSql2()

        End Select

        Try

            Dim cmd As IDbCommand = con.CreateCommand()
            cmd.CommandText = sql
            cmd.Connection = con

            ' infoFlag is passed so the helper adds the service-kind value only for flag "1". That
            ' keeps the parameter count at four or three, matching the statement chosen above.
            SetFindByUntransmissionParameter2(cmd, officeservicestyle, code, infoFlag)

            Dim dataReader As IDataReader = cmd.ExecuteReader()

            Dim claimYears As IList = New ArrayList()

            While dataReader.Read()
                ' For flag "1", AssembleHasUntransmission falls into its Case Else and reads
                ' DB_SVSTKY_YMM, which CreateFindByUntransmissionsSql2 selects from T3MEI01.
                claimYears.Add(AssembleHasUntransmission(dataReader, infoFlag))
            End While
            dataReader.Close()

            Return claimYears

        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, "事業所番号:" & officeservicestyle.GetOfficeNo())
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try
    End Function

    ' <summary> 
    ' 未送信情報のあるリストを取得する。 
    ' </summary>
    ' <param name="con">コネクション</param>
    ' <returns>請求年度リスト</returns>
    ' <exception cref="DAOException">実行時例外</exception>
    Public Function FindByUntransmissionClaimYears(ByRef con As IDbConnection) As IList Implements IClaimYearDAO.FindByUntransmissionClaimYears

        'SQL定義
        Dim sql As String = CreateFindByAllUntransmissionsSql()

        ' Unlike the overloads above, this one has no office filter. It returns every T3INF01 row
        ' whose claim month equals "999999".
        Try

            Dim cmd As IDbCommand = con.CreateCommand()
            cmd.CommandText = sql
            cmd.Connection = con

            ' The one-argument overload binds only the "999999" claim-month value.
            SetFindByUntransmissionParameters(cmd)

            Dim dataReader As IDataReader = cmd.ExecuteReader()

            Dim claimYears As IList = New ArrayList()

            ' One ClaimYear per matching row, in whatever order the database returns them, since
            ' the SQL has no ORDER BY.
            While dataReader.Read()
                claimYears.Add(AssembleClaimYear(dataReader))
            End While
            dataReader.Close()

            Return claimYears

        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try
    End Function

    ' <summary> 
    ' 送信済み請求年度リストを取得する。 
    ' </summary>
    ' <param name="con">コネクション</param>
    ' <param name="office">事業所</param>
    ' <returns>請求年度リスト</returns>
    ' <exception cref="DAOException">実行時例外</exception>
    Public Function FindByTransmissionClaimYears(ByRef con As IDbConnection, ByVal office As Ledger.MOffice.TO.Office) As IList Implements IClaimYearDAO.FindByTransmissionClaimYears

        'SQL定義
        Dim sql As String = CreateFindByTransmissionsSql()

        ' Uses DB_SKY_YMM <> "999999". It returns exactly the rows of this office that the
        ' untransmitted queries leave out, except rows whose DB_SKY_YMM is NULL, because a SQL
        ' comparison with NULL is never true.
        Try

            Dim cmd As IDbCommand = con.CreateCommand()
            cmd.CommandText = sql
            cmd.Connection = con

            ' Binds the office number and "999999" in the order of the two placeholders.
            SetFindByTransmissionParameters(cmd, office)

            Dim dataReader As IDataReader = cmd.ExecuteReader()

            Dim claimYears As IList = New ArrayList()

            While (dataReader.Read())
                claimYears.Add(AssembleClaimYear(dataReader))
            End While
            dataReader.Close()

            Return claimYears

        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, "事業所番号:" & office.GetOfficeNo())
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try

    End Function

    ' <summary> 
    ' 請求年月順番号の最大値を取得する。 
    ' </summary>
    ' <param name="con">コネクション</param>
    ' <param name="code">交換情報識別番号</param>
    ' <param name="serviceYmm">サービス提供年月</param>
    ' <returns>請求年月順番号の最大値</returns>
    ' <exception cref="DAOException">実行時例外</exception>
    Public Function FindByMaxInvoiceYmmSeqNo(ByRef con As IDbConnection, ByVal code As String, ByVal serviceYmm As String, ByVal office As Ledger.MOffice.TO.Office) As Integer Implements IClaimYearDAO.FindByMaxInvoiceYmmSeqNo

        'SQL定義
        Dim sql As String = CreateFindByMaxSeqNoSql()

        ' MAX over DB_SKYYMMJUN_BAN for one office, identification code and service month. It is
        ' an aggregate without GROUP BY, so the reader produces a single row even when nothing
        ' matches.
        Try

            Dim cmd As IDbCommand = con.CreateCommand()
            cmd.CommandText = sql
            cmd.Connection = con

            ' Three values in order: office, code, service month. These match the JGS, KKNJHOSKB
            ' and TSY placeholders.
            SetFindByMaxSeqNoParameters(cmd, code, serviceYmm, office)

            Dim dataReader As IDataReader = cmd.ExecuteReader()

            ' Stays 0 only if the reader yields no row. Otherwise the value is whatever
            ' DBUtil.ToInt makes of the DB_MAX_BAN column, including its NULL case when no row
            ' matched.
            Dim maxSeqNo As Integer = 0
            While dataReader.Read()
                ' DB_MAX_BAN is the alias given to MAX in CreateFindByMaxSeqNoSql. The two names
                ' must stay the same.
                maxSeqNo = DBUtil.ToInt(dataReader.Item("DB_MAX_BAN"))
            End While
            dataReader.Close()

            Return maxSeqNo

        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, "交換情報識別番号:" & code & ", サービス提供年月:" & serviceYmm)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try

    End Function

    ' <summary> 
    ' 請求年月指定の請求年度の情報を取得する。 
    ' </summary>
    ' <param name="con">コネクション</param>
    ' <param name="office">事業所</param>
    ' <param name="serviceMonth">サービス提供年月</param>
    ' <param name="claimMonth">請求年月</param>
    ' <returns>請求年度情報</returns>
    ' <exception cref="DAOException">実行時例外</exception>
    Public Function FindSevenClaimYearInfo(ByRef con As IDbConnection, ByVal office As Business.Ledger.MOffice.TO.Office, ByVal serviceMonth As String, ByVal claimMonth As String, ByVal code As String) As ClaimYear Implements Business.Sender.DAO.IClaimYearDAO.FindSevenClaimYearInfo

        ' Looks up one T3INF01 row by office, service month, claim month and identification code.
        ' Unlike FindByUntransmissionClaimYear, the claim month is the caller's value, not
        ' "999999".
        Dim sql As String = CreateFindSevenClaimYearInfoSql()

        Try

            Dim cmd As IDbCommand = con.CreateCommand()
            cmd.CommandText = sql
            cmd.Connection = con

            ' Parameters follow the SQL order JGS, TSY, SKY, KKNJHOSKB. The method signature lists
            ' code last, and the helper keeps that placement.
            SetFindSevenClaimYearInfoParameters(cmd, office, serviceMonth, claimMonth, code)

            Dim dataReader As IDataReader = cmd.ExecuteReader()

            Dim claimYear As ClaimYear = Nothing

            ' Last row wins. The result is Nothing when no row matches.
            While dataReader.Read()
                claimYear = AssembleClaimYear(dataReader)
            End While
            dataReader.Close()

            Return claimYear

        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, "交換情報識別番号:" & code & ", サービス提供年月:" & serviceMonth & "請求年月:" & claimMonth)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try

    End Function


    ''' <summary>
    ''' 請求年度単位でユーザリストを返す。
    ''' </summary>
    ''' <param name="con">コネクション</param>
    ''' <param name="claimYear">請求レコード</param>
    ''' <returns>請求レコード列</returns>
    ''' <exception cref="DAOException">実行時例外</exception>
    Public Function FindByClaimYearInvoiceBasicInfoList(ByRef con As IDbConnection, _
                                                        ByVal claimYear As ClaimYear) As IList Implements IClaimYearDAO.FindByClaimYearInvoiceBasicInfoList

        ' The text depends on the claim year's identification code: "7113" keeps styles '27' and
        ' '28', any other code excludes them, and both exclude '12' and '24'.
        Dim sql As String = CreateFindClaimYearInvoiceBasicInfoSql(claimYear)

        Try

            Dim cmd As IDbCommand = con.CreateCommand()
            cmd.CommandText = sql
            cmd.Connection = con

            ' Four positional values: office, service month, sequence number and identification
            ' code. The names on the parameters are labels only; OLE DB binds by position.
            SetFindClaimYearInvoiceBasicInfoParameters(cmd, claimYear)
            Dim result As IList = New ArrayList()
            Dim dataReader As IDataReader = cmd.ExecuteReader()
            While dataReader.Read()

                ' The Try is per row. A BusinessException while building one row's object drops
                ' that row, and reading continues with the next one.
                Try
                    ' 請求データで連絡票に使用するフィールド
                    Dim createInvoiceBasicInfo As Business.Invoice.TO.BasicInfo = AssembleCreationInvoiceBasicInfo(dataReader)
                    ' Only successfully built rows are added. The list can therefore hold fewer
                    ' entries than the query returned.
                    result.Add(createInvoiceBasicInfo)

                Catch ex As BusinessException
                    ' 被保険者エラーを発生させるレコード
                End Try

            End While
            dataReader.Close()

            Return result
        Catch ex As OleDbException
            ' Nothing is passed as the log context. Only the SQL and the exception are recorded.
            LogUtil.WriteLog(ex, sql, Nothing)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try
    End Function

    ''' <summary>
    ''' 請求年度単位でユーザリストを返す。
    ''' </summary>
    ''' <param name="con">コネクション</param>
    ''' <param name="claimYear">請求レコード</param>
    ''' <param name="user">ユーザーレコード</param>
    ''' <returns>請求レコード列</returns>
    ''' <exception cref="DAOException">実行時例外</exception>
    Public Function FindByClaimYearInvoiceBasicInfoList(ByRef con As IDbConnection, _
                                                        ByVal claimYear As Business.Sender.TO.ClaimYear, _
                                                        ByVal user As Ledger.MUser.TO.User) As IList Implements IClaimYearDAO.FindByClaimYearInvoiceBasicInfoList

        ' The per-user variant adds insured number and insurer number placeholders. Its style
        ' filter differs from the overload above: "7111" excludes '27', '28', '12' and '24',
        ' "7113" keeps '27' and '28', and any other code gets no style filter.
        Dim sql As String = CreateFindUserClaimYearInvoiceBasicInfoSql(claimYear)

        Try

            Dim cmd As IDbCommand = con.CreateCommand()
            cmd.CommandText = sql
            cmd.Connection = con

            ' Six values in placeholder order: office, service month, sequence number, insured
            ' number, insurer number, identification code.
            SetFindClaimYearInvoiceBasicInfoParameters(cmd, claimYear, user)
            Dim result As IList = New ArrayList()
            Dim dataReader As IDataReader = cmd.ExecuteReader()
            While dataReader.Read()

                Try
                    ' 請求データで連絡票に使用するフィールド
                    Dim createInvoiceBasicInfo As Business.Invoice.TO.BasicInfo = AssembleCreationInvoiceBasicInfo(dataReader)
                    ' Each result is stamped with the claim year's office number. The overload
                    ' without a user does not do this.
                    createInvoiceBasicInfo.setOffice(claimYear.getOfficeNo)
                    result.Add(createInvoiceBasicInfo)

                Catch ex As BusinessException
                    ' 被保険者エラーを発生させるレコード
                End Try

            End While
            dataReader.Close()

            Return result
        Catch ex As OleDbException
            ' Logs the insured and insurer numbers so a failure can be tied to the user being
            ' looked up.
            LogUtil.WriteLog(ex, sql, "被保険者番号:" & user.GetInsuredNo & ", 証記載保険者番号:" & user.GetInsuranceNo)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try
    End Function

    ''' <summary>
    ''' 請求年度単位でユーザリストを返す。
    ''' </summary>
    ''' <param name="con">コネクション</param>
    ''' <param name="claimYear">請求レコード</param>
    ''' <returns>請求レコード列</returns>
    ''' <exception cref="DAOException">実行時例外</exception>
    Public Function FindByClaimYearInvoiceSevenInfoList2(ByRef con As IDbConnection, _
                                                         ByVal claimYear As ClaimYear) As IList Implements IClaimYearDAO.FindByClaimYearInvoiceSevenInfoList2

        ' Calling the SQL builder with no argument uses its default service kind "". That keeps
        ' styles '12' and '24' together.
        Dim sql As String = CreateFindClaimYearInvoiceSevenInfoSql2()

        Try

            Dim cmd As IDbCommand = con.CreateCommand()
            cmd.CommandText = sql
            cmd.Connection = con

            ' Four values: office, service month, sequence number and identification code. The SVS
            ' prefixes in the names do not matter because binding is positional.
            SetFindClaimYearInvoiceSevenInfoParameters2(cmd, claimYear)
            Dim result As IList = New ArrayList()
            Dim dataReader As IDataReader = cmd.ExecuteReader()
            While dataReader.Read()

                Try
                    ' 請求データで連絡票に使用するフィールド
                    Dim createInvoiceBasicInfo As Business.Benefit.TO.InvoiceSevenBasicInfo2 = AssembleCreationInvoiceSevenInfo2(dataReader)
                    createInvoiceBasicInfo.setOffice(claimYear.getOfficeNo)
                    result.Add(createInvoiceBasicInfo)

                Catch ex As BusinessException
                    ' 被保険者エラーを発生させるレコード
                End Try

            End While
            dataReader.Close()

            Return result
        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, Nothing)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try
    End Function

    ''' <summary>
    ''' 請求年度単位でユーザリストを返す。
    ''' </summary>
    ''' <param name="con">コネクション</param>
    ''' <param name="claimYear">請求レコード</param>
    ''' <returns>請求レコード列</returns>
    ''' <exception cref="DAOException">実行時例外</exception>
    Public Function FindByClaimYearInvoiceSevenInfoList2(ByRef con As IDbConnection, _
                                                         ByVal claimYear As ClaimYear, ByVal serviceKindCode As String) As IList Implements IClaimYearDAO.FindByClaimYearInvoiceSevenInfoList2

        ' serviceKindCode narrows the style filter: "43" keeps '12', "46" keeps '24', "" keeps
        ' both, and any other value adds no style condition at all.
        Dim sql As String = CreateFindClaimYearInvoiceSevenInfoSql2(serviceKindCode)

        Try

            Dim cmd As IDbCommand = con.CreateCommand()
            cmd.CommandText = sql
            cmd.Connection = con

            SetFindClaimYearInvoiceSevenInfoParameters2(cmd, claimYear)
            Dim result As IList = New ArrayList()
            Dim dataReader As IDataReader = cmd.ExecuteReader()
            While dataReader.Read()

                Try
                    ' 請求データで連絡票に使用するフィールド
                    Dim createInvoiceBasicInfo As Business.Benefit.TO.InvoiceSevenBasicInfo2 = AssembleCreationInvoiceSevenInfo2(dataReader)
                    createInvoiceBasicInfo.setOffice(claimYear.getOfficeNo)
                    result.Add(createInvoiceBasicInfo)

                Catch ex As BusinessException
                    ' 被保険者エラーを発生させるレコード
                End Try

            End While
            dataReader.Close()

            Return result
        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, Nothing)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try
    End Function

    ''' <summary>
    ''' 請求年度単位でユーザリストを返す。
    ''' </summary>
    ''' <param name="con">コネクション</param>
    ''' <param name="claimYear">請求レコード</param>
    ''' <returns>請求レコード列</returns>
    ''' <exception cref="DAOException">実行時例外</exception>
    Public Function FindByUntransmissionBenefitBasicInfoList(ByRef con As IDbConnection, _
                                                             ByVal claimYear As ClaimYear) As IList Implements IClaimYearDAO.FindByUntransmissionBenefitBasicInfoList

        ' Reads T3KYU01, where the office column is DB_KYTCASJGS_BAN and the service month is
        ' DB_SVSTSY_YMM, instead of the T3KHN01 columns.
        Dim sql As String = CreateFindUntransmissionBenefitBasicInfoSql()

        Try

            Dim cmd As IDbCommand = con.CreateCommand()
            cmd.CommandText = sql
            cmd.Connection = con

            ' Binds office, service month, sequence number and identification code for the four
            ' placeholders of CreateFindUntransmissionBenefitBasicInfoSql.
            SetFindClaimYearInfoParameters(cmd, claimYear)
            Dim result As IList = New ArrayList()
            Dim dataReader As IDataReader = cmd.ExecuteReader()
            While dataReader.Read()

                Try
                    ' 求データで連絡票に使用するフィールド
                    Dim createBenefitBasicInfo As Business.Benefit.TO.BenefitBasicInfo = AssembleCreationBenefitBasicInfo(dataReader)
                    result.Add(createBenefitBasicInfo)

                Catch ex As BusinessException
                    ' 被保険者エラーを発生させるレコード
                End Try

            End While
            dataReader.Close()

            Return result
        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, Nothing)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try
    End Function

    ''' <summary>
    ''' 請求年度単位でユーザリストを返す。
    ''' </summary>
    ''' <param name="con">コネクション</param>
    ''' <param name="claimYear">請求レコード</param>
    ''' <param name="user">ユーザーレコード</param>
    ''' <returns>請求レコード列</returns>
    ''' <exception cref="DAOException">実行時例外</exception>
    Public Function FindByUntransmissionBenefitBasicInfoList(ByRef con As IDbConnection, _
                                                             ByVal claimYear As Business.Sender.TO.ClaimYear, _
                                                             ByVal user As Ledger.MUser.TO.User) As IList Implements IClaimYearDAO.FindByUntransmissionBenefitBasicInfoList

        ' Same T3KYU01 join as above, with two more placeholders for the insured and insurer
        ' numbers.
        Dim sql As String = CreateFindUserUntransmissionBenefitBasicInfoSql()

        Try

            Dim cmd As IDbCommand = con.CreateCommand()
            cmd.CommandText = sql
            cmd.Connection = con

            ' The three-argument overload adds the insured and insurer numbers between the
            ' sequence number and the identification code, which is where those placeholders sit
            ' in the SQL.
            SetFindClaimYearInfoParameters(cmd, claimYear, user)
            Dim result As IList = New ArrayList()
            Dim dataReader As IDataReader = cmd.ExecuteReader()
            While dataReader.Read()

                Try
                    ' 求データで連絡票に使用するフィールド
                    Dim createBenefitBasicInfo As Business.Benefit.TO.BenefitBasicInfo = AssembleCreationBenefitBasicInfo(dataReader)
                    ' Stamps the claim year's office number on each object before adding it.
                    createBenefitBasicInfo.setOffice(claimYear.getOfficeNo)
                    result.Add(createBenefitBasicInfo)

                Catch ex As BusinessException
                    ' 被保険者エラーを発生させるレコード
                End Try

            End While
            dataReader.Close()

            Return result
        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, "被保険者番号:" & user.GetInsuredNo & ", 証記載保険者番号:" & user.GetInsuranceNo)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try
    End Function

    ''' <summary>
    ''' 不要レコードの件数を返す
    ''' </summary>
    Public Function IsUnnecessaryInvoice(ByRef con As IDbConnection, _
                                         ByVal claim As ClaimYear, ByVal styleNo As String) As Boolean Implements IClaimYearDAO.IsUnnecessaryInvoice

        ' The base query counts T3KHN01 rows of one office, month and sequence number whose style
        ' is not '12' or '24'. The lines below add a second style condition, built only from fixed
        ' literals.
        Dim sql As String = CreateCountInvoiceSql()
        ' Style "27" or "28" counts rows with those styles; any other style counts rows outside
        ' them. Either way the appended clause adds no placeholder.
        If "27".Equals(styleNo) Or "28".Equals(styleNo) Then
            sql += vbTab & "AND KHN.DB_YSK_BAN IN ('27','28') "
        Else
            sql += vbTab & "AND KHN.DB_YSK_BAN NOT IN ('27','28') "
        End If

        Try

            Dim cmd As IDbCommand = con.CreateCommand()
            cmd.CommandText = sql
            cmd.Connection = con
            SetIsUnnecessaryParameters(cmd, claim, styleNo)
            ' Stays 0 when the reader returns no row.
            Dim cnt As Integer = 0
            Dim dataReader As IDataReader = cmd.ExecuteReader()
            ' COUNT always yields one row, so the loop reads it once. The Exit While makes that
            ' explicit.
            While dataReader.Read()
                cnt = DBUtil.ToInt(dataReader.Item("CNT"))
                Exit While
            End While
            dataReader.Close()

            ' Any counted row means true, whichever style branch was taken.
            If cnt > 0 Then
                Return True
            Else

                ' For styles "27" and "28" there is no second check: a zero count is final and
                ' returns False.
                If "27".Equals(styleNo) Or "28".Equals(styleNo) Then
                    Return False
                Else

                    ' For other styles, a second count over the same key looks only at styles '12'
                    ' and '24'. For example, with styleNo "21" and data holding only a style '12'
                    ' row, the first count is 0, this one is 1, and the method returns True.
                    sql = CreateCountServicePlanSql2()

                    cmd.CommandText = sql
                    ' The same command is reused. Only its text changes, and
                    ' SetIsUnnecessaryParameters clears and re-adds the values for it.
                    SetIsUnnecessaryParameters(cmd, claim, styleNo)

                    dataReader = cmd.ExecuteReader()
                    While dataReader.Read()
                        cnt = DBUtil.ToInt(dataReader.Item("CNT"))
                        Exit While
                    End While
                    dataReader.Close()
                    If cnt > 0 Then
                        ' If the second count is also zero, control falls through to the final
                        ' Return False.
                        Return True
                    End If
                End If

            End If

        Catch ex As OleDbException
            ' sql holds the statement that was running when the failure happened: the first count,
            ' or CreateCountServicePlanSql2 if the failure came during the second query.
            LogUtil.WriteLog(ex, sql, Nothing)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try

        ' Reached when no branch found a counted row.
        Return False
    End Function

    ''' <summary>
    ''' 不要レコードの件数を返す
    ''' </summary>
    Public Function IsUnnecessaryBenefit(ByRef con As IDbConnection, _
                                         ByVal claim As ClaimYear) As Boolean Implements IClaimYearDAO.IsUnnecessaryBenefit

        ' Counts T3KYU01 rows for the claim year's office, service month and sequence number, with
        ' no style condition.
        Dim sql As String = CreateCountBenefitSql()

        Try

            Dim cmd As IDbCommand = con.CreateCommand()
            cmd.CommandText = sql
            cmd.Connection = con
            ' The two-argument call leaves styleNo at its default "".
            SetIsUnnecessaryParameters(cmd, claim)
            Dim cnt As Integer = 0
            Dim dataReader As IDataReader = cmd.ExecuteReader()
            While dataReader.Read()
                cnt = DBUtil.ToInt(dataReader.Item("CNT"))
                Exit While
            End While
            dataReader.Close()

            ' True as soon as any matching row exists.
            Return (cnt > 0)

        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, Nothing)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try

    End Function

    ''' <summary>
    ''' 不要レコードの件数を返す
    ''' </summary>
    Public Function IsUnnecessaryReexamination(ByRef con As IDbConnection, ByVal claim As ClaimYear) As Boolean Implements IClaimYearDAO.IsUnnecessaryReexamination

        ' Counts T3SAI01 rows by office, service month and sequence number.
        Dim sql As String = CreateCountReexaminationSql()

        Try

            Dim cmd As IDbCommand = con.CreateCommand()
            cmd.CommandText = sql
            cmd.Connection = con
            ' Same parameter helper as the other counts. The office, month and sequence values
            ' fill the three placeholders in order.
            SetIsUnnecessaryParameters(cmd, claim)
            Dim cnt As Integer = 0
            Dim dataReader As IDataReader = cmd.ExecuteReader()
            While dataReader.Read()
                cnt = DBUtil.ToInt(dataReader.Item("CNT"))
                Exit While
            End While
            dataReader.Close()

            ' True when at least one row matched.
            Return (cnt > 0)

        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, Nothing)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try

    End Function

    ''' <summary>
    ''' 過誤調整用（全部）
    ''' </summary>
    ''' <param name="con">コネクション</param>
    ''' <param name="claimYear">請求年度</param>
    ''' <returns>集約レコードリスト</returns>
    Public Function FindCreationResult(ByRef con As IDbConnection, ByVal claimYear As ClaimYear) As IList Implements IClaimYearDAO.FindCreationResult

        ' The query groups detail rows so that each user yields one row carrying the lowest
        ' service item code.
        Dim sql As String = CreateFindResultSql()

        Try

            Dim com As IDbCommand = con.CreateCommand()
            com.CommandText = sql
            com.Connection = con

            ' Six values, with style fixed at "28" and the claim month taken from the claim year.
            ' Their order follows the WHERE clause: office, month, style, identification code,
            ' sequence number, claim month.
            SetFindResultParameters(com, claimYear)

            Dim results As IList = New ArrayList()

            Dim dataReader As IDataReader = com.ExecuteReader()

            While dataReader.Read()
                ' One InvoiceSevenSOResult per grouped row, already ordered by insured number and
                ' then minimum item code.
                results.Add(AssembleCreationResult(dataReader))
            End While
            dataReader.Close()

            Return results

        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, Nothing)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try

    End Function

    ''' <summary>
    ''' 削除されたユーザーを取得する。
    ''' </summary>
    ''' <param name="con">コネクション</param>
    ''' <param name="claimYear">請求年度</param>
    ''' <returns>ユーザーリスト</returns>
    Public Function FindDeletedUser(ByRef con As IDbConnection, ByVal claimYear As ClaimYear) As IList Implements IClaimYearDAO.FindDeletedUser

        ' The SQL and its parameters are both chosen by identification code. Codes other than
        ' "7111", "7113" and "8121" give an empty statement and no parameters.
        Dim sql As String = CreateFindDeletedUserSql(claimYear)

        Try

            Dim com As IDbCommand = con.CreateCommand()
            com.CommandText = sql
            com.Connection = con

            ' Adds three values for whichever of the three code branches applies, matching the
            ' three placeholders of that branch.
            SetFindDeleteUserParameters(com, claimYear)

            Dim dataReader As IDataReader = com.ExecuteReader()

            Dim results As IList = New ArrayList()
            While dataReader.Read()
                ' Each result is a new User holding only the insured and insurer numbers.
                results.Add(AssembleDeletedUserResult(dataReader))
            End While
            dataReader.Close()
            Return results

        Catch ex As OleDbException
            ' Unlike the other readers, this handler rethrows without calling LogUtil.WriteLog.
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try

    End Function

    ''' <summary>
    ''' ユーザーIDで業務データを削除する。
    ''' </summary>
    ''' <param name="tx">トランザクション</param>
    ''' <param name="user">ユーザー</param>
    ''' <param name="claimYear">請求年度</param>
    Public Function DeleteBusinessDataByUserid(ByRef tx As IDbTransaction, ByVal user As Ledger.MUser.TO.User, ByVal claimYear As ClaimYear) As ArrayList Implements IClaimYearDAO.DeleteBusinessDataByUserid

        ' The delete statements, one per business table, are built before anything runs. Their
        ' count drives the parameter loop below.
        Dim sqls As IList = CreateDeleteBusinessDataByUserSql(claimYear)
        ' The lookup is a single UNION of one SELECT per table from the same table list. Each
        ' SELECT has two placeholders, for the insured and insurer numbers.
        Dim selectSql As String = CreateSelectBusinessDataByUserSql(claimYear)
        ' The lookup runs on a separately opened connection, not on tx, and that connection is
        ' closed after the lookup finishes.
        Dim con As IDbConnection = ConnectionFactory.GetOpenConnection()

        Dim cmd As IDbCommand = con.CreateCommand()
        cmd.CommandText = selectSql
        ' One pair of values per table. The loop relies on CreateSelectBusinessDataByUserSql
        ' listing the same number of tables as CreateDeleteBusinessDataByUserSql: 13 for codes
        ' "7111" and "7113", giving 26 placeholders, and 3 otherwise, giving 6.
        For index As Integer = 0 To sqls.Count - 1

            cmd.Parameters.Add(New OleDbParameter("DB_HHS_BAN", user.GetInsuredNo()))
            cmd.Parameters.Add(New OleDbParameter("DB_PWI_BAN", user.GetInsuranceNo()))

        Next
        ' Yields the distinct office, month and sequence-number triples in which this user has
        ' business data, across all of the listed tables.
        Dim dataReader As IDataReader = cmd.ExecuteReader()
        Dim selectSendFilesql As String = CreateSelectSendFilesql()

        ' A second command on the same connection looks up T3INF01 rows for each triple while the
        ' first reader is still being read.
        cmd = con.CreateCommand()
        cmd.CommandText = selectSendFilesql
        Dim selectSendFileList As New ArrayList
        Dim detaReaderSel As IDataReader
        ' For each triple, every T3INF01 row with one of the codes '7111', '7113' or '8121'
        ' becomes a UserDelete entry. The list is built before any delete, so it records send rows
        ' that may lose their data.
        While dataReader.Read()
            ' The parameters are cleared each time so that the three values match the three
            ' placeholders of CreateSelectSendFilesql.
            cmd.Parameters.Clear()
            cmd.Parameters.Add(New OleDbParameter("DB_JGS_BAN", DBUtil.ToStr(dataReader("DB_JGS_BAN"))))
            ' The UNION aliases the month column as DB_SVSTKY_YMM, including for the T3KYU01
            ' tables, so one column name works for both branches.
            cmd.Parameters.Add(New OleDbParameter("DB_TSY_YMM", DBUtil.ToStr(dataReader("DB_SVSTKY_YMM"))))
            cmd.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", DBUtil.ToStr(dataReader("DB_SKYYMMJUN_BAN"))))
            detaReaderSel = cmd.ExecuteReader()
            While detaReaderSel.Read()
                selectSendFileList.Add(AssembleSelectSend(detaReaderSel))
            End While
            detaReaderSel.Close()
        End While
        ' The lookup phase has no Try block. An OleDbException raised here reaches the caller
        ' unwrapped.
        dataReader.Close()
        con.Close()
        ' The deletes run inside tx, one statement per table, in the order the list was built.
        For Each sql As String In sqls
            Try

                ' A new command for each statement, bound to tx, so all of the deletes share the
                ' caller's transaction.
                cmd = tx.Connection.CreateCommand()
                cmd.CommandText = sql
                cmd.Transaction = tx

                cmd.Parameters.Add(New OleDbParameter("DB_HHS_BAN", user.GetInsuredNo()))
                cmd.Parameters.Add(New OleDbParameter("DB_PWI_BAN", user.GetInsuranceNo()))
                ' The key columns differ by code: "7111" and "7113" use DB_JGS_BAN and
                ' DB_SVSTKY_YMM, and other codes use DB_KYTCASJGS_BAN and DB_SVSTSY_YMM. The
                ' parameter names here mirror the columns, but position is what counts.
                If claimYear.GetExchangeInfoIdentificationNo.Equals("7111") _
                Or claimYear.GetExchangeInfoIdentificationNo.Equals("7113") Then
                    cmd.Parameters.Add(New OleDbParameter("DB_JGS_BAN", claimYear.GetOfficeNo()))
                    cmd.Parameters.Add(New OleDbParameter("DB_SVSTKY_YMM", claimYear.GetServiceMonth()))
                Else
                    cmd.Parameters.Add(New OleDbParameter("DB_KYTCASJGS_BAN", claimYear.GetOfficeNo()))
                    cmd.Parameters.Add(New OleDbParameter("DB_SVSTSY_YMM", claimYear.GetServiceMonth()))
                End If
                ' Five values fill the five placeholders: insured number, insurer number, office,
                ' month, sequence number. The style filter for "7111" and "7113" is literal and
                ' adds no placeholder.
                cmd.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", claimYear.GetInvoiceYmmSeqNo))
                cmd.ExecuteNonQuery()

            Catch ex As OleDbException
                LogUtil.WriteLog(ex, sql, user)
                Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
            End Try
        Next
        ' Returns the send rows found before deletion. Callers pass this list to the other
        ' overload inside the same transaction so it can remove the rows whose data is now gone.
        Return selectSendFileList
    End Function

    ''' <summary>
    ''' 業務データの無くなった送信ファイルレコードを削除する。
    ''' </summary>
    ''' <param name="tx">トランザクション</param>
    ''' <param name="selectSendFileList">送信ファイルレコードリスト</param>
    Public Sub DeleteBusinessDataByUserid(ByRef tx As IDbTransaction, ByVal selectSendFileList As ArrayList) Implements IClaimYearDAO.DeleteBusinessDataByUserid
        ' A new command is created for each step, all on tx's connection and enlisted in tx.
        Dim cmd As IDbCommand
        Dim con As IDbConnection = tx.Connection
        ' Each element must be a UserDelete. A list from the other overload contains only the
        ' codes '7111', '7113' and '8121', which are the three branches handled here. Any other
        ' code is skipped.
        For Each sendFile As Ledger.MUser.TO.UserDelete In selectSendFileList
            ' Codes "7111" and "7113" check T3KHN01; "8121" checks T3KYU01 below.
            If sendFile.GetIdentificationNo.Equals("7111") Or sendFile.GetIdentificationNo.Equals("7113") Then
                cmd = con.CreateCommand()
                ' The count SQL is chosen by code inside CreateSelectBasicForUserDeletesql, with
                ' the same style split as the delete statements.
                cmd.CommandText = CreateSelectBasicForUserDeletesql(sendFile)
                cmd.Connection = con
                cmd.Transaction = tx
                ' Both branches add the same three values in the same order: office, service
                ' month, sequence number.
                If sendFile.GetIdentificationNo.Equals("7111") Then
                    cmd.Parameters.Add(New OleDbParameter("DB_JGS_BAN", sendFile.GetOfficeNo()))
                    cmd.Parameters.Add(New OleDbParameter("DB_SVSTKY_YMM", sendFile.GetServiceMonth()))
                    cmd.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", sendFile.GetClaimNo()))
                ElseIf sendFile.GetIdentificationNo.Equals("7113") Then
                    cmd.Parameters.Add(New OleDbParameter("DB_JGS_BAN", sendFile.GetOfficeNo()))
                    cmd.Parameters.Add(New OleDbParameter("DB_SVSTKY_YMM", sendFile.GetServiceMonth()))
                    cmd.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", sendFile.GetClaimNo()))
                End If
                ' Runs inside tx, so the count sees the deletes made earlier in the same
                ' transaction.
                Dim dataReader As IDataReader = cmd.ExecuteReader()
                ' No row, or a count of zero or less, means nothing is left for this send row.
                ' OrElse stops before dataReader(0) is read when Read returns False.
                If Not dataReader.Read OrElse CInt(dataReader(0)) <= 0 Then
                    dataReader.Close()
                    ' The delete uses a new command. Its four values follow the WHERE order:
                    ' office, identification code, service month, sequence number.
                    cmd = con.CreateCommand()
                    cmd.CommandText = CreateDeleteSendFileForUserDeletesql()
                    cmd.Connection = con
                    cmd.Transaction = tx
                    cmd.Parameters.Add(New OleDbParameter("DB_JGS_BAN", sendFile.GetOfficeNo()))
                    cmd.Parameters.Add(New OleDbParameter("DB_KKNJHOSKB_BAN", sendFile.GetIdentificationNo()))
                    cmd.Parameters.Add(New OleDbParameter("DB_TSY_YMM", sendFile.GetServiceMonth()))
                    cmd.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", sendFile.GetClaimNo()))
                    cmd.ExecuteNonQuery()
                End If
                dataReader.Close()
            ElseIf sendFile.GetIdentificationNo.Equals("8121") Then
                cmd = con.CreateCommand()
                cmd.CommandText = CreateSelectBenefitForUserDeletesql()
                cmd.Connection = con
                cmd.Transaction = tx
                cmd.Parameters.Add(New OleDbParameter("DB_KYTCASJGS_BAN", sendFile.GetOfficeNo()))
                cmd.Parameters.Add(New OleDbParameter("DB_SVSTSY_YMM", sendFile.GetServiceMonth()))
                cmd.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", sendFile.GetClaimNo()))
                Dim dataReader As IDataReader = cmd.ExecuteReader()
                dataReader.Close()
                dataReader = cmd.ExecuteReader(CommandBehavior.SingleResult)
                ' Same rule as above: when no row remains, the T3INF01 row for this office, code,
                ' month and sequence number is deleted.
                If Not dataReader.Read OrElse CInt(dataReader(0)) <= 0 Then
                    dataReader.Close()
                    cmd = con.CreateCommand()
                    cmd.CommandText = CreateDeleteSendFileForUserDeletesql()
                    cmd.Connection = con
                    cmd.Transaction = tx
                    cmd.Parameters.Add(New OleDbParameter("DB_JGS_BAN", sendFile.GetOfficeNo()))
                    cmd.Parameters.Add(New OleDbParameter("DB_KKNJHOSKB_BAN", sendFile.GetIdentificationNo()))
                    cmd.Parameters.Add(New OleDbParameter("DB_TSY_YMM", sendFile.GetServiceMonth()))
                    cmd.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", sendFile.GetClaimNo()))
                    cmd.ExecuteNonQuery()
                End If
                dataReader.Close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' 事業所データの拡張エラー件数を取得する。
    ''' </summary>
    ''' <param name="con">コネクション</param>
    ''' <param name="claimYear">請求年度</param>
    ''' <returns>件数</returns>
    Public Function FindSendAfterCount(ByRef con As IDbConnection, ByVal claimYear As ClaimYear) As Integer Implements IClaimYearDAO.FindSendAfterCount

        ' The count SQL depends on the code. "7111" and "7113" count T3KHN01 rows joined by the
        ' full key; "8121" and "71B1" count by office, identification code and send date, not by
        ' month or sequence number.
        Dim sql As String = CreateFindSendAfterCountSql(claimYear)

        Try

            Dim com As IDbCommand = con.CreateCommand()
            com.CommandText = sql
            com.Connection = con

            ' Parameters are added without clearing, which is harmless here because the command is
            ' new. Any other code adds no parameters, and the SQL is then empty.
            SetFindSendAfterCountParameters(com, claimYear)

            Dim result As Integer = 0
            Dim dataReader As IDataReader = com.ExecuteReader()
            While dataReader.Read()

                Try
                    ' COUNT returns one row, so result ends up as that single count. The loop
                    ' keeps the last value it reads.
                    result = DBUtil.ToInt(dataReader.Item("CNT"))


                Catch ex As BusinessException
                    ' 被保険者エラーを発生させるレコード
                End Try

            End While
            dataReader.Close()

            ' 0 if the reader returned no row.
            Return result
        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, Nothing)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try

    End Function

    ''' <summary>
    ''' 事業所サービスの情報を取得する。
    ''' </summary>
    ''' <param name="con">コネクション</param>
    ''' <param name="claimYear">請求年度</param>
    ''' <returns>事業所サービスリスト</returns>
    Public Function GetOfficeServiceList(ByRef con As IDbConnection, ByVal claimYear As ClaimYear) As IList Implements IClaimYearDAO.GetOfficeServiceList

        ' Combines three sources. It takes the distinct service kinds and styles in T3SYU01 for
        ' the claim year, joins T0SKB01 on style to get an identification code, then joins T0CTR01
        ' on kind and code. The T0SKB01 and T0CTR01 rows must both be valid in the service month.
        Dim sql As String = CreateFindOfficeServicesSql(claimYear)

        Try

            Dim com As IDbCommand = con.CreateCommand()
            com.CommandText = sql
            com.Connection = con

            ' Adds seven values for codes "7111" and "7113" only: the three T3SYU01 key values,
            ' then the service month four times, for the two start/end range checks.
            SetFindOfficeServiceParameters(com, claimYear)

            Dim dataReader As IDataReader = com.ExecuteReader()

            Dim results As IList = New ArrayList()
            While dataReader.Read()

                ' Each row becomes a ServiceKind holding the kind code, the office-of-service type
                ' and the short name.
                Dim tmp As Master.TO.ServiceKind = AssembleOfficeServiceResult(dataReader)
                Try
                    results.Add(tmp)

                Catch ex As BusinessException
                    ' 被保険者エラーを発生させるレコード
                End Try

            End While
            dataReader.Close()
            Return results
        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, Nothing)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try

    End Function

    ''' <summary>
    ''' 事業所サービスの件数を取得する。
    ''' </summary>
    ''' <param name="con">コネクション</param>
    ''' <param name="claimYear">請求年度</param>
    ''' <returns>件数</returns>
    Public Function CheckOfficeServiceList(ByRef con As IDbConnection, ByVal serviceKind As Master.TO.ServiceKind, ByVal claimYear As ClaimYear) As Integer Implements IClaimYearDAO.CheckOfficeServiceList

        ' Counts T2JGY02 rows for the office whose validity range covers the service month. For
        ' "7111" and "7113" the kind and type must also match; for "8121" the kind must be in a
        ' fixed list.
        Dim sql As String = CreateCheckOfficeServicesSql(claimYear)

        Try

            Dim com As IDbCommand = con.CreateCommand()
            com.CommandText = sql
            com.Connection = con

            ' Adds the kind and type values only when the code is not "8121", matching the two
            ' placeholders that the "7111" and "7113" SQL adds.
            SetCheckOfficeServiceParameters(com, serviceKind, claimYear)

            Dim result As Integer = 0
            Dim dataReader As IDataReader = com.ExecuteReader()

            ' COUNT gives one row, so the result is that count, or 0 if no row is read.
            While dataReader.Read()
                result = DBUtil.ToInt(dataReader.Item("CNT"))
            End While
            dataReader.Close()
            Return result
        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, Nothing)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try

    End Function

    ''' <summary>
    ''' 請求年度件数を取得する。
    ''' </summary>
    ''' <param name="con">コネクション</param>
    ''' <param name="officeNo">事業所番号</param>
    ''' <param name="identificationNo">交換情報識別番号</param>
    ''' <param name="systemYmm">システム年月</param>
    ''' <param name="serviceYmm">サービス提供年月</param>
    ''' <returns>請求年度件数</returns>
    Public Function FindClaimYearInfo(ByRef con As IDbConnection _
                                      , ByVal officeNo As String _
                                      , ByVal identificationNo As String _
                                      , ByVal systemYmm As String _
                                      , ByVal serviceYmm As String _
                                      ) As Integer Implements IClaimYearDAO.FindClaimYearInfo

        ' serviceYmm decides whether a service-month placeholder appears. Both the builder and the
        ' parameter helper test String.IsNullOrEmpty, so they stay in step.
        Dim sql As String = CreateFindClaimYearsSql(serviceYmm)

        Try

            Dim com As IDbCommand = con.CreateCommand()
            com.CommandText = sql
            com.Connection = con

            Dim count As Integer = 0

            ' Order is office, optional service month, systemYmm for DB_SKY_YMM, then
            ' identification code. With an empty serviceYmm, three values are bound instead of
            ' four.
            SetFindClaimYearsParameters(com, officeNo, identificationNo, systemYmm, serviceYmm)
            ' SingleResult asks for only the first result set. The COUNT query has just one.
            Dim dataReader As IDataReader = com.ExecuteReader(CommandBehavior.SingleResult)
            ' GetInt32(0) reads the unnamed COUNT(1) column by position, so it must stay the first
            ' selected column.
            If dataReader.Read() Then
                count = dataReader.GetInt32(0)
            End If
            dataReader.Close()
            Return count

        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, Nothing)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)

        End Try

    End Function

    ''' <summary>
    ''' NG送信済みデータ件数を返す。
    ''' </summary>
    ''' <param name="con">コネクション</param>
    ''' <param name="claimYear">請求年度レコード</param>
    ''' <returns>NG送信済みデータ件数</returns>
    Public Function FindNgSenderDataCount(ByRef con As IDbConnection, ByVal claimYear As ClaimYear) As Integer Implements IClaimYearDAO.FindNgSenderDataCount

        ' Counts T3KHN01 rows flagged DB_NG_FLG '1' that belong to the claim year's T3INF01 row.
        ' It only covers service months above the literal '202405', compared as text.
        Dim sql As String = CreateFindNgSenderDataCountSql(claimYear)

        Try

            Dim com As IDbCommand = con.CreateCommand()
            com.CommandText = sql
            com.Connection = con

            ' Binding order is office, sequence number, service month, identification code, the
            ' same order as the placeholders in CreateFindNgSenderDataCountSql.
            SetFindNgSenderDataCountParameters(com, claimYear)

            Dim result As Integer = 0
            Dim dataReader As IDataReader = com.ExecuteReader()
            ' One aggregate row, so the result is its CNT value, or 0 when nothing is read.
            While dataReader.Read()
                result = DBUtil.ToInt(dataReader.Item("CNT"))
            End While
            dataReader.Close()

            Return result
        Catch ex As OleDbException
            LogUtil.WriteLog(ex, sql, Nothing)
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
        End Try

    End Function

    ''' <summary>
    ''' 請求年度レコードの挿入SQLを作成する。
    ''' </summary>
    ''' <returns>請求年度レコードの挿入SQL</returns>
    Private Function CreateInsertClaimYearsSql() As String

        Dim sql As New StringBuilder
        ' Column order here fixes the parameter order. SetInsertParameters adds its eight values
        ' in this exact sequence.
        sql.Append("INSERT INTO T3INF01 (")
        sql.Append("    DB_JGS_BAN, ")
        sql.Append("    DB_KKNJHOSKB_BAN, ")
        sql.Append("    DB_TSY_YMM, ")
        sql.Append("    DB_SKYYMMJUN_BAN, ")
        sql.Append("    DB_SKY_YMM, ")
        sql.Append("    DB_SNDDATTIM_DAT, ")
        sql.Append("    DB_SNDFIL_NAM, ")
        sql.Append("    DB_SND_VER )")
        ' Eight placeholders, one per column. Adding a column means adding a ? here and a
        ' parameter in SetInsertParameters at the same position.
        sql.Append("VALUES (?, ?, ?, ?, ?, ?, ?, ? )")

        Return sql.ToString
    End Function

    ''' <summary>
    ''' 請求年度レコードの更新SQLを作成する。
    ''' </summary>
    ''' <returns>請求年度レコードの更新SQL</returns>
    Private Function CreateUpdateClaimYearsSql() As String
        Dim sql As New StringBuilder

        ' Only the claim month, send date, file name and version can change. The four key columns
        ' identify the row and are never updated.
        sql.Append("UPDATE T3INF01 SET ")
        sql.Append("    DB_SKY_YMM = ?, ")
        sql.Append("    DB_SNDDATTIM_DAT = ?, ")
        sql.Append("    DB_SNDFIL_NAM = ?, ")
        sql.Append("    DB_SND_VER = ? ")
        ' The WHERE key follows the SET list, so the key values come after the four new values in
        ' SetUpdateParameters.
        sql.Append("WHERE DB_JGS_BAN = ? ")
        sql.Append("    AND DB_KKNJHOSKB_BAN = ? ")
        sql.Append("    AND DB_TSY_YMM = ? ")
        sql.Append("    AND DB_SKYYMMJUN_BAN = ? ")

        Return sql.ToString
    End Function

    ''' <summary>
    ''' 請求年度レコードの削除SQLを作成する。
    ''' </summary>
    ''' <returns>請求年度レコードの削除SQL</returns>
    Private Function CreateDeleteClaimYearsSql() As String

        Dim sql As New StringBuilder
        ' The same four-column key as the UPDATE, bound by SetDeleteParameters.
        sql.Append("DELETE FROM T3INF01 ")
        sql.Append("WHERE ")
        sql.Append("    DB_JGS_BAN = ? ")
        sql.Append("    AND DB_KKNJHOSKB_BAN = ? ")
        sql.Append("    AND DB_TSY_YMM = ?")
        sql.Append("    AND DB_SKYYMMJUN_BAN = ? ")

        Return sql.ToString
    End Function

    ''' <summary>
    ''' 請求年度レコードの検索SQLを作成する。
    ''' </summary>
    ''' <returns>請求年度レコードの検索SQL</returns>
    Private Function CreateFindByUntransmissionSql() As String

        Dim sql As New StringBuilder
        ' Selects * because AssembleClaimYear reads all eight T3INF01 columns by name.
        sql.Append("SELECT * FROM T3INF01 ")
        sql.Append("WHERE ")
        sql.Append("    DB_JGS_BAN = ? ")
        sql.Append("    AND DB_KKNJHOSKB_BAN = ? ")
        sql.Append("    AND DB_TSY_YMM = ?")
        sql.Append("    AND DB_SKY_YMM = ? ")

        Return sql.ToString
    End Function

    ''' <summary>
    ''' 未送信情報のあるリストを取得するSQLを作成する（サービス種類）
    ''' </summary>
    ''' <returns>未送信情報のあるリストを取得するSQL</returns>
    Private Function CreateFindByUntransmissionsStyleSql(ByVal code As String) As String

        Dim sql As New StringBuilder
        sql.Append("SELECT * FROM T3INF01 ")
        sql.Append("WHERE ")
        sql.Append("    DB_JGS_BAN = ? ")
        ' The identification-code condition is optional. An empty code returns rows of every code
        ' for the office.
        If code <> "" Then
            sql.Append("    AND DB_KKNJHOSKB_BAN = ? ")
        End If
        sql.Append("    AND DB_SKY_YMM = ? ")

        Return sql.ToString
    End Function

    ''' <summary>
    ''' 未送信情報のあるリストを取得するSQLを作成する。サービス提供年月単位
    ''' </summary>
    ''' <returns>未送信情報のあるリストを取得するSQL</returns>
    Private Function CreateFindByUntransmissionsSql2(ByVal exchangeInfoIdentificationNo As String) As String


        ' Lists service months and styles from T3MEI01 detail rows whose office, sequence number
        ' and month match a T3INF01 row.
        Dim sql As New StringBuilder
        sql.Append("SELECT ")
        sql.Append("	MEI.DB_SVSTKY_YMM, ")
        sql.Append("	MEI.DB_YSK_BAN	 ")
        sql.Append("FROM ")
        sql.Append("	T3INF01 AS INF, ")
        sql.Append("	T3MEI01 AS MEI, ")
        ' The join uses T3MEI01's DB_SVSTKY_YMM against T3INF01's DB_TSY_YMM. Both hold the
        ' service month under different names.
        sql.Append("	MEI INNER JOIN INF ON( MEI.DB_JGS_BAN = INF.DB_JGS_BAN ")
        sql.Append("	AND MEI.DB_SKYYMMJUN_BAN = INF.DB_SKYYMMJUN_BAN ")
        sql.Append("	AND MEI.DB_SVSTKY_YMM = INF.DB_TSY_YMM ")
        ' This placeholder sits inside the join condition, so its value must be added before the
        ' three WHERE values.
        sql.Append("	AND MEI.DB_SVSSYU_COD = ? ")
        sql.Append("	) ")
        sql.Append("WHERE ")
        sql.Append("	    INF.DB_JGS_BAN = ?  ")
        sql.Append("	AND INF.DB_SKY_YMM = ? ")
        sql.Append("	AND INF.DB_KKNJHOSKB_BAN  = ? ")

        ' "7111" excludes styles '27' and '28', "7113" keeps only those two, and other codes get
        ' no style condition.
        Select Case exchangeInfoIdentificationNo
            Case "7111"
                sql.Append("	AND MEI.DB_YSK_BAN NOT IN ('27','28') ")
            Case "7113"
                sql.Append("	AND MEI.DB_YSK_BAN IN ('27','28') ")
        End Select

        Return sql.ToString

    End Function

    ''' <summary>
    ''' Benefit counterpart of the query above. T3KYU01 uses DB_KYTCASJGS_BAN as its office column
    ''' and DB_SVSTSY_YMM as its month.
    ''' </summary>
    Private Function CreateFindByBenefitSql2() As String

        Dim sql As New StringBuilder
        sql.Append("SELECT ")
        sql.Append("	KYU.DB_SVSTSY_YMM, ")
        sql.Append("	KYU.DB_YSK_BAN	 ")
        sql.Append("FROM ")
        sql.Append("	T3INF01 AS INF, ")
        sql.Append("	T3KYU01 AS KYU, ")
        sql.Append("	KYU INNER JOIN INF ON( KYU.DB_KYTCASJGS_BAN = INF.DB_JGS_BAN ")
        sql.Append("	AND KYU.DB_SKYYMMJUN_BAN = INF.DB_SKYYMMJUN_BAN ")
        sql.Append("	AND KYU.DB_SVSTSY_YMM = INF.DB_TSY_YMM ")
        sql.Append("	) ")
        sql.Append("WHERE ")
        sql.Append("	    INF.DB_JGS_BAN = ?  ")
        sql.Append("	AND INF.DB_SKY_YMM = ? ")
        sql.Append("	AND INF.DB_KKNJHOSKB_BAN  = ? ")

        Return sql.ToString

    End Function

    ''' <summary>
    ''' 未送信情報のあるリストを取得するSQLを作成する。
    ''' </summary>
    ''' <returns>未送信情報のあるリストを取得するSQL</returns>
    Private Function CreateFindByUntransmissionsSql(ByVal exchangeInfoIdentificationNo As String) As String


        ' Same shape as the T3MEI01 query but reads T3KHN01, with no service-kind placeholder. It
        ' therefore has three placeholders.
        Dim sql As New StringBuilder
        sql.Append("SELECT ")
        sql.Append("	KHN.DB_SVSTKY_YMM, ")
        sql.Append("	KHN.DB_YSK_BAN	 ")
        sql.Append("FROM ")
        sql.Append("	T3INF01 AS SKY, ")
        sql.Append("	T3KHN01 AS KHN, ")
        sql.Append("	KHN INNER JOIN SKY ON( KHN.DB_JGS_BAN = SKY.DB_JGS_BAN ")
        sql.Append("	AND KHN.DB_SKYYMMJUN_BAN = SKY.DB_SKYYMMJUN_BAN ")
        sql.Append("	AND KHN.DB_SVSTKY_YMM = SKY.DB_TSY_YMM ")
        sql.Append("	) ")
        sql.Append("WHERE ")
        sql.Append("	KHN.DB_JGS_BAN = ?  ")
        sql.Append("	AND SKY.DB_SKY_YMM = ? ")
        sql.Append("	AND SKY.DB_KKNJHOSKB_BAN  = ? ")

        ' For "7111" styles '12' and '24' are excluded along with '27' and '28'; they are covered
        ' by the flag "4" query instead.
        Select Case exchangeInfoIdentificationNo
            Case "7111"
                sql.Append("	AND KHN.DB_YSK_BAN NOT IN ('27','28','12','24') ")
            Case "7113"
                sql.Append("	AND KHN.DB_YSK_BAN IN ('27','28') ")
        End Select

        Return sql.ToString

    End Function

    ''' <summary>
    ''' Three placeholders: the T3KYU01 office, claim month and identification code.
    ''' </summary>
    Private Function CreateFindByBenefitSql() As String

        Dim sql As New StringBuilder
        sql.Append("SELECT ")
        sql.Append("	KYU.DB_SVSTSY_YMM, ")
        sql.Append("	KYU.DB_YSK_BAN	 ")
        sql.Append("FROM ")
        sql.Append("	T3INF01 AS SKY, ")
        sql.Append("	T3KYU01 AS KYU, ")
        ' Joins on T3KYU01's own office and month columns against T3INF01's DB_JGS_BAN and
        ' DB_TSY_YMM.
        sql.Append("	KYU INNER JOIN SKY ON( KYU.DB_KYTCASJGS_BAN = SKY.DB_JGS_BAN ")
        sql.Append("	AND KYU.DB_SKYYMMJUN_BAN = SKY.DB_SKYYMMJUN_BAN ")
        sql.Append("	AND KYU.DB_SVSTSY_YMM = SKY.DB_TSY_YMM ")
        sql.Append("	) ")
        sql.Append("WHERE ")
        sql.Append("	KYU.DB_KYTCASJGS_BAN = ?  ")
        sql.Append("	AND SKY.DB_SKY_YMM = ? ")
        sql.Append("	AND SKY.DB_KKNJHOSKB_BAN  = ? ")

        Return sql.ToString

    End Function

    ''' <summary>
    ''' 未送信情報のあるリストを取得するSQLを作成する。
    ''' </summary>
    ''' <returns>未送信情報のあるリストを取得するSQL</returns>
    Private Function CreateFindByReexaminationSql() As String

        ' Joins T3SAI01 to T3INF01 by office, sequence number and service month.
        Dim sql As New StringBuilder
        sql.Append("SELECT ")
        ' Only the service month is selected. AssembleHasUntransmission therefore supplies style
        ' "11" itself for flag "5".
        sql.Append("	SAI.DB_SVSTKY_YMM ")
        sql.Append("FROM ")
        sql.Append("	T3INF01 AS SKY, ")
        sql.Append("	T3SAI01 AS SAI, ")
        sql.Append("	SAI INNER JOIN SKY ON( SAI.DB_JGS_BAN = SKY.DB_JGS_BAN ")
        sql.Append("	AND SAI.DB_SKYYMMJUN_BAN = SKY.DB_SKYYMMJUN_BAN ")
        sql.Append("	AND SAI.DB_SVSTKY_YMM = SKY.DB_TSY_YMM ")
        sql.Append("	) ")
        sql.Append("WHERE ")
        sql.Append("	SAI.DB_JGS_BAN = ?  ")
        sql.Append("	AND SKY.DB_SKY_YMM = ? ")
        sql.Append("	AND SKY.DB_KKNJHOSKB_BAN  = ? ")

        Return sql.ToString

    End Function

    ''' <summary>
    ''' 未送信情報のあるリストを取得するSQLを作成する。（７表）
    ''' </summary>
    ''' <returns>未送信情報のあるリストを取得するSQL</returns>
    Private Function CreateFindByInvoiceSeven2Sql() As String

        ' Reads T3KHN01 under the alias SVS, restricted to styles '12' and '24'. Those are the
        ' styles the "7111" query leaves out.
        Dim sql As New StringBuilder
        sql.Append("SELECT ")
        sql.Append("	SVS.DB_SVSTKY_YMM, ")
        sql.Append("	SVS.DB_YSK_BAN	 ")
        sql.Append("FROM ")
        sql.Append("	T3INF01 AS SKY, ")
        sql.Append("	T3KHN01 AS SVS, ")
        sql.Append("	SVS INNER JOIN SKY ON( SVS.DB_JGS_BAN = SKY.DB_JGS_BAN ")
        sql.Append("	AND SVS.DB_SKYYMMJUN_BAN = SKY.DB_SKYYMMJUN_BAN ")
        sql.Append("	AND SVS.DB_SVSTKY_YMM = SKY.DB_TSY_YMM ")
        sql.Append("	) ")
        sql.Append("WHERE ")
        sql.Append("	SVS.DB_JGS_BAN = ?  ")
        sql.Append("	AND SKY.DB_SKY_YMM = ? ")
        sql.Append("	AND SKY.DB_KKNJHOSKB_BAN  = ? ")
        ' A fixed literal condition, so the query has the same three placeholders as the others
        ' chosen by infoFlag.
        sql.Append("	AND SVS.DB_YSK_BAN IN ('12','24') ")

        Return sql.ToString

    End Function


    ''' <summary>
    ''' 未送信の請求年度をすべて取得するSQLを作成する。
    ''' </summary>
    ''' <returns>未送信の請求年度をすべて取得するSQL</returns>
    Private Function CreateFindByAllUntransmissionsSql() As String

        ' A single placeholder, bound to "999999" by the one-argument
        ' SetFindByUntransmissionParameters.
        Dim sql As New StringBuilder
        sql.Append("SELECT * FROM T3INF01 ")
        sql.Append("WHERE ")
        sql.Append("    DB_SKY_YMM = ? ")

        Return sql.ToString
    End Function

    ''' <summary>
    ''' 送信済みリストを取得するSQLを作成する。
    ''' </summary>
    ''' <returns>送信済みリストを取得するSQL</returns>
    Private Function CreateFindByTransmissionsSql() As String

        ' The office placeholder is first and the claim month second, which
        ' SetFindByTransmissionParameters follows.
        Dim sql As New StringBuilder
        sql.Append("SELECT * FROM T3INF01 ")
        sql.Append("WHERE ")
        sql.Append("    DB_JGS_BAN = ? ")
        ' The <> operator selects the rows that the = "999999" queries leave out.
        sql.Append("    AND DB_SKY_YMM <> ? ")

        Return sql.ToString
    End Function

    ''' <summary>
    ''' 連番の最大値検索SQLを作成する。
    ''' </summary>
    ''' <returns>連番の最大値検索SQL</returns>
    Private Function CreateFindByMaxSeqNoSql() As String

        Dim sql As New StringBuilder
        sql.Append("SELECT ")
        ' The alias DB_MAX_BAN is the column name FindByMaxInvoiceYmmSeqNo reads.
        sql.Append("    MAX(DB_SKYYMMJUN_BAN) AS DB_MAX_BAN ")
        sql.Append("FROM T3INF01 ")
        sql.Append("WHERE ")
        sql.Append("    DB_JGS_BAN = ? ")
        sql.Append("    AND DB_KKNJHOSKB_BAN = ? ")
        sql.Append("    AND DB_TSY_YMM = ?")

        Return sql.ToString

    End Function

    ''' <summary>
    ''' 請求年度検索SQLを作成する。
    ''' </summary>
    ''' <returns>請求年度検索SQL</returns>
    Private Function CreateFindSevenClaimYearInfoSql() As String

        ' The placeholder order JGS, TSY, SKY, KKNJHOSKB is what
        ' SetFindSevenClaimYearInfoParameters follows.
        Dim sql As New StringBuilder
        sql.Append("SELECT * ")
        sql.Append("FROM T3INF01 ")
        sql.Append("WHERE ")
        sql.Append("    DB_JGS_BAN = ? ")
        sql.Append("    AND DB_TSY_YMM = ? ")
        sql.Append("    AND DB_SKY_YMM = ?")
        sql.Append("    AND DB_KKNJHOSKB_BAN = ?")


        Return sql.ToString

    End Function

    ''' <summary>
    ''' 請求年度単位でユーザリストを返す。
    ''' </summary>
    ''' <returns>請求年度単位でユーザリストを返すSQL</returns>
    Private Function CreateFindClaimYearInvoiceBasicInfoSql(ByVal claimYear As ClaimYear) As String

        ' Selects the five columns AssembleCreationInvoiceBasicInfo reads: month, sequence number,
        ' style, insured number and insurer number.
        Dim sql As New StringBuilder

        sql.Append("SELECT ")
        sql.Append("	KHN.DB_SVSTKY_YMM, ")
        sql.Append("	KHN.DB_SKYYMMJUN_BAN, ")
        sql.Append("	KHN.DB_YSK_BAN,	 ")
        sql.Append("	KHN.DB_HHS_BAN,	 ")
        sql.Append("	KHN.DB_PWI_BAN	 ")
        sql.Append("FROM ")
        sql.Append("	T3INF01 AS SKY, ")
        sql.Append("	T3KHN01 AS KHN, ")
        sql.Append("	KHN INNER JOIN SKY ON( KHN.DB_JGS_BAN = SKY.DB_JGS_BAN ")
        sql.Append("	AND KHN.DB_SKYYMMJUN_BAN = SKY.DB_SKYYMMJUN_BAN ")
        sql.Append("	AND KHN.DB_SVSTKY_YMM = SKY.DB_TSY_YMM ")
        sql.Append("	) ")
        sql.Append("WHERE ")
        sql.Append("	KHN.DB_JGS_BAN = ?  ")
        sql.Append("	AND KHN.DB_SVSTKY_YMM = ? ")
        sql.Append("	AND KHN.DB_SKYYMMJUN_BAN = ? ")
        sql.Append("	AND SKY.DB_KKNJHOSKB_BAN = ? ")
        ' GetExchangeInfoIdentificationNo must not be Nothing, because Equals is called on it.
        If claimYear.GetExchangeInfoIdentificationNo().Equals("7113") Then
            sql.Append("	AND KHN.DB_YSK_BAN IN ('27','28')")
        Else
            sql.Append("	AND KHN.DB_YSK_BAN NOT IN ('27','28')")
        End If

        ' Always appended, whatever the code, so this list never includes styles '12' or '24'.
        sql.Append("	AND KHN.DB_YSK_BAN NOT IN ('12','24') ")

        Return sql.ToString
    End Function

    ''' <summary>
    ''' 請求年度単位でユーザリストを返す。
    ''' </summary>
    ''' <returns>請求年度単位でユーザリストを返すSQL</returns>
    Private Function CreateFindUserClaimYearInvoiceBasicInfoSql(ByVal claimYear As ClaimYear) As String

        ' Adds the insured and insurer numbers as placeholders four and five, ahead of the
        ' identification code.
        Dim sql As New StringBuilder

        sql.Append("SELECT ")
        sql.Append("	KHN.DB_SVSTKY_YMM, ")
        sql.Append("	KHN.DB_SKYYMMJUN_BAN, ")
        sql.Append("	KHN.DB_YSK_BAN,	 ")
        sql.Append("	KHN.DB_HHS_BAN,	 ")
        sql.Append("	KHN.DB_PWI_BAN	 ")
        sql.Append("FROM ")
        sql.Append("	T3INF01 AS SKY, ")
        sql.Append("	T3KHN01 AS KHN, ")
        sql.Append("	KHN INNER JOIN SKY ON( KHN.DB_JGS_BAN = SKY.DB_JGS_BAN ")
        sql.Append("	AND KHN.DB_SKYYMMJUN_BAN = SKY.DB_SKYYMMJUN_BAN ")
        sql.Append("	AND KHN.DB_SVSTKY_YMM = SKY.DB_TSY_YMM ")
        sql.Append("	) ")
        sql.Append("WHERE ")
        sql.Append("	KHN.DB_JGS_BAN = ?  ")
        sql.Append("	AND KHN.DB_SVSTKY_YMM = ? ")
        sql.Append("	AND KHN.DB_SKYYMMJUN_BAN = ? ")
        sql.Append("	AND KHN.DB_HHS_BAN = ? ")
        sql.Append("	AND KHN.DB_PWI_BAN = ? ")
        sql.Append("	AND SKY.DB_KKNJHOSKB_BAN = ? ")
        ' Unlike CreateFindClaimYearInvoiceBasicInfoSql, only "7111" excludes '12' and '24'. A
        ' code other than "7111" or "7113" gets no style condition.
        Select Case claimYear.GetExchangeInfoIdentificationNo
            Case "7111"
                sql.Append("	AND KHN.DB_YSK_BAN NOT IN ('27','28','12','24') ")
            Case "7113"
                sql.Append("	AND KHN.DB_YSK_BAN IN ('27','28') ")
        End Select

        Return sql.ToString
    End Function

    ''' <summary>
    ''' 請求年度単位でユーザリストを返す。
    ''' </summary>
    ''' <returns>請求年度単位でユーザリストを返すSQL</returns>
    Private Function CreateFindClaimYearInvoiceSevenInfoSql2(Optional ByVal serviceKindCode As String = "") As String

        ' Joins each T3KHN01 row to its T3INF01 row, its T3MEI01 detail rows and its T3SYU01 rows,
        ' and selects every column AssembleCreationInvoiceSevenInfo2 reads.
        Dim sql As New StringBuilder()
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
        sql.Append("    SYU1.DB_HKNSKY_GAK ")
        sql.Append("FROM ")
        sql.Append("    T3KHN01 AS KHN1, ")
        sql.Append("    T3INF01 AS INF1, ")
        sql.Append("    T3MEI01 AS MEI1, ")
        sql.Append("    T3SYU01 AS SYU1, ")
        ' T3MEI01 and T3SYU01 are matched on the full six-column key (office, month, sequence
        ' number, style, insured number, insurer number), so the detail rows belong to the same
        ' user and style.
        sql.Append("    KHN1 INNER JOIN INF1 ON ( KHN1.DB_JGS_BAN = INF1.DB_JGS_BAN ")
        sql.Append("    AND KHN1.DB_SVSTKY_YMM = INF1.DB_TSY_YMM ")
        sql.Append("    AND KHN1.DB_SKYYMMJUN_BAN = INF1.DB_SKYYMMJUN_BAN ), ")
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
        sql.Append("	KHN1.DB_JGS_BAN = ?  ")
        sql.Append("	AND KHN1.DB_SVSTKY_YMM = ? ")
        sql.Append("	AND KHN1.DB_SKYYMMJUN_BAN = ? ")
        sql.Append("	AND INF1.DB_KKNJHOSKB_BAN = ? ")
        ' The Optional default "" keeps both styles. The two known codes narrow the list to one
        ' style each.
        If serviceKindCode = "" Then
            sql.Append("	AND KHN1.DB_YSK_BAN IN ('12','24') ")
        ElseIf serviceKindCode = "43" Then
            sql.Append("	AND KHN1.DB_YSK_BAN IN ('12') ")
        ElseIf serviceKindCode = "46" Then
            sql.Append("	AND KHN1.DB_YSK_BAN IN ('24') ")
        End If

        ' Ordering by user and then detail sequence number keeps each user's detail rows together
        ' and in sequence.
        sql.Append("ORDER BY KHN1.DB_HHS_BAN, KHN1.DB_PWI_BAN, MEI1.DB_MSIJHOJUN_BAN ")

        Return sql.ToString
    End Function


    ''' <summary>
    ''' 請求年度単位でユーザリストを返す。
    ''' </summary>
    ''' <returns>請求年度単位でユーザリストを返すSQL</returns>
    Private Function CreateFindUntransmissionBenefitBasicInfoSql() As String

        ' Reads T3KYU01 under the alias KHN. The columns are benefit ones: DB_KYTCASJGS_BAN for
        ' the office and DB_SVSTSY_YMM for the month.
        Dim sql As New StringBuilder

        sql.Append("SELECT ")
        sql.Append("	KHN.DB_SVSTSY_YMM, ")
        sql.Append("	KHN.DB_SKYYMMJUN_BAN, ")
        sql.Append("	KHN.DB_YSK_BAN,	 ")
        sql.Append("	KHN.DB_HHS_BAN,	 ")
        sql.Append("	KHN.DB_PWI_BAN	 ")
        sql.Append("FROM ")
        sql.Append("	T3INF01 AS SKY, ")
        sql.Append("	T3KYU01 AS KHN, ")
        ' Joins on the T3KYU01 office, sequence number and month against T3INF01's key columns.
        sql.Append("	KHN INNER JOIN SKY ON( KHN.DB_KYTCASJGS_BAN = SKY.DB_JGS_BAN ")
        sql.Append("	AND KHN.DB_SKYYMMJUN_BAN = SKY.DB_SKYYMMJUN_BAN ")
        sql.Append("	AND KHN.DB_SVSTSY_YMM = SKY.DB_TSY_YMM ")
        sql.Append("	) ")
        sql.Append("WHERE ")
        sql.Append("	KHN.DB_KYTCASJGS_BAN = ?  ")
        sql.Append("	AND KHN.DB_SVSTSY_YMM = ? ")
        sql.Append("	AND KHN.DB_SKYYMMJUN_BAN = ? ")
        sql.Append("	AND SKY.DB_KKNJHOSKB_BAN = ? ")

        Return sql.ToString

    End Function

    ''' <summary>
    ''' 請求年度単位でユーザリストを返す。
    ''' </summary>
    ''' <returns>請求年度単位でユーザリストを返すSQL</returns>
    Private Function CreateFindUserUntransmissionBenefitBasicInfoSql() As String

        ' Same query as CreateFindUntransmissionBenefitBasicInfoSql, with insured and insurer
        ' placeholders inserted before the identification code.
        Dim sql As New StringBuilder

        sql.Append("SELECT ")
        sql.Append("	KHN.DB_SVSTSY_YMM, ")
        sql.Append("	KHN.DB_SKYYMMJUN_BAN, ")
        sql.Append("	KHN.DB_YSK_BAN,	 ")
        sql.Append("	KHN.DB_HHS_BAN,	 ")
        sql.Append("	KHN.DB_PWI_BAN	 ")
        sql.Append("FROM ")
        sql.Append("	T3INF01 AS SKY, ")
        sql.Append("	T3KYU01 AS KHN, ")
        sql.Append("	KHN INNER JOIN SKY ON( KHN.DB_KYTCASJGS_BAN = SKY.DB_JGS_BAN ")
        sql.Append("	AND KHN.DB_SKYYMMJUN_BAN = SKY.DB_SKYYMMJUN_BAN ")
        sql.Append("	AND KHN.DB_SVSTSY_YMM = SKY.DB_TSY_YMM ")
        sql.Append("	) ")
        sql.Append("WHERE ")
        sql.Append("	KHN.DB_KYTCASJGS_BAN = ?  ")
        sql.Append("	AND KHN.DB_SVSTSY_YMM = ? ")
        sql.Append("	AND KHN.DB_SKYYMMJUN_BAN = ? ")
        sql.Append("	AND KHN.DB_HHS_BAN = ? ")
        sql.Append("	AND KHN.DB_PWI_BAN = ? ")
        sql.Append("	AND SKY.DB_KKNJHOSKB_BAN = ? ")

        Return sql.ToString

    End Function

    ''' <summary>
    ''' 不要データの件数を返すSQLを作成する。
    ''' </summary>
    ''' <returns>不要データの件数を返すSQL</returns>
    Private Function CreateCountInvoiceSql() As String

        ' Three placeholders. IsUnnecessaryInvoice appends one more style condition made only of
        ' literals.
        Dim sql As New StringBuilder

        sql.Append("SELECT ")
        sql.Append("	COUNT(*) As CNT ")
        sql.Append("FROM ")
        sql.Append("	T3KHN01 AS KHN ")
        sql.Append("WHERE ")
        sql.Append("	KHN.DB_JGS_BAN = ?  ")
        sql.Append("	AND KHN.DB_SVSTKY_YMM = ? ")
        sql.Append("	AND KHN.DB_SKYYMMJUN_BAN = ? ")
        ' Excludes '12' and '24' here. Those styles are counted separately by
        ' CreateCountServicePlanSql2.
        sql.Append("	AND KHN.DB_YSK_BAN NOT IN ('12','24') ")

        Return sql.ToString
    End Function

    ''' <summary>
    ''' Counts the '12' and '24' rows of one office, month and sequence number, the complement of
    ''' the base condition above.
    ''' </summary>
    Private Function CreateCountServicePlanSql2() As String

        Dim sql As New StringBuilder

        sql.Append("SELECT ")
        sql.Append("	COUNT(*) As CNT ")
        sql.Append("FROM ")
        sql.Append("	T3KHN01 AS KHN ")
        sql.Append("WHERE ")
        sql.Append("	KHN.DB_JGS_BAN = ?  ")
        sql.Append("	AND KHN.DB_SVSTKY_YMM = ? ")
        sql.Append("	AND KHN.DB_SKYYMMJUN_BAN = ? ")
        sql.Append("	AND KHN.DB_YSK_BAN IN ('12','24') ")

        Return sql.ToString

    End Function

    ''' <summary>
    ''' 不要データの件数を返すSQLを作成する。
    ''' </summary>
    ''' <returns>不要データの件数を返すSQL</returns>
    Private Function CreateCountBenefitSql() As String

        ' No style condition: every T3KYU01 row for the key counts.
        Dim sql As New StringBuilder

        sql.Append("SELECT ")
        sql.Append("	COUNT(*) As CNT ")
        sql.Append("FROM ")
        sql.Append("	T3KYU01 AS KHN ")
        sql.Append("WHERE ")
        sql.Append("	KHN.DB_KYTCASJGS_BAN = ?  ")
        sql.Append("	AND KHN.DB_SVSTSY_YMM = ? ")
        sql.Append("	AND KHN.DB_SKYYMMJUN_BAN = ? ")

        Return sql.ToString
    End Function

    ''' <summary>
    ''' 不要データの件数を返すSQLを作成する。
    ''' </summary>
    ''' <returns>不要データの件数を返すSQL</returns>
    Private Function CreateCountReexaminationSql() As String

        ' Counts T3SAI01 rows for the key, with no style condition.
        Dim sql As New StringBuilder

        sql.Append("SELECT ")
        sql.Append("	COUNT(*) As CNT ")
        sql.Append("FROM ")
        sql.Append("	T3SAI01 AS SAI ")
        sql.Append("WHERE ")
        sql.Append("	SAI.DB_JGS_BAN = ?  ")
        sql.Append("	AND SAI.DB_SVSTKY_YMM = ? ")
        sql.Append("	AND SAI.DB_SKYYMMJUN_BAN = ? ")

        Return sql.ToString
    End Function

    ''' <summary>
    ''' 過誤調整用（全部）検索SQL作成する。
    ''' </summary>
    ''' <returns>過誤調整用（全部）検索SQL</returns>
    Private Function CreateFindResultSql() As String

        ' Each output row is one user from T2RYS01 with service kind 'AF'. The item code is
        ' reduced to MIN under the alias SVSKMK_COD.
        Dim sql As New StringBuilder
        sql.Append("SELECT ")
        sql.Append("    RYS1.DB_SEQ_BAN, ")
        sql.Append("    RYS1.DB_HHS_BAN, ")
        sql.Append("    RYS1.DB_PWI_BAN, ")
        sql.Append("    RYS1.DB_NAM_KNJ, ")
        sql.Append("    RYS1.DB_FGN_KNA, ")
        sql.Append("    MEI1.DB_SVSSYU_COD, ")
        ' The alias SVSKMK_COD is the name AssembleCreationResult reads. For a user with AF items
        ' '1111' and '2222', it is '1111'.
        sql.Append("    MIN(MEI1.DB_SVSKMK_COD) AS SVSKMK_COD, ")
        sql.Append("    KHN1.DB_KH1FTS_BAN, ")
        sql.Append("    KHN1.DB_KH1JKS_BAN, ")
        sql.Append("    KHN1.DB_KH1HBT_BAN, ")
        sql.Append("    KHN1.DB_KH1KYF_PER, ")
        sql.Append("    SYU1.DB_HKNTNIGKI_SUU, ")
        sql.Append("    KHN1.DB_YKGJTIKBN_COD, ")
        sql.Append("    KHN1.DB_ATVSTA_YMD, ")
        sql.Append("    KHN1.DB_ATVEND_YMD, ")
        sql.Append("    KHN1.DB_SVSTKY_YMM, ")
        sql.Append("    KHN1.DB_SKYYMMJUN_BAN, ")
        sql.Append("    KHN1.DB_YSK_BAN ")
        sql.Append("FROM ")
        sql.Append("    T3KHN01 AS KHN1, ")
        sql.Append("    T3INF01 AS INF1, ")
        sql.Append("    T2RYS01 AS RYS1, ")
        sql.Append("    T3MEI01 AS MEI1, ")
        sql.Append("    T3SYU01 AS SYU1, ")
        ' Requires a matching T3INF01 row, so the claim month and sequence number in the WHERE
        ' clause limit the result to one send row.
        sql.Append("    KHN1 INNER JOIN INF1 ON ( KHN1.DB_JGS_BAN = INF1.DB_JGS_BAN ")
        sql.Append("    AND KHN1.DB_SVSTKY_YMM = INF1.DB_TSY_YMM ")
        sql.Append("    AND KHN1.DB_SKYYMMJUN_BAN = INF1.DB_SKYYMMJUN_BAN ), ")
        sql.Append("    KHN1 INNER JOIN RYS1 ON ( KHN1.DB_HHS_BAN = RYS1.DB_HHS_BAN ")
        sql.Append("    AND KHN1.DB_PWI_BAN = RYS1.DB_PWI_BAN ), ")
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
        ' Six placeholders in this order: office, service month, style, identification code,
        ' sequence number, claim month.
        sql.Append("WHERE KHN1.DB_JGS_BAN = ? ")
        sql.Append("    AND KHN1.DB_SVSTKY_YMM = ? ")
        sql.Append("    AND KHN1.DB_YSK_BAN = ? ")
        sql.Append("    AND INF1.DB_KKNJHOSKB_BAN = ? ")
        sql.Append("    AND INF1.DB_SKYYMMJUN_BAN = ? ")
        sql.Append("    AND INF1.DB_SKY_YMM = ? ")
        ' The service kind is a literal, not a placeholder, so SetFindResultParameters does not
        ' bind it.
        sql.Append("    AND MEI1.DB_SVSSYU_COD = 'AF' ")
        ' Every selected column except the MIN is listed here. Adding a selected column means
        ' adding it to this GROUP BY as well.
        sql.Append("GROUP BY ")
        sql.Append("    RYS1.DB_SEQ_BAN, ")
        sql.Append("    RYS1.DB_HHS_BAN, ")
        sql.Append("    RYS1.DB_PWI_BAN, ")
        sql.Append("    RYS1.DB_NAM_KNJ, ")
        sql.Append("    RYS1.DB_FGN_KNA, ")
        sql.Append("    MEI1.DB_SVSSYU_COD, ")
        sql.Append("    KHN1.DB_KH1FTS_BAN, ")
        sql.Append("    KHN1.DB_KH1JKS_BAN, ")
        sql.Append("    KHN1.DB_KH1HBT_BAN, ")
        sql.Append("    KHN1.DB_KH1KYF_PER, ")
        sql.Append("    SYU1.DB_HKNTNIGKI_SUU, ")
        sql.Append("    KHN1.DB_YKGJTIKBN_COD, ")
        sql.Append("    KHN1.DB_ATVSTA_YMD, ")
        sql.Append("    KHN1.DB_ATVEND_YMD, ")
        sql.Append("    KHN1.DB_SVSTKY_YMM, ")
        sql.Append("    KHN1.DB_SKYYMMJUN_BAN, ")
        sql.Append("    KHN1.DB_YSK_BAN ")
        ' Sorting by insured number first and then the lowest item code gives a stable order per
        ' user.
        sql.Append("ORDER BY ")
        sql.Append("    RYS1.DB_HHS_BAN, ")
        sql.Append("    MIN(MEI1.DB_SVSKMK_COD) ")

        Return sql.ToString

    End Function

    ''' <summary>
    ''' 削除ユーザー検索SQLを作成する
    ''' </summary>
    ''' <param name="claimYear">請求年度</param>
    ''' <returns>削除ユーザー検索SQL</returns>
    Private Function CreateFindDeletedUserSql(ByVal claimYear As ClaimYear) As String

        ' The three code branches produce queries with the same shape. Any other code leaves the
        ' builder empty.
        Dim sql As New StringBuilder
        If claimYear.GetExchangeInfoIdentificationNo.Equals("7111") Then

            sql.Append("SELECT DISTINCT T3KH.DB_HHS_BAN,T3KH.DB_PWI_BAN ")
            sql.Append("FROM T3KHN01 AS T3KH ")
            ' A LEFT JOIN with an IS NULL test keeps the business-data users that have no T2RYS01
            ' row with the same insured and insurer numbers.
            sql.Append("LEFT JOIN T2RYS01 AS T2RY ")
            sql.Append("ON T3KH.DB_HHS_BAN = T2RY.DB_HHS_BAN ")
            sql.Append("AND T3KH.DB_PWI_BAN = T2RY.DB_PWI_BAN ")
            ' DISTINCT returns each missing user once, however many business rows that user has.
            sql.Append("WHERE T2RY.DB_HHS_BAN IS NULL ")
            sql.Append("AND T3KH.DB_JGS_BAN = ? ")
            sql.Append("AND T3KH.DB_SVSTKY_YMM = ? ")
            sql.Append("AND T3KH.DB_SKYYMMJUN_BAN = ? ")
            sql.Append("AND T3KH.DB_YSK_BAN NOT IN ('27','28') ")

        ElseIf claimYear.GetExchangeInfoIdentificationNo.Equals("7113") Then

            sql.Append("SELECT DISTINCT T3KH.DB_HHS_BAN,T3KH.DB_PWI_BAN ")
            sql.Append("FROM T3KHN01 AS T3KH ")
            sql.Append("LEFT JOIN T2RYS01 AS T2RY ")
            sql.Append("ON T3KH.DB_HHS_BAN = T2RY.DB_HHS_BAN ")
            sql.Append("AND T3KH.DB_PWI_BAN = T2RY.DB_PWI_BAN ")
            sql.Append("WHERE T2RY.DB_HHS_BAN IS NULL ")
            sql.Append("AND T3KH.DB_JGS_BAN = ? ")
            sql.Append("AND T3KH.DB_SVSTKY_YMM = ? ")
            sql.Append("AND T3KH.DB_SKYYMMJUN_BAN = ? ")
            sql.Append("AND T3KH.DB_YSK_BAN IN ('27','28') ")

        ElseIf claimYear.GetExchangeInfoIdentificationNo.Equals("8121") Then

            ' The benefit branch uses the T3KYU01 office and month columns and applies no style
            ' condition.
            sql.Append("SELECT DISTINCT T3KY.DB_HHS_BAN,T3KY.DB_PWI_BAN ")
            sql.Append("FROM T3KYU01 AS T3KY ")
            sql.Append("LEFT JOIN T2RYS01 AS T2RY ")
            sql.Append("ON T3KY.DB_HHS_BAN = T2RY.DB_HHS_BAN ")
            sql.Append("AND T3KY.DB_PWI_BAN = T2RY.DB_PWI_BAN ")
            sql.Append("WHERE T2RY.DB_HHS_BAN IS NULL ")
            sql.Append("AND T3KY.DB_KYTCASJGS_BAN = ? ")
            sql.Append("AND T3KY.DB_SVSTSY_YMM = ? ")
            sql.Append("AND T3KY.DB_SKYYMMJUN_BAN = ? ")

        End If

        Return sql.ToString

    End Function


    ''' <summary>
    ''' ユーザーIDから業務データ検索SQL文を作成する。
    ''' </summary>
    ''' <param name="claimYear">請求年度</param>
    ''' <returns>業務データ検索SQL文</returns>
    Private Function CreateSelectBusinessDataByUserSql(ByVal claimYear As ClaimYear) As String

        ' Builds one SELECT per business table from a shared template, then wraps them in a single
        ' DISTINCT UNION so the caller gets each triple once.
        Dim sqlList As New ArrayList
        Dim sql As New StringBuilder
        ' {tablename} is replaced per table. Each copy keeps the two placeholders for the insured
        ' and insurer numbers.
        sql.Append("SELECT DB_JGS_BAN,DB_SVSTKY_YMM,DB_SKYYMMJUN_BAN FROM {tablename} ")
        sql.Append("WHERE ")
        sql.Append("    DB_HHS_BAN = ? ")
        sql.Append("AND DB_PWI_BAN = ? ")
        ' The table list and its length must match CreateDeleteBusinessDataByUserSql, because
        ' DeleteBusinessDataByUserid adds one parameter pair per delete statement to fill this
        ' UNION.
        If claimYear.GetExchangeInfoIdentificationNo.Equals("7111") _
        Or claimYear.GetExchangeInfoIdentificationNo.Equals("7113") Then
            ' 内部顧客番号データ
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3RED01"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3SKJ02"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3SKJ01"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3SYU01"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3TOK02"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3TOK01"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3KIN12"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3KIN11"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3KIN02"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3KIN01"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3MEI01"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3KHN01"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3KHN02"))
        Else
            ' The benefit tables use different column names, so the template is rebuilt with
            ' aliases. The outer query then sees the same three column names in both branches.
            sql.Clear()
            ' Aliasing DB_KYTCASJGS_BAN and DB_SVSTSY_YMM lets the caller read DB_JGS_BAN and
            ' DB_SVSTKY_YMM from every row.
            sql.Append("SELECT DB_KYTCASJGS_BAN AS DB_JGS_BAN,DB_SVSTSY_YMM AS DB_SVSTKY_YMM,DB_SKYYMMJUN_BAN FROM {tablename} ")
            sql.Append("WHERE ")
            sql.Append("    DB_HHS_BAN = ? ")
            sql.Append("AND DB_PWI_BAN = ? ")
            ' 内部顧客番号データ
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3KYU03"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3KYU02"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3KYU01"))
        End If
        ' The builder is cleared and reused for the wrapping query. The per-table strings are
        ' already stored in sqlList.
        sql.Clear()
        ' DISTINCT over the union removes repeated triples across tables. For example, a user
        ' present in both T3KHN01 and T3MEI01 for the same send yields one row.
        sql.Append("SELECT DISTINCT * FROM (")
        Dim cnt As Integer = 0
        For Each sqltmp As String In sqlList
            sql.Append(sqltmp)
            cnt += 1
            ' The separator is added only between entries. With three entries, cnt reaches 3 on
            ' the last one and no trailing UNION ALL is written.
            If cnt < sqlList.Count Then
                sql.Append(" UNION ALL ")
            End If
        Next
        sql.Append(")")

        Return sql.ToString
    End Function

    ''' <summary>
    ''' Returns a list of DELETE statements, one per business table, in the order they will run.
    ''' Each has five placeholders: insured number, insurer number, office, month, sequence number.
    ''' </summary>
    Private Function CreateDeleteBusinessDataByUserSql(ByVal claimYear As ClaimYear) As IList
        Dim sqlList As New ArrayList
        Dim sql As New StringBuilder
        sql.Append("DELETE FROM {tablename} ")
        sql.Append("WHERE ")
        sql.Append("    DB_HHS_BAN = ? ")
        sql.Append("AND DB_PWI_BAN = ? ")
        ' The column names for office and month follow the same code split as the SELECT builder
        ' and the parameter code in DeleteBusinessDataByUserid.
        If claimYear.GetExchangeInfoIdentificationNo.Equals("7111") _
        Or claimYear.GetExchangeInfoIdentificationNo.Equals("7113") Then
            sql.Append("AND DB_JGS_BAN = ? ")
            sql.Append("AND DB_SVSTKY_YMM = ? ")
        Else
            sql.Append("AND DB_KYTCASJGS_BAN = ? ")
            sql.Append("AND DB_SVSTSY_YMM = ? ")
        End If
        sql.Append("AND DB_SKYYMMJUN_BAN = ? ")
        ' The style condition is literal: "7113" deletes only styles '27' and '28', "7111" deletes
        ' the rest, and other codes delete regardless of style.
        If claimYear.GetExchangeInfoIdentificationNo.Equals("7113") Then
            sql.Append("AND DB_YSK_BAN IN ('27','28') ")
        ElseIf claimYear.GetExchangeInfoIdentificationNo.Equals("7111") Then
            sql.Append("AND DB_YSK_BAN NOT IN ('27','28') ")
        End If

        ' The same 13 or 3 tables as the SELECT builder, so the caller's parameter loop fills the
        ' union's placeholders exactly.
        If claimYear.GetExchangeInfoIdentificationNo.Equals("7111") _
        Or claimYear.GetExchangeInfoIdentificationNo.Equals("7113") Then
            ' 内部顧客番号データ
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3RED01"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3SKJ02"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3SKJ01"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3SYU01"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3TOK02"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3TOK01"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3KIN12"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3KIN11"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3KIN02"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3KIN01"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3MEI01"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3KHN01"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3KHN02"))
        Else
            ' 内部顧客番号データ
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3KYU03"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3KYU02"))
            sqlList.Add(sql.ToString.Replace("{tablename}", "T3KYU01"))
        End If
        Return sqlList

    End Function

    ''' <summary>
    ''' 送信ファイルレコードを検索するSQLを作成する。
    ''' </summary>
    ''' <returns>送信ファイルレコードを検索するSQL</returns>
    Private Function CreateSelectSendFilesql() As String

        ' Three placeholders: office, service month, sequence number. The identification code is
        ' limited to the three values DeleteBusinessDataByUserid's list overload handles.
        Dim sql As New StringBuilder
        sql.Append("SELECT DB_JGS_BAN,DB_KKNJHOSKB_BAN,DB_TSY_YMM,DB_SKYYMMJUN_BAN FROM T3INF01 ")
        sql.Append("WHERE DB_JGS_BAN = ? ")
        sql.Append("AND DB_TSY_YMM = ? ")
        sql.Append("AND DB_SKYYMMJUN_BAN = ? ")
        ' Restricting to these codes means every UserDelete the first overload returns has a code
        ' the second overload recognizes.
        sql.Append("AND DB_KKNJHOSKB_BAN IN ('7111','7113','8121') ")
        Return sql.ToString
    End Function

    ''' <summary>
    ''' Counts remaining T3KHN01 rows for one send row. A code other than "7111" or "7113" returns
    ''' an empty string, though the caller only calls it for those two codes.
    ''' </summary>
    Private Function CreateSelectBasicForUserDeletesql(ByVal sendFile As Ledger.MUser.TO.UserDelete) As String

        Dim sql As New StringBuilder
        ' The style split matches the one used when deleting, so the count looks at exactly the
        ' rows that the delete could have removed.
        If sendFile.GetIdentificationNo.Equals("7111") Then
            sql.Append("SELECT COUNT(1) FROM T3KHN01 ")
            sql.Append("WHERE DB_JGS_BAN = ? ")
            sql.Append("AND DB_SVSTKY_YMM = ? ")
            sql.Append("AND DB_SKYYMMJUN_BAN = ? ")
            sql.Append("AND DB_YSK_BAN NOT IN ('27','28') ")
        ElseIf sendFile.GetIdentificationNo.Equals("7113") Then
            sql.Append("SELECT COUNT(1) FROM T3KHN01 ")
            sql.Append("WHERE DB_JGS_BAN = ? ")
            sql.Append("AND DB_SVSTKY_YMM = ? ")
            sql.Append("AND DB_SKYYMMJUN_BAN = ? ")
            sql.Append("AND DB_YSK_BAN IN ('27','28') ")
        End If

        Return sql.ToString
    End Function

    ''' <summary>
    ''' Three placeholders, filled by the caller with office, service month and sequence number.
    ''' </summary>
    Private Function CreateSelectBenefitForUserDeletesql() As String

        Dim sql As New StringBuilder
        sql.Append("SELECT COUNT(1) FROM T3KYU01 ")
        sql.Append("WHERE DB_KYTCASJGS_BAN = ? ")
        sql.Append("AND DB_SVSTSY_YMM = ? ")
        sql.Append("AND DB_SKYYMMJUN_BAN = ?")
        Return sql.ToString
    End Function

    ''' <summary>
    ''' Four placeholders in key order: office, identification code, service month, sequence number.
    ''' </summary>
    Private Function CreateDeleteSendFileForUserDeletesql() As String

        Dim sql As New StringBuilder
        sql.Append("DELETE FROM T3INF01  ")
        sql.Append("WHERE DB_JGS_BAN = ? ")
        sql.Append("AND DB_KKNJHOSKB_BAN = ? ")
        sql.Append("AND DB_TSY_YMM = ? ")
        sql.Append("AND DB_SKYYMMJUN_BAN = ? ")
        Return sql.ToString
    End Function

    ''' <summary>
    ''' 事業所データの拡張エラー件数を取得する。
    ''' </summary>
    ''' <returns>件数を取得するSQL</returns>
    Private Function CreateFindSendAfterCountSql(ByVal claimYear As ClaimYear) As String

        ' Each code gets its own COUNT query. Another code returns an empty statement, and
        ' SetFindSendAfterCountParameters adds nothing for it.
        Dim sql As New StringBuilder
        ' "7111" and "7113" differ only in the style condition at the end. Both count rows joined
        ' to the claim year's T3INF01 row.
        If claimYear.GetExchangeInfoIdentificationNo.Equals("7111") Then

            sql.Append("SELECT COUNT(*) AS CNT ")
            sql.Append("FROM ")
            sql.Append("    T3INF01 AS SKY, ")
            sql.Append("    T3KHN01 AS KHN, ")
            sql.Append("    KHN INNER JOIN SKY ON( KHN.DB_JGS_BAN = SKY.DB_JGS_BAN ")
            sql.Append("    AND KHN.DB_SKYYMMJUN_BAN = SKY.DB_SKYYMMJUN_BAN ")
            sql.Append("    AND KHN.DB_SVSTKY_YMM = SKY.DB_TSY_YMM ")
            sql.Append("    ) ")
            sql.Append("WHERE KHN.DB_JGS_BAN = ? ")
            sql.Append("    AND KHN.DB_SVSTKY_YMM = ? ")
            sql.Append("    AND KHN.DB_SKYYMMJUN_BAN = ? ")
            sql.Append("    AND SKY.DB_KKNJHOSKB_BAN = ? ")
            sql.Append("    AND KHN.DB_YSK_BAN NOT IN ('27','28') ")

        ElseIf claimYear.GetExchangeInfoIdentificationNo.Equals("7113") Then

            sql.Append("SELECT COUNT(*) AS CNT ")
            sql.Append("FROM ")
            sql.Append("    T3INF01 AS SKY, ")
            sql.Append("    T3KHN01 AS KHN, ")
            sql.Append("    KHN INNER JOIN SKY ON( KHN.DB_JGS_BAN = SKY.DB_JGS_BAN ")
            sql.Append("    AND KHN.DB_SKYYMMJUN_BAN = SKY.DB_SKYYMMJUN_BAN ")
            sql.Append("    AND KHN.DB_SVSTKY_YMM = SKY.DB_TSY_YMM ")
            sql.Append("    ) ")
            sql.Append("WHERE KHN.DB_JGS_BAN = ? ")
            sql.Append("    AND KHN.DB_SVSTKY_YMM = ? ")
            sql.Append("    AND KHN.DB_SKYYMMJUN_BAN = ? ")
            sql.Append("    AND SKY.DB_KKNJHOSKB_BAN = ? ")
            sql.Append("    AND KHN.DB_YSK_BAN IN ('27','28') ")

        ElseIf claimYear.GetExchangeInfoIdentificationNo.Equals("8121") Then

            ' For "8121" the send row is found by office, identification code and send date, with
            ' no month or sequence number.
            sql.Append("SELECT COUNT(*) AS CNT ")
            sql.Append("FROM ")
            sql.Append("    T3INF01 AS SKY, ")
            sql.Append("    T3KYU01 AS KYU, ")
            sql.Append("    KYU INNER JOIN SKY ON( KYU.DB_KYTCASJGS_BAN = SKY.DB_JGS_BAN ")
            sql.Append("    AND KYU.DB_SKYYMMJUN_BAN = SKY.DB_SKYYMMJUN_BAN ")
            sql.Append("    AND KYU.DB_SVSTSY_YMM = SKY.DB_TSY_YMM ")
            sql.Append("    ) ")
            sql.Append("WHERE KYU.DB_KYTCASJGS_BAN = ?  ")
            sql.Append("    AND SKY.DB_KKNJHOSKB_BAN = ? ")
            ' The send-date placeholder is bound to claimYear.GetClaimDate, so the count covers
            ' every T3INF01 row of that office and code sent at that value.
            sql.Append("    AND SKY.DB_SNDDATTIM_DAT = ? ")

        ElseIf claimYear.GetExchangeInfoIdentificationNo.Equals("71B1") Then

            sql.Append("SELECT COUNT(*) AS CNT ")
            sql.Append("FROM ")
            sql.Append("    T3INF01 AS SKY, ")
            sql.Append("    T3SAI01 AS SAI, ")
            sql.Append("    SAI INNER JOIN SKY ON( SAI.DB_JGS_BAN = SKY.DB_JGS_BAN ")
            sql.Append("    AND SAI.DB_SKYYMMJUN_BAN = SKY.DB_SKYYMMJUN_BAN ")
            sql.Append("    AND SAI.DB_SVSTKY_YMM = SKY.DB_TSY_YMM ")
            sql.Append("    ) ")
            sql.Append("WHERE SAI.DB_JGS_BAN = ? ")
            sql.Append("    AND SKY.DB_KKNJHOSKB_BAN = ? ")
            sql.Append("    AND SKY.DB_SNDDATTIM_DAT = ? ")

        End If

        Return sql.ToString

    End Function

    ''' <summary>
    ''' 事業所サービスの情報をすべて取得するSQL　
    ''' </summary>
    ''' <returns>事業所サービスの情報をすべて取得するSQL</returns>
    Private Function CreateFindOfficeServicesSql(ByVal claimYear As ClaimYear) As String

        ' Nested derived tables: SYU gives distinct style and kind pairs, SKB maps each style to
        ' an identification code through T0SKB01, and CTR looks up the matching T0CTR01 row.
        Dim sql As New StringBuilder
        sql.Append("SELECT ")
        sql.Append("    CTR.DB_SVSSYU_COD, ")
        sql.Append("    CTR.DB_SVSSYUKBN_COD, ")
        sql.Append("    CTR.DB_SVSSYURYK_KNJ ")
        sql.Append("FROM ")
        ' DISTINCT at this level removes repeated kind, type and name combinations that several
        ' styles could produce.
        sql.Append("    (SELECT DISTINCT ")
        sql.Append("        CTR01.DB_SVSSYUKBN_COD, ")
        sql.Append("        CTR01.DB_SVSSYURYK_KNJ, ")
        sql.Append("        SKB.DB_SVSSYU_COD ")
        sql.Append("    FROM ")
        sql.Append("        T0CTR01 AS CTR01, ")
        sql.Append("    (SELECT DISTINCT ")
        sql.Append("        SYU.DB_SVSSYU_COD, ")
        ' Turns '7195' into '7194' before the join with T0CTR01, so rows recorded under '7195'
        ' match T0CTR01 entries keyed '7194'.
        sql.Append("        IIF(SKB01.DB_SKB_BAN = '7195','7194',SKB01.DB_SKB_BAN) AS DB_SKB_BAN  ")
        sql.Append("    FROM ")
        sql.Append("        T0SKB01 AS SKB01, ")
        ' Only "7111" and "7113" add the SYU subquery with its three placeholders. The parameter
        ' helper also adds values only for those two codes.
        Select Case claimYear.GetExchangeInfoIdentificationNo
            Case "7111"
                sql.Append("( ")
                sql.Append("    SELECT DISTINCT ")
                sql.Append("        SYU01.DB_YSK_BAN, ")
                sql.Append("        SYU01.DB_SVSSYU_COD ")
                sql.Append("    FROM ")
                sql.Append("        T3SYU01 AS SYU01 ")
                sql.Append("    WHERE ")
                sql.Append("        SYU01.DB_JGS_BAN        = ?  ")
                sql.Append("        AND SYU01.DB_SVSTKY_YMM    = ?  ")
                sql.Append("        AND SYU01.DB_SKYYMMJUN_BAN = ?   ")
                sql.Append("        AND SYU01.DB_YSK_BAN NOT IN ('27','28') ")
                sql.Append("    ) AS SYU, ")
            Case "7113"
                sql.Append("    (SELECT DISTINCT ")
                sql.Append("        SYU01.DB_YSK_BAN, ")
                sql.Append("        SYU01.DB_SVSSYU_COD ")
                sql.Append("    FROM ")
                sql.Append("        T3SYU01 AS SYU01 ")
                sql.Append("    WHERE ")
                sql.Append("        SYU01.DB_JGS_BAN        = ?  ")
                sql.Append("        AND SYU01.DB_SVSTKY_YMM    = ?  ")
                sql.Append("        AND SYU01.DB_SKYYMMJUN_BAN = ?   ")
                sql.Append("        AND SYU01.DB_YSK_BAN IN ('27','28') ")
                sql.Append("    ) AS SYU, ")
        End Select
        sql.Append("    SKB01 INNER JOIN SYU ON ( ")
        sql.Append("        SKB01.DB_YSK_BAN = SYU.DB_YSK_BAN )")
        ' The service month must fall within the T0SKB01 row's start and end months, inclusive at
        ' both ends.
        sql.Append("    WHERE SKB01.DB_TKYSTA_YMM       <= ? ")
        sql.Append("    AND   SKB01.DB_TKYEND_YMM    >= ? ")
        sql.Append("    ) AS SKB, ")
        sql.Append("        CTR01 INNER JOIN SKB ON ( ")
        sql.Append("            CTR01.DB_SVSSYU_COD = SKB.DB_SVSSYU_COD ")
        ' The T0CTR01 row has to match both the service kind and the mapped identification code.
        sql.Append("            AND CTR01.DB_KKNJHOSKB_BAN = SKB.DB_SKB_BAN ) ")
        sql.Append("    WHERE CTR01.DB_TKYSTA_YMM       <= ? ")
        sql.Append("    AND   CTR01.DB_TKYEND_YMM    >= ? ")
        sql.Append("    ) AS CTR ")
        ' Sorted by service kind code, so callers get the kinds in code order.
        sql.Append("ORDER BY ")
        sql.Append("    CTR.DB_SVSSYU_COD ")

        Return sql.ToString
    End Function

    ''' <summary>
    ''' 事業所サービス情報の件数を取得するSQL
    ''' </summary>
    ''' <returns>事業所サービス情報の件数を取得するSQL</returns>
    Private Function CreateCheckOfficeServicesSql(ByVal claimYear As ClaimYear) As String

        ' Counts T2JGY02 rows for one office whose validity range covers the service month.
        Dim sql As New StringBuilder
        sql.Append("    SELECT COUNT(*) AS CNT ")
        sql.Append("    FROM ")
        sql.Append("        T2JGY02 AS JGY02 ")
        sql.Append("    WHERE ")
        sql.Append("        JGY02.DB_JGS_BAN        = ?  ")
        ' "7111" and "7113" add two placeholders for kind and type; "8121" adds a literal kind
        ' list; any other code adds nothing here.
        Select Case claimYear.GetExchangeInfoIdentificationNo
            Case "7111", "7113"
                sql.Append("    AND   JGY02.DB_SVSSYU_COD    = ? ")
                sql.Append("    AND   JGY02.DB_SVSSYUKBN_COD    = ? ")
            Case "8121"
                ' The literal list leaves no placeholder, which is why
                ' SetCheckOfficeServiceParameters skips the kind and type values for "8121".
                sql.Append("    AND   JGY02.DB_SVSSYU_COD   IN ('43','46','73','75','77','AF') ")
        End Select
        sql.Append("    AND   JGY02.DB_TKYSTA_YMM       <= ? ")
        sql.Append("    AND   JGY02.DB_TKYEND_YMM    >= ? ")

        Return sql.ToString
    End Function

    ''' <summary>
    ''' Counts T3INF01 rows for an office, claim month and identification code, optionally for one
    ''' service month.
    ''' </summary>
    Private Function CreateFindClaimYearsSql(ByVal serviceYmm As String) As String

        Dim sql As New StringBuilder
        sql.Append("SELECT ")
        sql.Append("	COUNT(1) ")
        sql.Append("FROM ")
        sql.Append("	T3INF01 ")
        sql.Append("WHERE ")
        sql.Append("	      DB_JGS_BAN = ?  ")
        ' The service-month condition is left out when serviceYmm is Nothing or empty. The same
        ' test in SetFindClaimYearsParameters keeps the parameter count in step.
        If Not String.IsNullOrEmpty(serviceYmm) Then
            sql.Append("	AND   DB_TSY_YMM = ? ")
        End If
        sql.Append("	AND   DB_SKY_YMM = ? ")
        sql.Append("	AND   DB_KKNJHOSKB_BAN = ? ")

        Return sql.ToString

    End Function

    ''' <summary>
    ''' Counts NG-flagged T3KHN01 rows joined to one T3INF01 row, with the style split by code.
    ''' </summary>
    Private Function CreateFindNgSenderDataCountSql(ByVal claimYear As ClaimYear) As String

        Dim sql As New StringBuilder
        sql.Append("SELECT ")
        sql.Append("	COUNT(*) AS CNT ")
        sql.Append("FROM ")
        sql.Append("	T3INF01,T3KHN01 ")
        sql.Append("WHERE ")
        sql.Append("	      T3INF01.DB_JGS_BAN = T3KHN01.DB_JGS_BAN  ")
        sql.Append("	AND   T3INF01.DB_TSY_YMM = T3KHN01.DB_SVSTKY_YMM ")
        sql.Append("	AND   T3INF01.DB_SKYYMMJUN_BAN = T3KHN01.DB_SKYYMMJUN_BAN ")
        ' A text comparison against a fixed month string. Service months at or below it are never
        ' counted.
        sql.Append("	AND   T3INF01.DB_TSY_YMM > '202405' ")
        sql.Append("	AND   T3KHN01.DB_NG_FLG = '1' ")
        sql.Append("	AND   T3INF01.DB_JGS_BAN = ? ")
        sql.Append("	AND   T3INF01.DB_SKYYMMJUN_BAN = ? ")
        sql.Append("	AND   T3INF01.DB_TSY_YMM = ? ")
        sql.Append("	AND   T3INF01.DB_KKNJHOSKB_BAN = ? ")
        ' "7113" counts styles '27' and '28'; every other code counts all other styles, with the
        ' same meaning as NOT IN.
        If claimYear.GetExchangeInfoIdentificationNo() = "7113" Then
            sql.Append("	AND  (T3KHN01.DB_YSK_BAN = '27' ")
            sql.Append("	OR    T3KHN01.DB_YSK_BAN = '28') ")
        Else
            sql.Append("	AND   T3KHN01.DB_YSK_BAN <> '27' ")
            sql.Append("	AND   T3KHN01.DB_YSK_BAN <> '28' ")
        End If

        Return sql.ToString

    End Function

    ''' <summary>
    ''' 挿入パラメータを設定する。
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="claimYear">請求年度レコード</param>
    Private Sub SetInsertParameters(ByRef command As IDbCommand, ByVal claimYear As ClaimYear)

        ' Cleared first so that a reused command cannot carry extra values into the eight
        ' positional slots.
        command.Parameters.Clear()

        command.Parameters.Add(New OleDbParameter("DB_JGS_BAN", claimYear.GetOfficeNo))
        command.Parameters.Add(New OleDbParameter("DB_KKNJHOSKB_BAN", claimYear.GetExchangeInfoIdentificationNo))
        command.Parameters.Add(New OleDbParameter("DB_TSY_YMM", claimYear.GetServiceMonth))
        command.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", DBUtil.ToObj(claimYear.GetInvoiceYmmSeqNo)))
        command.Parameters.Add(New OleDbParameter("DB_SKY_YMM", DBUtil.ToObj(claimYear.GetClaimMonth)))
        command.Parameters.Add(New OleDbParameter("DB_SNDDATTIM_DAT", DBUtil.ToObj(claimYear.GetClaimDate)))
        command.Parameters.Add(New OleDbParameter("DB_SNDFIL_NAM", DBUtil.ToObj(claimYear.GetClaimFileName)))
        command.Parameters.Add(New OleDbParameter("DB_SND_VER", DBUtil.ToObj(claimYear.GetClaimVersion)))

    End Sub

    ''' <summary>
    ''' 更新パラメータを設定する。
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="claimYear">請求年度レコード</param>
    Private Sub SetUpdateParameters(ByRef command As IDbCommand, ByVal claimYear As ClaimYear)

        ' Clearing matters here, because UpdateClaimYears calls this once per element on the same
        ' command.
        command.Parameters.Clear()

        command.Parameters.Add(New OleDbParameter("DB_SKY_YMM", DBUtil.ToObj(claimYear.GetClaimMonth)))
        command.Parameters.Add(New OleDbParameter("DB_SNDDATTIM_DAT", DBUtil.ToObj(claimYear.GetClaimDate)))
        command.Parameters.Add(New OleDbParameter("DB_SNDFIL_NAM", DBUtil.ToObj(claimYear.GetClaimFileName)))
        command.Parameters.Add(New OleDbParameter("DB_SND_VER", DBUtil.ToObj(claimYear.GetClaimVersion)))

        ' The key values come last, matching the WHERE clause after the SET list.
        command.Parameters.Add(New OleDbParameter("DB_JGS_BAN", claimYear.GetOfficeNo))
        command.Parameters.Add(New OleDbParameter("DB_KKNJHOSKB_BAN", claimYear.GetExchangeInfoIdentificationNo))
        command.Parameters.Add(New OleDbParameter("DB_TSY_YMM", claimYear.GetServiceMonth))
        command.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", DBUtil.ToObj(claimYear.GetInvoiceYmmSeqNo)))

    End Sub

    ''' <summary>
    ''' 削除パラメータを設定する。
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="claimYear">請求年度レコード</param>
    Private Sub SetDeleteParameters(ByRef command As IDbCommand, ByVal claimYear As ClaimYear)

        ' Four values in the DELETE's key order.
        command.Parameters.Clear()

        command.Parameters.Add(New OleDbParameter("DB_JGS_BAN", claimYear.GetOfficeNo))
        command.Parameters.Add(New OleDbParameter("DB_KKNJHOSKB_BAN", claimYear.GetExchangeInfoIdentificationNo))
        command.Parameters.Add(New OleDbParameter("DB_TSY_YMM", claimYear.GetServiceMonth))
        command.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", DBUtil.ToObj(claimYear.GetInvoiceYmmSeqNo)))

    End Sub

    ''' <summary>
    ''' 検索パラメータを設定する。
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="office">事業所</param>
    Public Sub SetFindByTransmissionParameters(ByRef command As System.Data.IDbCommand, ByVal office As Ledger.MOffice.TO.Office)

        ' Two values: office, then the claim-month literal compared with <>.
        command.Parameters.Clear()

        command.Parameters.Add(New OleDbParameter("DB_JGS_BAN", office.GetOfficeNo))
        ' The same literal is used by the untransmitted lookups. The two queries depend on sharing
        ' this exact value.
        command.Parameters.Add(New OleDbParameter("DB_SKY_YMM", "999999"))

    End Sub

    ''' <summary>
    ''' 検索パラメータを設定する。
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="office">事業所</param>
    ''' <param name="code">交換情報識別番号</param>
    Public Sub SetFindByUntransmissionParameters(ByRef command As System.Data.IDbCommand, ByVal office As Ledger.MOffice.TO.Office, ByVal code As String)

        ' Order is office, optional code, "999999", matching CreateFindByUntransmissionsStyleSql.
        command.Parameters.Clear()

        command.Parameters.Add(New OleDbParameter("DB_JGS_BAN", office.GetOfficeNo))
        ' Uses the same test as the SQL builder, so an empty code adds neither the placeholder nor
        ' the value.
        If code <> "" Then
            command.Parameters.Add(New OleDbParameter("DB_KKNJHOSKB_BAN", code))
        End If
        command.Parameters.Add(New OleDbParameter("DB_SKY_YMM", "999999"))

    End Sub


    ''' <summary>
    ''' Adds four values for flag "1" and three for flag "2", matching the statements
    ''' FindByUntransmissionClaimYears2 chooses. Other flags also get three values.
    ''' </summary>
    Public Sub SetFindByUntransmissionParameter2(ByRef command As System.Data.IDbCommand, ByVal officeservicestyle As Ledger.MOffice.TO.OfficeServiceStyle, ByVal code As String, ByVal infoFlag As String)

        command.Parameters.Clear()
        ' The service-kind placeholder sits in the JOIN, before the WHERE placeholders.
        Select Case infoFlag
            Case "1"
                command.Parameters.Add(New OleDbParameter("MEI.DB_SVSSYU_COD", officeservicestyle.GetServiceKind))
        End Select
        ' The trailing space in this name makes no difference, since OLE DB binds by position, not
        ' by name.
        command.Parameters.Add(New OleDbParameter("INF.DB_JGS_BAN ", officeservicestyle.GetOfficeNo))
        command.Parameters.Add(New OleDbParameter("INF.DB_SKY_YMM", "999999"))
        command.Parameters.Add(New OleDbParameter("INF.DB_KKNJHOSKB_BAN", code))

    End Sub

    ''' <summary>
    ''' Used by the four infoFlag variants. The first value is named DB_KYTCASJGS_BAN, but position
    ''' decides where it goes, so it also fills the T3KHN01 and T3SAI01 office slots.
    ''' </summary>
    Public Sub SetFindByUntransmissionParameter(ByRef command As System.Data.IDbCommand, ByVal office As Ledger.MOffice.TO.Office, ByVal code As String)
        command.Parameters.Clear()

        command.Parameters.Add(New OleDbParameter("DB_KYTCASJGS_BAN", office.GetOfficeNo))
        command.Parameters.Add(New OleDbParameter("DB_SKY_YMM", "999999"))
        command.Parameters.Add(New OleDbParameter("DB_KKNJHOSKB_BAN", code))

    End Sub

    ''' <summary>
    ''' 検索パラメータを設定する。
    ''' </summary>
    ''' <param name="command">コマンド</param>
    Public Sub SetFindByUntransmissionParameters(ByRef command As System.Data.IDbCommand)
        ' A single value for the one placeholder of CreateFindByAllUntransmissionsSql.
        command.Parameters.Clear()

        command.Parameters.Add(New OleDbParameter("DB_SKY_YMM", "999999"))

    End Sub

    ''' <summary>
    ''' 検索パラメータを設定する。
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="code">交換情報識別番号</param>
    Private Sub SetFindByUntransmissionParameters(ByRef command As System.Data.IDbCommand, ByVal code As String, ByVal serviceYmm As String, ByVal office As Ledger.MOffice.TO.Office)

        ' Order JGS, KKNJHOSKB, TSY, SKY, matching CreateFindByUntransmissionSql.
        command.Parameters.Clear()

        command.Parameters.Add(New OleDbParameter("DB_JGS_BAN", office.GetOfficeNo))
        command.Parameters.Add(New OleDbParameter("DB_KKNJHOSKB_BAN", code))
        command.Parameters.Add(New OleDbParameter("DB_TSY_YMM", serviceYmm))
        command.Parameters.Add(New OleDbParameter("DB_SKY_YMM", "999999"))

    End Sub

    ''' <summary>
    ''' 検索パラメータを設定する。
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="code">交換情報識別番号</param>
    Private Sub SetFindByMaxSeqNoParameters(ByRef command As System.Data.IDbCommand, ByVal code As String, ByVal serviceYmm As String, ByVal office As Ledger.MOffice.TO.Office)

        ' Three values for the MAX query, in the order office, code, service month.
        command.Parameters.Clear()

        command.Parameters.Add(New OleDbParameter("DB_JGS_BAN", office.GetOfficeNo))
        command.Parameters.Add(New OleDbParameter("DB_KKNJHOSKB_BAN", code))
        command.Parameters.Add(New OleDbParameter("DB_TSY_YMM", serviceYmm))

    End Sub

    ''' <summary>
    ''' 検索パラメータを設定する
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="serviceMonth">サービス提供年月</param>
    ''' <param name="claimMonth">請求年月</param>
    ''' <param name="code">交換情報識別番号</param>
    Private Sub SetFindSevenClaimYearInfoParameters(ByRef command As IDbCommand, ByVal office As Business.Ledger.MOffice.TO.Office, ByVal serviceMonth As String, ByVal claimMonth As String, ByVal code As String)

        ' Order JGS, TSY, SKY, KKNJHOSKB, matching CreateFindSevenClaimYearInfoSql.
        command.Parameters.Clear()

        command.Parameters.Add(New OleDbParameter("DB_JGS_BAN", office.GetOfficeNo))
        command.Parameters.Add(New OleDbParameter("DB_TSY_YMM", serviceMonth))
        command.Parameters.Add(New OleDbParameter("DB_SKY_YMM", claimMonth))
        command.Parameters.Add(New OleDbParameter("DB_KKNJHOSKB_BAN", code))

    End Sub

    ''' <summary>
    ''' 請求データで連絡票に使用するフィールド検索パラメータを設定する。
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="claimYear">請求年度</param>
    Private Sub SetFindClaimYearInvoiceBasicInfoParameters(ByRef command As IDbCommand, ByVal claimYear As ClaimYear)

        ' Four values in the WHERE order of CreateFindClaimYearInvoiceBasicInfoSql. The style
        ' conditions are literals and need no values.
        command.Parameters.Clear()

        command.Parameters.Add(New OleDbParameter("KHN.DB_JGS_BAN", claimYear.GetOfficeNo))
        command.Parameters.Add(New OleDbParameter("KHN.DB_SVSTKY_YMM", claimYear.GetServiceMonth))
        command.Parameters.Add(New OleDbParameter("KHN.DB_SKYYMMJUN_BAN", claimYear.GetInvoiceYmmSeqNo))
        command.Parameters.Add(New OleDbParameter("SKY.DB_KKNJHOSKB_BAN", claimYear.GetExchangeInfoIdentificationNo))

    End Sub

    ''' <summary>
    ''' 請求データで連絡票に使用するフィールド検索パラメータを設定する。
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="claimYear">請求年度</param>
    ''' <param name="user">ユーザーレコード</param>
    Private Sub SetFindClaimYearInvoiceBasicInfoParameters(ByRef command As IDbCommand, ByVal claimYear As ClaimYear, ByVal user As Ledger.MUser.TO.User)

        ' Six values. The user's two numbers come before the identification code, matching the
        ' placeholder order.
        command.Parameters.Clear()

        command.Parameters.Add(New OleDbParameter("KHN.DB_JGS_BAN", claimYear.GetOfficeNo))
        command.Parameters.Add(New OleDbParameter("KHN.DB_SVSTKY_YMM", claimYear.GetServiceMonth))
        command.Parameters.Add(New OleDbParameter("KHN.DB_SKYYMMJUN_BAN", claimYear.GetInvoiceYmmSeqNo))
        command.Parameters.Add(New OleDbParameter("KHN.DB_HHS_BAN", user.GetInsuredNo))
        command.Parameters.Add(New OleDbParameter("KHN.DB_PWI_BAN", user.GetInsuranceNo))
        command.Parameters.Add(New OleDbParameter("SKY.DB_KKNJHOSKB_BAN", claimYear.GetExchangeInfoIdentificationNo))

    End Sub

    ''' <summary>
    ''' The SVS prefixes are only labels. The four values fill the KHN1 and INF1 placeholders of
    ''' CreateFindClaimYearInvoiceSevenInfoSql2 in order.
    ''' </summary>
    Private Sub SetFindClaimYearInvoiceSevenInfoParameters2(ByRef command As IDbCommand, ByVal claimYear As ClaimYear)
        command.Parameters.Clear()
        command.Parameters.Add(New OleDbParameter("SVS.DB_JGS_BAN", claimYear.GetOfficeNo))
        command.Parameters.Add(New OleDbParameter("SVS.DB_SVSTKY_YMM", claimYear.GetServiceMonth))
        command.Parameters.Add(New OleDbParameter("SVS.DB_SKYYMMJUN_BAN", claimYear.GetInvoiceYmmSeqNo))
        command.Parameters.Add(New OleDbParameter("SKY.DB_KKNJHOSKB_BAN", claimYear.GetExchangeInfoIdentificationNo))


    End Sub

    ''' <summary>
    ''' 請求データで連絡票に使用するフィールド検索パラメータを設定する。
    ''' </summary>
    ''' <param name="claimYear">請求年度</param>
    Private Sub SetFindClaimYearInfoParameters(ByRef command As IDbCommand, ByVal claimYear As ClaimYear)

        ' Four values for the T3KYU01 benefit query: office, service month, sequence number,
        ' identification code.
        command.Parameters.Clear()
        command.Parameters.Add(New OleDbParameter("KHN.DB_KYTCASJGS_BAN", claimYear.GetOfficeNo))
        command.Parameters.Add(New OleDbParameter("KHN.DB_SVSTSY_YMM", claimYear.GetServiceMonth))
        command.Parameters.Add(New OleDbParameter("KHN.DB_SKYYMMJUN_BAN", claimYear.GetInvoiceYmmSeqNo))
        command.Parameters.Add(New OleDbParameter("SKY.DB_KKNJHOSKB_BAN", claimYear.GetExchangeInfoIdentificationNo))

    End Sub

    ''' <summary>
    ''' The per-user benefit overload places the insured and insurer numbers fourth and fifth,
    ''' before the identification code.
    ''' </summary>
    Private Sub SetFindClaimYearInfoParameters(ByRef command As IDbCommand, ByVal claimYear As ClaimYear, ByVal user As Ledger.MUser.TO.User)

        command.Parameters.Clear()
        command.Parameters.Add(New OleDbParameter("KHN.DB_KYTCASJGS_BAN", claimYear.GetOfficeNo))
        command.Parameters.Add(New OleDbParameter("KHN.DB_SVSTSY_YMM", claimYear.GetServiceMonth))
        command.Parameters.Add(New OleDbParameter("KHN.DB_SKYYMMJUN_BAN", claimYear.GetInvoiceYmmSeqNo))
        command.Parameters.Add(New OleDbParameter("KHN.DB_HHS_BAN", user.GetInsuredNo))
        command.Parameters.Add(New OleDbParameter("KHN.DB_PWI_BAN", user.GetInsuranceNo))
        command.Parameters.Add(New OleDbParameter("SKY.DB_KKNJHOSKB_BAN", claimYear.GetExchangeInfoIdentificationNo))

    End Sub

    ''' <summary>
    ''' 不要レコードの件数を返すSQLパラメータを設定する。
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="claim">請求年度</param>
    Private Sub SetIsUnnecessaryParameters(ByRef command As IDbCommand, ByVal claim As ClaimYear, Optional ByVal styleNo As String = "")

        ' Cleared so that IsUnnecessaryInvoice can call this again on the same command before its
        ' second count.
        command.Parameters.Clear()

        command.Parameters.Add(New OleDbParameter("KHN.DB_KYTCASJGS_BAN", claim.GetOfficeNo))
        command.Parameters.Add(New OleDbParameter("KHN.DB_SVSTSY_YMM", claim.GetServiceMonth))
        command.Parameters.Add(New OleDbParameter("KHN.DB_SKYYMMJUN_BAN", claim.GetInvoiceYmmSeqNo))
        ' Added as the fourth value in every call. When styleNo is omitted it holds "".
        command.Parameters.Add(New OleDbParameter("KHN.DB_YSK_BAN", styleNo))

    End Sub

    ''' <summary>
    ''' 過誤調整用（退所判定用)検索パラメータを設定する。
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="claimYear">請求年度</param>
    Private Sub SetFindResultParameters(ByRef command As System.Data.IDbCommand, ByVal claimYear As ClaimYear)

        ' Six values in the order of the WHERE placeholders in CreateFindResultSql.
        command.Parameters.Clear()

        command.Parameters.Add(New OleDbParameter("KHN1.DB_JGS_BAN", claimYear.GetOfficeNo))
        command.Parameters.Add(New OleDbParameter("KHN1.DB_SVSTKY_YMM", claimYear.GetServiceMonth))
        ' The style is fixed at "28" here rather than taken from the claim year.
        command.Parameters.Add(New OleDbParameter("KHN1.DB_YSK_BAN", "28"))
        command.Parameters.Add(New OleDbParameter("INF1.DB_KKNJHOSKB_BAN", claimYear.GetExchangeInfoIdentificationNo))
        command.Parameters.Add(New OleDbParameter("INF1.DB_SKYYMMJUN_BAN", claimYear.GetInvoiceYmmSeqNo))
        command.Parameters.Add(New OleDbParameter("INF1.DB_SKY_YMM", claimYear.GetClaimMonth))

    End Sub

    ''' <summary>
    ''' 削除ユーザー件数検索パラメータの設定を行う。
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="claimYear">請求年度</param>
    Private Sub SetFindDeleteUserParameters(ByRef command As IDbCommand, ByVal claimYear As ClaimYear)

        ' The branches add the same three values under different labels. A code other than the
        ' three gives no values, just as the SQL builder gives no text.
        command.Parameters.Clear()
        If claimYear.GetExchangeInfoIdentificationNo.Equals("7111") Then

            command.Parameters.Add(New OleDbParameter("T3KH.DB_JGS_BAN", claimYear.GetOfficeNo))
            command.Parameters.Add(New OleDbParameter("T3KH.DB_SVSTKY_YMM", claimYear.GetServiceMonth))
            command.Parameters.Add(New OleDbParameter("T3KH.DB_SKYYMMJUN_BAN", claimYear.GetInvoiceYmmSeqNo))

        ElseIf claimYear.GetExchangeInfoIdentificationNo.Equals("7113") Then

            command.Parameters.Add(New OleDbParameter("T3KH.DB_JGS_BAN", claimYear.GetOfficeNo))
            command.Parameters.Add(New OleDbParameter("T3KH.DB_SVSTKY_YMM", claimYear.GetServiceMonth))
            command.Parameters.Add(New OleDbParameter("T3KH.DB_SKYYMMJUN_BAN", claimYear.GetInvoiceYmmSeqNo))

        ElseIf claimYear.GetExchangeInfoIdentificationNo.Equals("8121") Then

            command.Parameters.Add(New OleDbParameter("T3KY.DB_KYTCASJGS_BAN", claimYear.GetOfficeNo))
            command.Parameters.Add(New OleDbParameter("T3KY.DB_SVSTSY_YMM", claimYear.GetServiceMonth))
            command.Parameters.Add(New OleDbParameter("T3KY.DB_SKYYMMJUN_BAN", claimYear.GetInvoiceYmmSeqNo))

        End If

    End Sub

    ''' <summary>
    ''' 事業所データの拡張エラー件数パラメータを設定する。
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="claimYear">請求年度レコード</param>   
    Private Sub SetFindSendAfterCountParameters(ByRef command As IDbCommand, ByVal claimYear As ClaimYear)

        ' No Clear call: the command is created fresh by FindSendAfterCount. The branches match
        ' the four, four, three and three placeholders of the SQL variants.
        If claimYear.GetExchangeInfoIdentificationNo.Equals("7111") Then

            command.Parameters.Add(New OleDbParameter("KHN.DB_JGS_BAN", claimYear.GetOfficeNo))
            command.Parameters.Add(New OleDbParameter("KHN.DB_SVSTKY_YMM", claimYear.GetServiceMonth))
            command.Parameters.Add(New OleDbParameter("KHN.DB_SKYYMMJUN_BAN", claimYear.GetInvoiceYmmSeqNo))
            command.Parameters.Add(New OleDbParameter("SKY.DB_KKNJHOSKB_BAN", claimYear.GetExchangeInfoIdentificationNo))

        ElseIf claimYear.GetExchangeInfoIdentificationNo.Equals("7113") Then

            command.Parameters.Add(New OleDbParameter("KHN.DB_JGS_BAN", claimYear.GetOfficeNo))
            command.Parameters.Add(New OleDbParameter("KHN.DB_SVSTKY_YMM", claimYear.GetServiceMonth))
            command.Parameters.Add(New OleDbParameter("KHN.DB_SKYYMMJUN_BAN", claimYear.GetInvoiceYmmSeqNo))
            command.Parameters.Add(New OleDbParameter("SKY.DB_KKNJHOSKB_BAN", claimYear.GetExchangeInfoIdentificationNo))

        ElseIf claimYear.GetExchangeInfoIdentificationNo.Equals("8121") Then

            command.Parameters.Add(New OleDbParameter("KYU.DB_KYTCASJGS_BAN", claimYear.GetOfficeNo))
            command.Parameters.Add(New OleDbParameter("SKY.DB_KKNJHOSKB_BAN", claimYear.GetExchangeInfoIdentificationNo))
            command.Parameters.Add(New OleDbParameter("SKY.DB_SNDDATTIM_DAT", claimYear.GetClaimDate))

        ElseIf claimYear.GetExchangeInfoIdentificationNo.Equals("71B1") Then

            command.Parameters.Add(New OleDbParameter("SAI.DB_JGS_BAN", claimYear.GetOfficeNo))
            command.Parameters.Add(New OleDbParameter("SKY.DB_KKNJHOSKB_BAN", claimYear.GetExchangeInfoIdentificationNo))
            command.Parameters.Add(New OleDbParameter("SKY.DB_SNDDATTIM_DAT", claimYear.GetClaimDate))

        End If

    End Sub


    ''' <summary>
    ''' 事業所サービス情報検索パラメータを設定する。
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="claimYear">請求年度レコード</param>   
    Private Sub SetFindOfficeServiceParameters(ByRef command As IDbCommand, ByVal claimYear As ClaimYear)

        ' Seven values for "7111" and "7113": the three T3SYU01 key values, then the service month
        ' for each of the four range placeholders, in the order SKB01 start, SKB01 end, CTR01
        ' start, CTR01 end.
        If claimYear.GetExchangeInfoIdentificationNo.Equals("7111") Then

            command.Parameters.Add(New OleDbParameter("SYU01.DB_JGS_BAN", claimYear.GetOfficeNo))
            command.Parameters.Add(New OleDbParameter("SYU01.DB_SVSTKY_YMM", claimYear.GetServiceMonth))
            command.Parameters.Add(New OleDbParameter("SYU01.DB_SKYYMMJUN_BAN", claimYear.GetInvoiceYmmSeqNo))
            command.Parameters.Add(New OleDbParameter("SKB01.DB_TKYSTA_YMM", claimYear.GetServiceMonth))
            command.Parameters.Add(New OleDbParameter("SKB01.DB_TKYEND_YMM", claimYear.GetServiceMonth))
            command.Parameters.Add(New OleDbParameter("CTR01.DB_TKYSTA_YMM", claimYear.GetServiceMonth))
            command.Parameters.Add(New OleDbParameter("CTR01.DB_TKYEND_YMM", claimYear.GetServiceMonth))

        ElseIf claimYear.GetExchangeInfoIdentificationNo.Equals("7113") Then

            command.Parameters.Add(New OleDbParameter("SYU01.DB_JGS_BAN", claimYear.GetOfficeNo))
            command.Parameters.Add(New OleDbParameter("SYU01.DB_SVSTKY_YMM", claimYear.GetServiceMonth))
            command.Parameters.Add(New OleDbParameter("SYU01.DB_SKYYMMJUN_BAN", claimYear.GetInvoiceYmmSeqNo))
            command.Parameters.Add(New OleDbParameter("SKB01.DB_TKYSTA_YMM", claimYear.GetServiceMonth))
            command.Parameters.Add(New OleDbParameter("SKB01.DB_TKYEND_YMM", claimYear.GetServiceMonth))
            command.Parameters.Add(New OleDbParameter("CTR01.DB_TKYSTA_YMM", claimYear.GetServiceMonth))
            command.Parameters.Add(New OleDbParameter("CTR01.DB_TKYEND_YMM", claimYear.GetServiceMonth))

        End If

    End Sub

    ''' <summary>
    ''' 事業所サービス情報検索パラメータを設定する。
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="claimYear">請求年度レコード</param>   
    Private Sub SetCheckOfficeServiceParameters(ByRef command As IDbCommand, ByVal serviceKind As Master.TO.ServiceKind, ByVal claimYear As ClaimYear)

        ' No Clear call, because the command is new. The office comes first, matching the first
        ' placeholder.
        command.Parameters.Add(New OleDbParameter("JGY02.DB_JGS_BAN", claimYear.GetOfficeNo))
        If Not claimYear.GetExchangeInfoIdentificationNo.Equals("8121") Then
            command.Parameters.Add(New OleDbParameter("JGY02.DB_SVSSYU_COD", serviceKind.GetServiceKindCode))
            command.Parameters.Add(New OleDbParameter("JGY02.DB_SVSSYUKBN_COD", serviceKind.GetOfficeOfServiceType))
        End If
        command.Parameters.Add(New OleDbParameter("JGY02.DB_TKYSTA_YMM", claimYear.GetServiceMonth))
        command.Parameters.Add(New OleDbParameter("JGY02.DB_TKYEND_YMM", claimYear.GetServiceMonth))

    End Sub

    ''' <summary>
    ''' 請求年度件数検索パラメータを設定する
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="officeNo">事業所番号</param>
    ''' <param name="identificationNo">交換情報識別番号</param>
    ''' <param name="systemYmm">システム年月</param>
    ''' <param name="serviceYmm">サービス提供年月</param>
    Private Sub SetFindClaimYearsParameters(ByRef command As IDbCommand _
                                            , ByVal officeNo As String _
                                            , ByVal identificationNo As String _
                                            , ByVal systemYmm As String _
                                            , ByVal serviceYmm As String _
                                            )

        ' Order is office, optional service month, claim month, identification code, matching
        ' CreateFindClaimYearsSql.
        command.Parameters.Add(New OleDbParameter("DB_JGS_BAN", officeNo))
        If Not String.IsNullOrEmpty(serviceYmm) Then
            command.Parameters.Add(New OleDbParameter("DB_TSY_YMM", serviceYmm))
        End If
        command.Parameters.Add(New OleDbParameter("DB_SKY_YMM", systemYmm))
        command.Parameters.Add(New OleDbParameter("DB_KKNJHOSKB_BAN", identificationNo))


    End Sub

    ''' <summary>
    ''' NG送信済みデータ件数検索パラメータを設定する
    ''' </summary>
    ''' <param name="command">コマンド</param>
    ''' <param name="claimYear">請求年度レコード</param>
    Private Sub SetFindNgSenderDataCountParameters(ByRef command As IDbCommand, ByVal claimYear As ClaimYear)

        ' Order is office, sequence number, service month, identification code, following the four
        ' placeholders of the NG count query.
        command.Parameters.Add(New OleDbParameter("DB_JGS_BAN", claimYear.GetOfficeNo))
        command.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", claimYear.GetInvoiceYmmSeqNo))
        command.Parameters.Add(New OleDbParameter("DB_TSY_YMM", claimYear.GetServiceMonth))
        command.Parameters.Add(New OleDbParameter("DB_KKNJHOSKB_BAN", claimYear.GetExchangeInfoIdentificationNo))

    End Sub

    ''' <summary>
    ''' 請求年度レコードを集約する。
    ''' </summary>
    ''' <param name="dataReader">データリーダー</param>
    ''' <return>請求年度レコード</return>
    Private Function AssembleClaimYear(ByVal dataReader As IDataReader) As ClaimYear

        ' Reads all eight T3INF01 columns by name. Every query whose rows pass through here must
        ' select them, which is why those queries use SELECT *.
        Dim claimYear As New ClaimYear()

        claimYear.SetOfficeNo(DBUtil.ToStr(dataReader.Item("DB_JGS_BAN")))
        claimYear.SetInvoiceYmmSeqNo(DBUtil.ToInt(dataReader.Item("DB_SKYYMMJUN_BAN")))
        claimYear.SetExchangeInfoIdentificationNo(DBUtil.ToStr(dataReader.Item("DB_KKNJHOSKB_BAN")))
        claimYear.SetServiceMonth(DBUtil.ToStr(dataReader.Item("DB_TSY_YMM")))
        claimYear.SetClaimMonth(DBUtil.ToStr(dataReader.Item("DB_SKY_YMM")))
        claimYear.SetClaimDate(DBUtil.ToStr(dataReader.Item("DB_SNDDATTIM_DAT")))
        claimYear.SetClaimFileName(DBUtil.ToStr(dataReader.Item("DB_SNDFIL_NAM")))
        claimYear.SetClaimVersion(DBUtil.ToStr(dataReader.Item("DB_SND_VER")))

        Return claimYear

    End Function

    ''' <summary>
    ''' 請求データで連絡票に使用するフィールドを集約する。
    ''' </summary>
    ''' <param name="dataReader">データリーダー</param>
    ''' <returns>内部顧客基本情報</returns>
    Private Function AssembleCreationInvoiceBasicInfo(ByVal dataReader As IDataReader) As Business.Invoice.TO.BasicInfo

        ' The user object comes from the user ledger, looked up by insured and insurer number.
        Dim user As Ledger.MUser.TO.User = GetUser(DBUtil.ToStr(dataReader.Item("DB_HHS_BAN")), DBUtil.ToStr(dataReader.Item("DB_PWI_BAN")))
        ' The service month is passed to the constructor and set again through SetServiceYmm with
        ' the same value.
        Dim invoiceBasicInfo As New Business.Invoice.TO.BasicInfo(user, DBUtil.ToStr(dataReader.Item("DB_SVSTKY_YMM")))

        invoiceBasicInfo.SetServiceYmm(DBUtil.ToStr(dataReader.Item("DB_SVSTKY_YMM")))
        invoiceBasicInfo.SetStyleNo(DBUtil.ToStr(dataReader.Item("DB_YSK_BAN")))
        invoiceBasicInfo.SetInvoiceYmmSeqNo(DBUtil.ToInt(dataReader.Item("DB_SKYYMMJUN_BAN")))

        Return invoiceBasicInfo

    End Function

    ''' <summary>
    ''' 請求データで連絡票に使用するフィールドを集約する。
    ''' </summary>
    ''' <param name="dataReader">データリーダー</param>
    ''' <returns>内部顧客基本情報</returns>
    Private Function AssembleCreationInvoiceSevenInfo2(ByVal dataReader As IDataReader) As Business.Benefit.TO.InvoiceSevenBasicInfo2
        ' Calls the user ledger directly rather than through GetUser, so the lookup is the same.
        Dim user As Ledger.MUser.TO.User = Ledger.MUser.UserLedger.GetInstance.GetUser(DBUtil.ToStr(dataReader.Item("DB_HHS_BAN")), DBUtil.ToStr(dataReader.Item("DB_PWI_BAN")))
        ' Only the code "1" maps to 1. Any other value, including an empty one, maps to 2.
        If DBUtil.ToStr(dataReader.Item("DB_SEX_COD")) = "1" Then
            user.SetGender(1)
        Else
            user.SetGender(2)
        End If

        user.SetBirthDay(DBUtil.ToStr(dataReader.Item("DB_BTH_YMD")))


        ' Sets DB_STR_YMD through GetUserService on the user object just returned by the ledger,
        ' before that user is handed to the new InvoiceSevenBasicInfo2.
        user.GetUserService.SetCreationDate(DBUtil.ToStr(dataReader.Item("DB_STR_YMD")))
        Dim invoiceBasicInfo As New Business.Benefit.TO.InvoiceSevenBasicInfo2(user)
        invoiceBasicInfo.SetServiceMonth(DBUtil.ToStr(dataReader.Item("DB_SVSTKY_YMM")))
        ' The raw column value is passed straight through, without the DBUtil conversion the other
        ' fields get.
        invoiceBasicInfo.SetInvoiceYmmSeqNo(dataReader.Item("DB_SKYYMMJUN_BAN"))
        invoiceBasicInfo.SetStyleNo(DBUtil.ToStr(dataReader.Item("DB_YSK_BAN")))
        invoiceBasicInfo.SetCareStateCode(DBUtil.ToStr(dataReader.Item("DB_ATVSTA_YMD")), DBUtil.ToStr(dataReader.Item("DB_ATVEND_YMD")), DBUtil.ToStr(dataReader.Item("DB_YKGJTIKBN_COD")))
        invoiceBasicInfo.SetBusinessOfficeType(DBUtil.ToStr(dataReader.Item("DB_KYTSVPMAK_KBN")))
        invoiceBasicInfo.SetDefrayerNo(DBUtil.ToStr(dataReader.Item("DB_KH1FTS_BAN")))
        invoiceBasicInfo.SetBeneficiaryNo(DBUtil.ToStr(dataReader.Item("DB_KH1JKS_BAN")))
        invoiceBasicInfo.SetChargeCareManagerNumber(DBUtil.ToStr(dataReader.Item("DB_KYTCASJGS_BAN")))
        ' The service code is the kind code followed by the item code. For example, kind "12" with
        ' item "3456" becomes "123456".
        invoiceBasicInfo.SetServiceCode(DBUtil.ToStr(dataReader.Item("DB_SVSSYU_COD")) & DBUtil.ToStr(dataReader.Item("DB_SVSKMK_COD")))
        invoiceBasicInfo.SetUnitage(DBUtil.ToInt(dataReader.Item("DB_TNI_TNI")))
        invoiceBasicInfo.SetUnitPrice(DBUtil.ToShort(dataReader.Item("DB_TNI_TNK")))
        invoiceBasicInfo.SetAmountClaimed(DBUtil.ToLng(dataReader.Item("DB_HKNSKY_GAK")))
        invoiceBasicInfo.SetRecapitulation(DBUtil.ToStr(dataReader.Item("DB_SUM_MEM")))
        invoiceBasicInfo.SetServiceNo(DBUtil.ToStr(dataReader.Item("DB_MSIJHOJUN_BAN")))
        invoiceBasicInfo.SetTimes(DBUtil.ToInt(dataReader.Item("DB_DAYKAI_SUU")))
        invoiceBasicInfo.SetServiceUnitageTotal(DBUtil.ToInt(dataReader.Item("DB_HKNTNIGKI_SUU")))
        invoiceBasicInfo.SetServiceUnitage(DBUtil.ToInt(dataReader.Item("DB_SVS_TNI")))

        Return invoiceBasicInfo

    End Function

    ''' <summary>
    ''' 給付管理データを集約する。
    ''' </summary>
    ''' <param name="dataReader">データリーダー</param>
    ''' <returns>給付管理データ</returns>
    Private Function AssembleCreationBenefitBasicInfo(ByVal dataReader As IDataReader) As Business.Benefit.TO.BenefitBasicInfo

        ' Reads the T3KYU01 month column DB_SVSTSY_YMM, which the benefit queries select. A
        ' T3KHN01 query would not have this column.
        Dim user As Ledger.MUser.TO.User = GetUser(DBUtil.ToStr(dataReader.Item("DB_HHS_BAN")), DBUtil.ToStr(dataReader.Item("DB_PWI_BAN")))
        Dim benefitBasicInfo As New Business.Benefit.TO.BenefitBasicInfo(user, DBUtil.ToStr(dataReader.Item("DB_SVSTSY_YMM")))

        benefitBasicInfo.SetServiceMonth(DBUtil.ToStr(dataReader.Item("DB_SVSTSY_YMM")))
        benefitBasicInfo.SetStyleNo(DBUtil.ToStr(dataReader.Item("DB_YSK_BAN")))
        benefitBasicInfo.SetInvoiceYmmSeqNo(DBUtil.ToInt(dataReader.Item("DB_SKYYMMJUN_BAN")))

        Return benefitBasicInfo

    End Function


    ''' <summary>
    ''' ユーザーレコードを取得する。
    ''' </summary>
    ''' <param name="insuredNo">被保険者番号</param>
    ''' <param name="insuranceNo">証記載保険保険者番号</param>
    ''' <returns>ユーザー</returns>
    Private Function GetUser(ByVal insuredNo As String, ByVal insuranceNo As String) As Ledger.MUser.TO.User

        ' A thin wrapper around the user ledger's GetUser. AssembleCreationInvoiceBasicInfo and
        ' AssembleCreationBenefitBasicInfo both go through it.
        Return Ledger.MUser.UserLedger.GetInstance().GetUser(insuredNo, insuranceNo)

    End Function

    ''' <summary>
    ''' 集約レコードを返す。
    ''' </summary>
    ''' <param name="dataReader">データリーダ</param>
    ''' <returns>集約レコード</returns>
    Private Function AssembleCreationResult(ByVal dataReader As IDataReader) As Business.Benefit.TO.InvoiceSevenSOResult

        ' Each field comes from one column of a grouped row in CreateFindResultSql.
        Dim sresult As New Business.Benefit.TO.InvoiceSevenSOResult

        'レコード抽出
        sresult.SetUserSeq(DBUtil.ToInt(dataReader.Item("DB_SEQ_BAN")))
        sresult.SetInsuredNo(DBUtil.ToStr(dataReader.Item("DB_HHS_BAN")))
        sresult.SetInsuranceNo(DBUtil.ToStr(dataReader.Item("DB_PWI_BAN")))
        sresult.SetName(DBUtil.ToStr(dataReader.Item("DB_NAM_KNJ")))
        sresult.SetHurigana(DBUtil.ToStr(dataReader.Item("DB_FGN_KNA")))
        sresult.SetServiceKindCode(DBUtil.ToStr(dataReader.Item("DB_SVSSYU_COD")))
        ' Reads the alias SVSKMK_COD, which holds the lowest item code for the group, not the raw
        ' DB_SVSKMK_COD.
        sresult.SetServiceItemCode(DBUtil.ToStr(dataReader.Item("SVSKMK_COD")))
        sresult.SetDefrayerNo1(DBUtil.ToStr(dataReader.Item("DB_KH1FTS_BAN")))
        sresult.SetBeneficiaryNo1(DBUtil.ToStr(dataReader.Item("DB_KH1JKS_BAN")))
        sresult.SetLawNo(DBUtil.ToStr(dataReader.Item("DB_KH1HBT_BAN")))
        sresult.SetBenefitRate(DBUtil.ToInt(dataReader.Item("DB_KH1KYF_PER")))
        sresult.SetUnitage(DBUtil.ToInt(dataReader.Item("DB_HKNTNIGKI_SUU")))
        sresult.SetCareStateCode(DBUtil.ToStr(dataReader.Item("DB_ATVSTA_YMD")), DBUtil.ToStr(dataReader.Item("DB_ATVEND_YMD")), DBUtil.ToStr(dataReader.Item("DB_YKGJTIKBN_COD")))
        sresult.SetServiceMonth(DBUtil.ToStr(dataReader.Item("DB_SVSTKY_YMM")))
        sresult.SetInvoiceYmmSeqNo(DBUtil.ToInt(dataReader.Item("DB_SKYYMMJUN_BAN")))
        sresult.SetStyleNo(DBUtil.ToStr(dataReader.Item("DB_YSK_BAN")))


        Return sresult

    End Function

    ''' <summary>
    ''' 削除ユーザー情報を取得する。
    ''' </summary>
    ''' <param name="dataReader">データリーダー</param>
    ''' <returns>削除ユーザー集約情報</returns>
    Private Function AssembleDeletedUserResult(ByVal dataReader As IDataReader) As Ledger.MUser.TO.User

        ' Only the two identifying numbers are filled. Other User fields keep their defaults.
        Dim user As New Ledger.MUser.TO.User

        user.SetInsuredNo(DBUtil.ToStr(dataReader.Item("DB_HHS_BAN")))
        user.SetInsuranceNo(DBUtil.ToStr(dataReader.Item("DB_PWI_BAN")))

        Return user

    End Function

    ''' <summary>
    ''' 削除された請求情報の一覧情報を作成する
    ''' </summary>
    ''' <param name="dataReader">データリーダー</param>
    ''' <returns>削除ユーザー集約情報</returns>
    Private Function AssembleSelectSend(ByVal dataReader As IDataReader) As Ledger.MUser.TO.UserDelete

        ' Maps one T3INF01 row from CreateSelectSendFilesql. The sequence number and
        ' identification code are stored as strings.
        Dim user As New Ledger.MUser.TO.UserDelete

        user.SetOfficeNo(DBUtil.ToStr(dataReader.Item("DB_JGS_BAN")))
        user.SetServiceMonth(DBUtil.ToStr(dataReader.Item("DB_TSY_YMM")))
        user.setClaimNo(DBUtil.ToStr(dataReader.Item("DB_SKYYMMJUN_BAN")))
        user.setIdentificationNo(DBUtil.ToStr(dataReader.Item("DB_KKNJHOSKB_BAN")))

        Return user

    End Function

    ''' <summary>
    ''' 未送信情健のあるリストのレコードを返す。
    ''' </summary>
    ''' <param name="dataReader">データリーダ</param>
    ''' <returns>集約レコード</returns>
    Private Function AssembleHasUntransmission(ByVal dataReader As IDataReader, ByVal infoFlag As String) As Sender.TO.HasUntransmission

        ' The columns read depend on infoFlag, because each query variant selects different names.
        Dim hasUntransmission As New Sender.TO.HasUntransmission()

        Select Case infoFlag
            ' Flag "2" reads the T3KYU01 month column DB_SVSTSY_YMM.
            Case "2"
                hasUntransmission.SetServiceMonth(DBUtil.ToStr(dataReader.Item("DB_SVSTSY_YMM")))
                hasUntransmission.SetStyleNo(DBUtil.ToStr(dataReader.Item("DB_YSK_BAN")))
            ' The reexamination query selects no style column, so the style is fixed at "11".
            Case "5"
                hasUntransmission.SetServiceMonth(DBUtil.ToStr(dataReader.Item("DB_SVSTKY_YMM")))
                hasUntransmission.SetStyleNo("11")
            ' Covers flags "1" and "4", and the T3MEI01 query of FindByUntransmissionClaimYears2.
            ' All of them select DB_SVSTKY_YMM and DB_YSK_BAN.
            Case Else
                hasUntransmission.SetServiceMonth(DBUtil.ToStr(dataReader.Item("DB_SVSTKY_YMM")))
                hasUntransmission.SetStyleNo(DBUtil.ToStr(dataReader.Item("DB_YSK_BAN")))
        End Select

        Return hasUntransmission

    End Function

    ''' <summary>
    ''' 集約レコードを返す。
    ''' </summary>
    ''' <param name="dataReader">データリーダ</param>
    ''' <returns>集約レコード</returns>
    Private Function AssembleOfficeServiceResult(ByVal dataReader As IDataReader) As Master.TO.ServiceKind
        ' Builds a ServiceKind from the three columns selected by CreateFindOfficeServicesSql.
        Dim sresult As Master.TO.ServiceKind
        Dim ServiceType As Master.TO.ServiceType
        ' ServiceType is never assigned, so the constructor receives Nothing for it, along with
        ' the kind code and an empty third argument. The name is set separately afterwards.
        sresult = New Master.TO.ServiceKind(ServiceType, DBUtil.ToStr(dataReader.Item("DB_SVSSYU_COD")), "")
        sresult.SetOfficeOfServiceType(DBUtil.ToStr(dataReader.Item("DB_SVSSYUKBN_COD")))
        sresult.SetServiceKindName(DBUtil.ToStr(dataReader.Item("DB_SVSSYURYK_KNJ")))
        Return sresult
    End Function

End Class
