' Reads and writes the T3KYU03 terminal row for one benefit record. The row is keyed by five
' values taken from a BenefitBasicInfo: office number, service month, invoice-month sequence,
' insured number and DB_PWI_BAN. A single shared instance serves all callers. Each public method
' gets its SQL from a private builder, binds values through a matching parameter setter, and runs
' the command on the connection or transaction the caller passes in. Insertion first deletes any
' row with the same key in the same transaction, so saving replaces the row instead of adding a
' second one. Provider errors are logged with the SQL and rethrown as a DAOException whose text
' comes from message EKD002.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Text
Imports Business.Common
Imports Business.Benefit.TO
Imports Business.Ledger.MOffice.TO
Imports Business.Ledger.MUser.TO
Imports Util
Imports Util.DateUtil
Imports Util.Resource
Imports Util.Logger
Imports DAO

''' <summary>
''' 給付管理機能の端末情報のDAOクラスです。
''' </summary>
Public Class BenefitTerminalInfoDAO
    Implements IBenefitTerminalInfoDAO

#Region " 変数定義 "

    ''' <summary>
    ''' Created once when the class is first used, and the constructor is private, so this is the
    ''' only instance GetInstance can return. It holds no per-call data; every method works only on
    ''' the connection or transaction it receives.
    ''' </summary>
    Private Shared singleton As BenefitTerminalInfoDAO = New BenefitTerminalInfoDAO()

#End Region

#Region " インスタンス取得メソッド "

    ''' <summary>
    ''' インスタンスを取得します.
    ''' </summary>
    ''' <returns>給付詳細用オブジェクト</returns>
    Public Shared Function GetInstance() As BenefitTerminalInfoDAO

        ' Every call returns the same object, so callers never construct this DAO themselves.
        Return singleton

    End Function

#End Region

#Region " コンストラクタ "

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Private Sub New()
        'インスタンスの生成を抑止します。
    End Sub

#End Region

#Region " データ追加メソッド "

    ''' <summary>
    ''' 端末情報の登録を行います.
    ''' </summary>
    ''' <param name="tx">トランザクション情報</param>
    ''' <param name="detail">登録対象給付情報詳細</param>
    ''' <param name="basic">登録対象給付基本情報</param>
    Public Overloads Sub InsertTerminalBenefit(ByRef tx As IDbTransaction, _
                                               ByVal detail As BenefitDetailInfoList, _
                                               ByVal basic As BenefitBasicInfo) Implements IBenefitTerminalInfoDAO.InsertTerminalBenefit
        Dim sql As String
        Dim cmd As System.Data.IDbCommand

        ' The outer Try catches only DAOException, so a failure in the delete step or in the inner
        ' handler reaches the caller as that DAOException, and other exception types pass through
        ' untouched.
        Try

            ' 全件削除（登録前に削除処理を行う）
            Call DeleteTerminalBenefit(tx, basic)

            ' SQL生成
            sql = CreateInsertTerminalSql()

            ' By this point the delete has already run on tx. Neither step commits or rolls back;
            ' the caller that owns tx decides whether the delete and insert are kept together.
            Try

                ' The command is created from the transaction's own connection and enlisted in tx,
                ' so the insert sees the row removed by the preceding delete.
                cmd = tx.Connection.CreateCommand()
                cmd.CommandText = sql
                cmd.Transaction = tx

                ' パラメタ設定
                SetInsertTerminalParameters(cmd, _
                                            detail.GetTerminal(), _
                                            basic)

                ' SQL実行
                cmd.ExecuteNonQuery()

            Catch ex As OleDbException

                ' SQL実行例外処理
                Call LogUtil.WriteLog(ex, sql, basic)
                ' Only OleDbException is translated here. The failing SQL and the key record are
                ' logged first, then the provider error becomes the inner exception of a
                ' DAOException.
                Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)

            End Try

        Catch ex As DAOException

            ' Passes the DAOException from the delete step or the inner handler on to the caller.
            Throw ex

        End Try

    End Sub

#End Region

#Region " データ削除メソッド "

    ''' <summary>
    ''' 端末情報の削除を行います。
    ''' </summary>
    ''' <param name="tx">トランザクション情報</param>
    ''' <param name="basic">削除対象給付基本情報</param>
    Public Overloads Sub DeleteTerminalBenefit(ByRef tx As IDbTransaction, _
                                               ByVal basic As BenefitBasicInfo) Implements IBenefitTerminalInfoDAO.DeleteTerminalBenefit
        Dim sql As String
        Dim cmd As System.Data.IDbCommand

        ' SQL生成
        sql = CreateDeleteTerminalSql()

        ' Removes every T3KYU03 row whose five key columns all match; the affected-row count is
        ' ignored, so finding nothing to delete is not an error. InsertTerminalBenefit calls this
        ' before each insert, and it can also be called on its own to clear the terminal data for
        ' a key.
        Try

            ' Enlisted in tx like the insert, so a delete followed by an insert runs in one
            ' caller-controlled transaction.
            cmd = tx.Connection.CreateCommand()
            cmd.CommandText = sql
            cmd.Transaction = tx

            ' パラメタ設定
            SetDeleteTerminalParameters(cmd, basic)

            ' SQL実行
            cmd.ExecuteNonQuery()

        Catch ex As OleDbException

            ' SQL実行例外処理
            Call LogUtil.WriteLog(ex, sql, basic)
            ' Same logging and wrapping as the insert path; any other exception type propagates
            ' unchanged.
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)

        End Try

    End Sub

#End Region

#Region " データ取得メソッド "

    ''' <summary>
    ''' 端末情報を取得します。
    ''' </summary>
    ''' <param name="con">コネクション情報</param>
    ''' <param name="basic">取得対象の基本情報</param>
    ''' <returns>端末情報TO</returns>
    Public Overloads Function FindTerminalBenefit(ByRef con As IDbConnection, _
                                                  ByVal basic As BenefitBasicInfo) As BenefitTerminalInfo Implements IBenefitTerminalInfoDAO.FindTerminalBenefit
        Dim sql As String

        Dim cmd As System.Data.IDbCommand
        Dim terminal As BenefitTerminalInfo
        Dim reader As System.Data.IDataReader = Nothing

        ' SQL生成
        sql = CreateFindTerminalSql()

        ' Runs on the supplied connection with no transaction. The result is built from the first
        ' matching row only, or is Nothing when no row matches the key.
        Try

            cmd = con.CreateCommand()
            cmd.CommandText = sql
            cmd.Connection = con

            ' パラメタ設定
            SetFindTerminalParameters(cmd, basic)

            ' Stays Nothing when the reader yields no row, which is how a caller learns there is
            ' no terminal data for this key.
            terminal = Nothing

            ' SQL実行＆実行結果取得
            reader = cmd.ExecuteReader()

            ' データの取得
            While reader.Read()
                ' Exit While stops after the first row, so any further rows with the same key
                ' would be ignored.
                terminal = AssembleTerminalInfo(reader)
                Exit While
            End While

            ' Closed here on the normal path; the Finally block closes it only if an exception
            ' left it open.
            reader.Close()

            Return terminal

        Catch ex As OleDbException

            ' SQL実行例外処理
            Call LogUtil.WriteLog(ex, sql, Nothing)
            ' Logs Nothing in place of the basic record, unlike the insert and delete paths.
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)

        Finally

            ' reader is still Nothing if CreateCommand or ExecuteReader failed before assignment,
            ' and the IsClosed check skips a second Close after the normal path has already closed
            ' it.
            If reader IsNot Nothing AndAlso Not reader.IsClosed Then
                reader.Close()
            End If

        End Try

    End Function

#End Region

#Region " insert文生成処理 "

    ''' <summary>
    ''' 端末情報用のInsert文を生成します
    ''' </summary>
    ''' <returns>Insert文</returns>
    Private Function CreateInsertTerminalSql() As String
        Dim sb As StringBuilder = New StringBuilder()

        ' Ten columns with ten positional placeholders. The OLE DB provider binds each ? by
        ' position, so SetInsertTerminalParameters must add its values in exactly this column
        ' order.
        sb.Append("INSERT INTO T3KYU03 (")
        sb.Append("    DB_KYTCASJGS_BAN, ")
        sb.Append("    DB_SVSTSY_YMM, ")
        sb.Append("    DB_SKYYMMJUN_BAN, ")
        sb.Append("    DB_HHS_BAN, ")
        sb.Append("    DB_PWI_BAN, ")
        sb.Append("    DB_KKHMSIGYO_BAN, ")
        sb.Append("    DB_HMNSTELMT_GAK, ")
        sb.Append("    DB_SITSVSSYK_SUU, ")
        sb.Append("    DB_KJNSVSSYK_SUU, ")
        sb.Append("    DB_KHKGKI_SUU )")
        sb.Append("VALUES (?,?,?,?,?,?,?,?,?,?)")

        Return sb.ToString()
    End Function

#End Region

#Region " delete文生成処理 "

    ''' <summary>
    ''' 端末情報用のDelete文を生成します
    ''' </summary>
    ''' <returns>Delete文</returns>
    Private Function CreateDeleteTerminalSql() As String
        Dim sb As StringBuilder = New StringBuilder()

        ' Key-only delete. SetDeleteTerminalParameters fills the five placeholders in this order:
        ' office, service month, sequence, insured number, DB_PWI_BAN.
        sb.Append("DELETE FROM T3KYU03 ")
        sb.Append("WHERE ")
        sb.Append("        DB_KYTCASJGS_BAN = ? ")
        sb.Append("    AND DB_SVSTSY_YMM = ? ")
        sb.Append("    AND DB_SKYYMMJUN_BAN = ? ")
        sb.Append("    AND DB_HHS_BAN = ? ")
        sb.Append("    AND DB_PWI_BAN = ? ")

        Return sb.ToString()

    End Function

#End Region

#Region " select文生成処理 "

    ''' <summary>
    ''' 端末情報用のSelect文を生成します
    ''' </summary>
    ''' <returns>Select文</returns>
    Private Function CreateFindTerminalSql() As String
        Dim sb As StringBuilder = New StringBuilder()

        ' The WHERE clause uses the same five placeholders in the same order as the delete, so the
        ' find and delete setters bind values identically.
        sb.Append("SELECT ")
        sb.Append("    DB_KKHMSIGYO_BAN, ")
        sb.Append("    DB_HMNSTELMT_GAK, ")
        sb.Append("    DB_SITSVSSYK_SUU, ")
        sb.Append("    DB_KJNSVSSYK_SUU, ")
        sb.Append("    DB_KHKGKI_SUU ")
        sb.Append("FROM T3KYU03 ")
        sb.Append("WHERE ")
        sb.Append("        DB_KYTCASJGS_BAN = ? ")
        sb.Append("    AND DB_SVSTSY_YMM = ? ")
        sb.Append("    AND DB_SKYYMMJUN_BAN = ? ")
        sb.Append("    AND DB_HHS_BAN = ? ")
        sb.Append("    AND DB_PWI_BAN = ? ")

        Return sb.ToString()
    End Function

#End Region

#Region " パラメタ設定処理 "

    ''' <summary>
    ''' 端末情報Insert文にパラメタを設定します
    ''' </summary>
    ''' <param name="command">コマンドオブジェクト</param>
    ''' <param name="terminal">端末情報TO</param>
    ''' <param name="basic">給付基本情報TO</param>
    Private Sub SetInsertTerminalParameters(ByRef command As System.Data.IDbCommand, _
                                            ByVal terminal As BenefitTerminalInfo, _
                                            ByVal basic As BenefitBasicInfo)

        ' Cleared first so the command carries exactly ten parameters. The names given are only
        ' labels, because OLE DB matches ? placeholders by the order in which parameters are
        ' added.
        command.Parameters.Clear()

        '保険者番号（処理年度）
        command.Parameters.Add(New OleDbParameter("DB_KYTCASJGS_BAN", _
                                                  basic.GetOfficeNo()))

        'サービス提供年月
        command.Parameters.Add(New OleDbParameter("DB_SVSTSY_YMM", _
                                                  basic.GetServiceMonth()))

        '請求年月順番号
        command.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", _
                                                  basic.GetInvoiceYmmSeqNo()))

        '被保険者番号
        command.Parameters.Add(New OleDbParameter("DB_HHS_BAN", _
                                                  basic.GetInsuredNo()))

        '氏名番号
        command.Parameters.Add(New OleDbParameter("DB_PWI_BAN", _
                                                  basic.GetInsuranceNo()))

        '一連の処理にかかる事業所番号
        command.Parameters.Add(New OleDbParameter("DB_KKHMSIGYO_BAN", _
                                                  terminal.GetDetailSeq()))

        '支給限度基準額
        command.Parameters.Add(New OleDbParameter("DB_HMNSTELMT_GAK", _
                                                  terminal.GetAmountSuppliedLimit()))

        '特定サービス提供実績
        command.Parameters.Add(New OleDbParameter("DB_SITSVSSYK_SUU", _
                                                  terminal.GetSpecifiedServiceSubTotales()))

        '基本サービス提供実績
        command.Parameters.Add(New OleDbParameter("DB_KJNSVSSYK_SUU", _
                                                  terminal.GetStandardPertinentServiceSubTotales()))

        '合計単位数
        command.Parameters.Add(New OleDbParameter("DB_KHKGKI_SUU", _
                                                  terminal.GetSupplyPlanTotalUnits()))
    End Sub

    ''' <summary>
    ''' 端末情報Delete文にパラメタを設定します
    ''' </summary>
    ''' <param name="command">コマンドオブジェクト</param>
    ''' <param name="basic">給付基本情報TO</param>
    Private Sub SetDeleteTerminalParameters(ByRef command As System.Data.IDbCommand, _
                                            ByVal basic As BenefitBasicInfo)

        ' Binds only the five key values, and they must stay in the WHERE-clause order of
        ' CreateDeleteTerminalSql.
        command.Parameters.Clear()

        '保険者番号（処理年度）
        command.Parameters.Add(New OleDbParameter("DB_KYTCASJGS_BAN", _
                                                  basic.GetOfficeNo()))

        'サービス提供年月
        command.Parameters.Add(New OleDbParameter("DB_SVSTSY_YMM", _
                                                  basic.GetServiceMonth()))

        '請求年月順番号
        command.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", _
                                                  basic.GetInvoiceYmmSeqNo()))

        '被保険者番号
        command.Parameters.Add(New OleDbParameter("DB_HHS_BAN", _
                                                  basic.GetInsuredNo()))

        '氏名番号
        command.Parameters.Add(New OleDbParameter("DB_PWI_BAN", _
                                                  basic.GetInsuranceNo()))

    End Sub

    ''' <summary>
    ''' 端末情報Select文にパラメタを設定します
    ''' </summary>
    ''' <param name="command">コマンドオブジェクト</param>
    ''' <param name="basic">給付基本TO</param>
    Private Sub SetFindTerminalParameters(ByRef command As System.Data.IDbCommand, _
                                          ByVal basic As BenefitBasicInfo)

        ' Same key binding as the delete setter, matched to the placeholder order of
        ' CreateFindTerminalSql.
        command.Parameters.Clear()

        '保険者番号（処理年度）
        command.Parameters.Add(New OleDbParameter("DB_KYTCASJGS_BAN", _
                                                  basic.GetOfficeNo()))

        'サービス提供年月
        command.Parameters.Add(New OleDbParameter("DB_SVSTSY_YMM", _
                                                  basic.GetServiceMonth()))

        '請求年月順番号
        command.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", _
                                                  basic.GetInvoiceYmmSeqNo()))

        '被保険者番号
        command.Parameters.Add(New OleDbParameter("DB_HHS_BAN", _
                                                  basic.GetInsuredNo()))

        '氏名番号
        command.Parameters.Add(New OleDbParameter("DB_PWI_BAN", _
                                                  basic.GetInsuranceNo()))

    End Sub

#End Region

#Region " データ取得処理 "

    ''' <summary>
    ''' 端末情報をデータリーダーから取得する
    ''' </summary>
    ''' <param name="dataReader">データリーダー</param>
    ''' <returns>端末情報TO</returns>
    Private Function AssembleTerminalInfo(ByVal dataReader As IDataReader) As BenefitTerminalInfo
        ' Copies four of the selected columns into a new TO. Each value goes through CLng, which
        ' throws InvalidCastException on DBNull, so a row with a null count fails the read instead
        ' of yielding zero.
        Dim terminalInfo As BenefitTerminalInfo = _
                New BenefitTerminalInfo()

        '支給限度基準額
        terminalInfo.SetAmountSuppliedLimit(CLng(dataReader("DB_HMNSTELMT_GAK")))

        '特定サービス提供実績
        terminalInfo.SetSpecifiedServiceSubTotales(CLng(dataReader("DB_SITSVSSYK_SUU")))

        '基本サービス提供実績
        terminalInfo.SetStandardPertinentServiceSubTotales(CLng(dataReader("DB_KJNSVSSYK_SUU")))

        '合計単位数
        terminalInfo.SetSupplyPlanTotalUnits(CLng(dataReader("DB_KHKGKI_SUU")))

        Return terminalInfo

    End Function

#End Region

End Class
