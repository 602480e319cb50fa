Imports System.Data.OleDb
Imports System.Text
Imports Business.Invoice.TO
Imports Business.Ledger.MUser.TO

Namespace Business.Benefit

    ''' <summary>
    ''' 請求書（様式第七の三）の基本（T3KHN01）・明細（T3MEI01）・集計（T3SYU01）を書き込むDAOです。
    ''' 書き込みは全て呼び出し元のトランザクションで行います。事業所はログイン事業所です。
    ''' </summary>
    Friend Class StyleInvoiceSevenSODAO

        ''' <summary>
        ''' There is one shared instance with no per-call state. Each call works only on the
        ''' transaction passed to it.
        ''' </summary>
        Private Shared singleton As New StyleInvoiceSevenSODAO

        Friend Shared Function GetInstance() As StyleInvoiceSevenSODAO
            Return singleton
        End Function

        ''' <summary>
        ''' The constructor is private, so GetInstance is the only way to obtain the instance.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' 請求書の集計・明細・基本を削除します。
        ''' </summary>
        Friend Sub DeleteStyle(ByVal tx As IDbTransaction, ByVal serviceYmm As String, ByVal invoiceYmmSeqNo As Integer, ByVal styleNo As String, ByVal user As User)
            ' Rows are deleted from the summary table, then the detail table, then the basic
            ' table. All three share the same six key columns, so one loop builds each statement.
            ' Each table gets its own command on the same transaction, so a failure partway leaves
            ' any undoing to the caller's transaction.
            For Each table As String In New String() {"T3SYU01", "T3MEI01", "T3KHN01"}
                Dim sql As New StringBuilder
                ' Table names come only from the fixed array above. All key values go in through ?
                ' placeholders.
                sql.Append("DELETE FROM " & table & " ")
                sql.Append("WHERE DB_JGS_BAN = ? ")
                sql.Append("    AND DB_SVSTKY_YMM = ? ")
                sql.Append("    AND DB_SKYYMMJUN_BAN = ? ")
                sql.Append("    AND DB_YSK_BAN = ? ")
                sql.Append("    AND DB_HHS_BAN = ? ")
                sql.Append("    AND DB_PWI_BAN = ? ")
                Dim command As IDbCommand = CreateCommand(tx, sql.ToString())
                ' OleDb placeholders are positional, so the six key values must be added in
                ' exactly the column order of the WHERE clause.
                AddKeyParameters(command, serviceYmm, invoiceYmmSeqNo, styleNo, user)
                ' The user is passed only as log context if the delete fails.
                Execute(command, user)
            Next
        End Sub

        ''' <summary>
        ''' 基本情報（レコード種別"01"）を登録します。公費は第１公費です。
        ''' </summary>
        Friend Sub InsertBasicInfo(ByVal tx As IDbTransaction, ByVal basic As StyleInvoiceSevenSOBasicInfo)
            Dim sql As New StringBuilder
            sql.Append("INSERT INTO T3KHN01 (")
            sql.Append("    DB_JGS_BAN, DB_SVSTKY_YMM, DB_SKYYMMJUN_BAN, DB_YSK_BAN, DB_HHS_BAN, DB_PWI_BAN, ")
            sql.Append("    DB_RECSYB_COD, DB_BTH_YMD, DB_SEX_COD, DB_YKGJTIKBN_COD, DB_ATVSTA_YMD, DB_ATVEND_YMD, ")
            sql.Append("    DB_KH1HBT_BAN, DB_KH1FTS_BAN, DB_KH1JKS_BAN, DB_KH1KYF_PER) ")
            ' There are sixteen placeholders: the six key values first, then the ten remaining
            ' columns in the order listed.
            sql.Append("VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)")
            Dim command As IDbCommand = CreateCommand(tx, sql.ToString())
            Dim user As User = basic.GetUser()
            ' Public expense 1 may be Nothing, in which case the defrayer and beneficiary numbers
            ' are written as empty strings. The law number and benefit rate are read from the
            ' basic info either way.
            Dim publicExpense As BasicPublicExpense = basic.GetBasicPublicExpense(1)
            AddKeyParameters(command, basic.GetServiceYmm(), basic.GetInvoiceYmmSeqNo(), basic.GetStyleNo(), user)
            command.Parameters.Add(New OleDbParameter("DB_RECSYB_COD", "01"))
            command.Parameters.Add(New OleDbParameter("DB_BTH_YMD", user.GetBirthDay()))
            ' The sex code is "1" when IsMan is true and "2" otherwise.
            command.Parameters.Add(New OleDbParameter("DB_SEX_COD", If(user.IsMan(), "1", "2")))
            command.Parameters.Add(New OleDbParameter("DB_YKGJTIKBN_COD", basic.GetCareState().GetCareStateCode()))
            command.Parameters.Add(New OleDbParameter("DB_ATVSTA_YMD", basic.GetCareState().GetStartDate()))
            command.Parameters.Add(New OleDbParameter("DB_ATVEND_YMD", basic.GetCareState().GetEndDate()))
            command.Parameters.Add(New OleDbParameter("DB_KH1HBT_BAN", basic.GetLawNo(1)))
            command.Parameters.Add(New OleDbParameter("DB_KH1FTS_BAN", If(publicExpense Is Nothing, "", publicExpense.GetDefrayerNo())))
            command.Parameters.Add(New OleDbParameter("DB_KH1JKS_BAN", If(publicExpense Is Nothing, "", publicExpense.GetBeneficiaryNo())))
            command.Parameters.Add(New OleDbParameter("DB_KH1KYF_PER", basic.GetBenefitRate(1)))
            Execute(command, basic)
        End Sub

        ''' <summary>
        ''' 明細情報（レコード種別"02"）を登録します。施設所在保険者番号には利用者住所地を入れます。
        ''' </summary>
        Friend Sub InsertDetailInfo(ByVal tx As IDbTransaction, ByVal basic As StyleInvoiceSevenSOBasicInfo, ByVal seqNo As Integer, ByVal detail As DetailInfo)
            Dim sql As New StringBuilder
            sql.Append("INSERT INTO T3MEI01 (")
            sql.Append("    DB_JGS_BAN, DB_SVSTKY_YMM, DB_SKYYMMJUN_BAN, DB_YSK_BAN, DB_HHS_BAN, DB_PWI_BAN, ")
            sql.Append("    DB_MSIJHOJUN_BAN, DB_SVSSYU_COD, DB_SVSKMK_COD, DB_RECSYB_COD, DB_TNI_TNI, DB_DAYKAI_SUU, ")
            sql.Append("    DB_SVS_TNI, DB_SUM_MEM, DB_TNI_TNK, DB_KH1DAYKAI_SUU, DB_KH1SVS_TNI, DB_SSPWI_BAN) ")
            sql.Append("VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)")
            Dim command As IDbCommand = CreateCommand(tx, sql.ToString())
            ' Only the consult detail type carries a summary memo. Any other DetailInfo writes an
            ' empty string.
            Dim recapitulation As String = String.Empty
            If TypeOf detail Is Global.Business.Benefit.TO.InvoiceSevenDetailInfoSOConsult Then
                recapitulation = CType(detail, Global.Business.Benefit.TO.InvoiceSevenDetailInfoSOConsult).GetRecapitulation()
            End If
            AddKeyParameters(command, basic.GetServiceYmm(), basic.GetInvoiceYmmSeqNo(), basic.GetStyleNo(), basic.GetUser())
            ' seqNo is the caller's 1-based position in its detail list.
            command.Parameters.Add(New OleDbParameter("DB_MSIJHOJUN_BAN", seqNo))
            command.Parameters.Add(New OleDbParameter("DB_SVSSYU_COD", detail.GetServiceKindCode()))
            command.Parameters.Add(New OleDbParameter("DB_SVSKMK_COD", detail.GetServiceItemCode()))
            command.Parameters.Add(New OleDbParameter("DB_RECSYB_COD", "02"))
            command.Parameters.Add(New OleDbParameter("DB_TNI_TNI", detail.GetUnitage()))
            command.Parameters.Add(New OleDbParameter("DB_DAYKAI_SUU", detail.GetServiceCount()))
            command.Parameters.Add(New OleDbParameter("DB_SVS_TNI", detail.GetServiceUnitage()))
            command.Parameters.Add(New OleDbParameter("DB_SUM_MEM", recapitulation))
            command.Parameters.Add(New OleDbParameter("DB_TNI_TNK", detail.GetUnitPrice()))
            command.Parameters.Add(New OleDbParameter("DB_KH1DAYKAI_SUU", detail.GetPublicExpenseCount(1)))
            command.Parameters.Add(New OleDbParameter("DB_KH1SVS_TNI", detail.GetPublicExpenseServiceUnitage(1)))
            ' The user address is stored in the facility insurer number column. The factory fills
            ' it with the row's insurer number or "000000".
            command.Parameters.Add(New OleDbParameter("DB_SSPWI_BAN", detail.GetUserAddress()))
            Execute(command, detail)
        End Sub

        ''' <summary>
        ''' 集計情報（レコード種別"10"）を登録します。
        ''' </summary>
        Friend Sub InsertTotalInfo(ByVal tx As IDbTransaction, ByVal basic As StyleInvoiceSevenSOBasicInfo, ByVal serviceKindCode As String, ByVal total As TotalInfo)
            Dim sql As New StringBuilder
            sql.Append("INSERT INTO T3SYU01 (")
            sql.Append("    DB_JGS_BAN, DB_SVSTKY_YMM, DB_SKYYMMJUN_BAN, DB_YSK_BAN, DB_HHS_BAN, DB_PWI_BAN, ")
            ' Of TotalInfo, only the total unitage and the insurance amount claimed are stored in
            ' this table.
            sql.Append("    DB_SVSSYU_COD, DB_RECSYB_COD, DB_HKNTNIGKI_SUU, DB_HKNSKY_GAK) ")
            sql.Append("VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)")
            Dim command As IDbCommand = CreateCommand(tx, sql.ToString())
            AddKeyParameters(command, basic.GetServiceYmm(), basic.GetInvoiceYmmSeqNo(), basic.GetStyleNo(), basic.GetUser())
            command.Parameters.Add(New OleDbParameter("DB_SVSSYU_COD", serviceKindCode))
            ' Record kind "10" marks summary rows, as "01" marks basic rows and "02" marks detail
            ' rows.
            command.Parameters.Add(New OleDbParameter("DB_RECSYB_COD", "10"))
            command.Parameters.Add(New OleDbParameter("DB_HKNTNIGKI_SUU", total.GetTotalUnitage()))
            command.Parameters.Add(New OleDbParameter("DB_HKNSKY_GAK", total.GetInsuranceAmountClaimed()))
            Execute(command, total)
        End Sub

        Private Function CreateCommand(ByVal tx As IDbTransaction, ByVal sql As String) As IDbCommand
            ' The command is created on the transaction's connection and enlisted in it. OleDb
            ' refuses to run a command without its Transaction set while the connection has a
            ' pending transaction.
            Dim command As IDbCommand = tx.Connection.CreateCommand()
            command.CommandText = sql
            command.Transaction = tx
            Return command
        End Function

        ''' <summary>
        ''' 請求書のキー（事業所・提供年月・請求年月連番・様式番号・被保険者番号・保険者番号）を順に設定します。
        ''' </summary>
        Private Sub AddKeyParameters(ByVal command As IDbCommand, ByVal serviceYmm As String, ByVal invoiceYmmSeqNo As Integer, ByVal styleNo As String, ByVal user As User)
            ' Using the login office's number means rows of other offices with the same remaining
            ' key are never touched.
            command.Parameters.Add(New OleDbParameter("DB_JGS_BAN", Global.Business.Ledger.MOffice.OfficeLedger.GetInstance().GetLoginOffice().GetOfficeNo()))
            command.Parameters.Add(New OleDbParameter("DB_SVSTKY_YMM", serviceYmm))
            command.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", invoiceYmmSeqNo))
            command.Parameters.Add(New OleDbParameter("DB_YSK_BAN", styleNo))
            ' The insured number and then the insurer number fill the last two key columns,
            ' matching the column order of every statement.
            command.Parameters.Add(New OleDbParameter("DB_HHS_BAN", user.GetInsuredNo()))
            command.Parameters.Add(New OleDbParameter("DB_PWI_BAN", user.GetInsuranceNo()))
        End Sub

        Private Sub Execute(ByVal command As IDbCommand, ByVal param As Object)
            ' Only OleDbException is caught. It is logged with the SQL text and the given context
            ' object, then rethrown as a DAOException with message EKD002 and the original as the
            ' inner exception. Other exceptions pass through unchanged.
            Try
                command.ExecuteNonQuery()
            Catch ex As OleDbException
                Global.Util.Logger.LogUtil.WriteLog(ex, command.CommandText, param)
                Throw New Global.DAO.DAOException(Global.Util.Resource.UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
            End Try
        End Sub

    End Class

End Namespace
