' Reads and writes the detail rows of table T3KYU02 that belong to one benefit header, identified
' by five key columns taken mostly from a BenefitBasicInfo. Writes run inside a transaction the
' caller supplies: the full insert first deletes every row under the header key, then inserts each
' detail in the list through one reused command whose parameters are rebuilt for each row. The
' three lookups share one SELECT ordered by the detail sequence column. They differ in how each
' row becomes a BenefitDetailInfo and in how a BusinessException from its constructor is handled.
' An OleDbException from any statement is logged with the SQL text and rethrown as a DAOException
' carrying message EKD002.
Imports System.Text
Imports Business.Benefit.TO
Imports DAO
Imports System.Data.OleDb
Imports Util.Logger
Imports Util.Resource

''' <summary>
''' 給付ヘッダーの詳細情報DAO
''' </summary>
''' <remarks></remarks>
Public Class BenefitDetailInfoDAO
    Implements IBenefitDetailInfoDAO

    ''' <summary>
    ''' The single shared instance is created when the class is initialised. The class has no
    ''' instance fields, so every caller of GetInstance shares the same object.
    ''' </summary>
    Private Shared singleton As New BenefitDetailInfoDAO()
    Public Shared Function GetInstance() As BenefitDetailInfoDAO
        Return singleton
    End Function

    ''' <summary>
    ''' The constructor is private so that GetInstance is the only way to obtain the object.
    ''' </summary>
    Private Sub New()
    End Sub


    ''' <summary>
    ''' 給付ヘッダー詳細を登録します。
    ''' </summary>
    ''' <param name="tx"></param>
    ''' <param name="detail"></param>
    ''' <param name="basic"></param>
    ''' <remarks></remarks>
    Public Sub InsertDetailBenefit(ByRef tx As IDbTransaction, ByVal detail As BenefitDetailInfoList, ByVal basic As BenefitBasicInfo) Implements IBenefitDetailInfoDAO.InsertDetailBenefit

        ' The existing details are deleted before the new list is inserted, which replaces them.
        ' Both steps use tx, so the caller's commit or rollback covers the delete and the inserts
        ' together.
        Try
            '登録前に削除をかける
            Me.DeleteDetailBenefit(tx, basic)

            ' With an empty detail list, the header key is left with no rows after the delete.
            Me.InsertOnlyDetailBenefit(tx, detail, basic)

        Catch ex As DAOException
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' 給付ヘッダー詳細を単純登録します。
    ''' </summary>
    ''' <param name="tx"></param>
    ''' <param name="basic"></param>
    ''' <remarks></remarks>
    Public Sub InsertOnlyDetailBenefit(ByRef tx As IDbTransaction, ByVal detail As BenefitDetailInfoList, ByVal basic As BenefitBasicInfo) Implements IBenefitDetailInfoDAO.InsertOnlyDetailBenefit

        ' The SQL text is built outside the Try so that it can be passed to the log in the Catch
        ' block.
        Dim sqlcmd As String = Me.CreateInsertDetailSql
        Try
            Dim cmd As IDbCommand = tx.Connection.CreateCommand()
            cmd.CommandText = sqlcmd
            ' The command must be given the transaction because the connection already has one
            ' open; the OleDb provider rejects a command on such a connection unless it is
            ' enlisted.
            cmd.Transaction = tx

            '保持している全ての詳細をinsertする
            Dim detailList As IList = detail.GetDetailList
            Dim i As Integer
            ' An empty list skips the loop and nothing is inserted. If a row fails partway
            ' through, the rows before it have already run in tx and are left for the caller's
            ' rollback.
            For i = 0 To detailList.Count - 1
                ' The parameters are cleared and added again for each detail, so one command
                ' object serves every row. Each element is passed as a BenefitDetailInfo.
                Me.SetInsertDetailParameters(cmd, detailList(i), basic)
                cmd.ExecuteNonQuery()
            Next

        Catch e1 As OleDbException
            ' The header is passed to the log for context, while the lookups pass Nothing.
            LogUtil.WriteLog(e1, sqlcmd, basic)

            ' Only OleDbException is converted to DAOException. Exceptions of any other type pass
            ' through unchanged.
            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage, e1)
        End Try

    End Sub

    ''' <summary>
    ''' 給付ヘッダー詳細を削除します。
    ''' </summary>
    ''' <param name="tx"></param>
    ''' <param name="basic"></param>
    ''' <remarks></remarks>
    Public Sub DeleteDetailBenefit(ByRef tx As IDbTransaction, ByVal basic As BenefitBasicInfo) Implements IBenefitDetailInfoDAO.DeleteDetailBenefit

        Dim sqlcmd As String = Me.CreateDeleteDetailSql
        Try
            Dim cmd As IDbCommand = tx.Connection.CreateCommand()
            cmd.CommandText = sqlcmd
            cmd.Transaction = tx
            ' The delete is bound to the five header key values, the same ones the insert writes
            ' into the first five columns.
            Me.SetDeleteDetailParameters(cmd, basic)

            ' Deleting zero rows is not treated as an error, so a header with no details yet works
            ' the same way.
            cmd.ExecuteNonQuery()

        Catch e1 As OleDbException
            LogUtil.WriteLog(e1, sqlcmd, basic)

            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage, e1)
        End Try

    End Sub

    ''' <summary>
    ''' 給付ヘッダーの保険者を検索します。
    ''' </summary>
    ''' <param name="con"></param>
    ''' <param name="basic"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FindDetailBenefit(ByRef con As IDbConnection, ByVal basic As BenefitBasicInfo) As IList Implements IBenefitDetailInfoDAO.FindDetailBenefit

        Dim sqlcmd As String = Me.CreateFindDetailSql
        Try
            ' Lookups run on a bare connection with no transaction.
            Dim cmd As IDbCommand = con.CreateCommand()
            cmd.CommandText = sqlcmd
            cmd.Connection = con
            Me.SetFindDetailParameters(cmd, basic)

            Dim detailInfoList As New ArrayList
            Dim dataReader As IDataReader = cmd.ExecuteReader()
            ' Each row read adds one entry, so a header with no rows gives an empty list, not
            ' Nothing.
            While dataReader.Read()
                ' AssembleDetailInfo falls back to the parameterless constructor when the office
                ' constructor fails, so its result is not Nothing when it returns normally.
                Dim info As BenefitDetailInfo = Me.AssembleDetailInfo(dataReader)
                detailInfoList.Add(info)
            End While
            dataReader.Close()

            Return detailInfoList


        Catch e1 As OleDbException
            LogUtil.WriteLog(e1, sqlcmd, Nothing)

            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage, e1)
        End Try

    End Function

    ''' <summary>
    ''' 給付ヘッダーの保険者をコピー用に検索します。
    ''' </summary>
    ''' <param name="con"></param>
    ''' <param name="basic"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FindCopyDetailBenefit(ByRef con As IDbConnection, ByVal basic As BenefitBasicInfo, ByVal info As BenefitCreationInfo) As IList Implements IBenefitDetailInfoDAO.FindCopyDetailBenefit
        ' This uses the same SELECT, but the service month and sequence keys come from info while
        ' the office, insured and insurance keys come from basic. It therefore reads the details
        ' stored under another month or sequence for the same person.
        Dim sqlcmd As String = Me.CreateFindDetailSql
        Try
            Dim cmd As IDbCommand = con.CreateCommand()
            cmd.CommandText = sqlcmd
            cmd.Connection = con
            Me.SetFindCopyDetailParameters(cmd, basic, info)

            Dim detailInfoList As New ArrayList
            Dim dataReader As IDataReader = cmd.ExecuteReader()
            While dataReader.Read()
                Dim infoto As BenefitDetailInfo = Me.AssembleCopyDetailInfo(dataReader)

                ' Rows that raise a BusinessException come back as Nothing and are skipped, so the
                ' list can be shorter than the number of rows read.
                If infoto IsNot Nothing Then
                    detailInfoList.Add(infoto)
                End If

            End While
            dataReader.Close()

            Return detailInfoList


        Catch e1 As OleDbException
            LogUtil.WriteLog(e1, sqlcmd, Nothing)

            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage, e1)
        End Try
    End Function


    ''' <summary>
    ''' 給付ヘッダーの保険者を参照用に検索します。
    ''' </summary>
    ''' <param name="con"></param>
    ''' <param name="basic"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FindReferenceDetailBenefit(ByRef con As IDbConnection, ByVal basic As BenefitBasicInfo) As IList Implements IBenefitDetailInfoDAO.FindReferenceDetailBenefit

        ' This matches FindDetailBenefit except for the assembler, which always sets the business
        ' office type from the row.
        Dim sqlcmd As String = Me.CreateFindDetailSql
        Try
            Dim cmd As IDbCommand = con.CreateCommand()
            cmd.CommandText = sqlcmd
            cmd.Connection = con
            Me.SetFindDetailParameters(cmd, basic)

            Dim detailInfoList As New ArrayList
            Dim dataReader As IDataReader = cmd.ExecuteReader()
            While dataReader.Read()
                Dim info As BenefitDetailInfo = Me.AssembleReferenceDetailInfo(dataReader)
                detailInfoList.Add(info)
            End While
            dataReader.Close()

            Return detailInfoList


        Catch e1 As OleDbException
            LogUtil.WriteLog(e1, sqlcmd, Nothing)

            Throw New DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage, e1)
        End Try

    End Function

#Region "insert System used only this class"
    ''' <summary>
    ''' insert文を作成します。
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CreateInsertDetailSql() As String

        Dim buf As New StringBuilder
        ' The first five columns are the header key and the last five hold the detail values.
        ' SetInsertDetailParameters adds its values in this same order.
        buf.Append("INSERT INTO T3KYU02 (")
        buf.Append("    DB_KYTCASJGS_BAN, ")
        buf.Append("    DB_SVSTSY_YMM, ")
        buf.Append("    DB_SKYYMMJUN_BAN, ")
        buf.Append("    DB_HHS_BAN, ")
        buf.Append("    DB_PWI_BAN, ")
        buf.Append("    DB_SVSJGS_BAN, ")
        buf.Append("    DB_SVSSYU_COD, ")
        buf.Append("    DB_KKHMSIGYO_BAN, ")
        buf.Append("    DB_SITKJNJGS_KBN, ")
        buf.Append("    DB_KHKTNIDAY_SUU )")
        ' OleDb binds ? markers by position and does not match on the parameter names, so the
        ' order of the parameters must follow this column list exactly.
        buf.Append("VALUES (?,?,?,?,?,?,?,?,?,?)")

        Return buf.ToString()

    End Function

    ''' <summary>
    ''' delete文を作成します。
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CreateDeleteDetailSql() As String
        Dim buf As New StringBuilder

        ' The delete removes every detail row whose five key columns match the header.
        buf.Append("DELETE FROM T3KYU02 ")
        buf.Append("WHERE ")
        buf.Append("        DB_KYTCASJGS_BAN = ? ")
        buf.Append("    AND DB_SVSTSY_YMM = ? ")
        buf.Append("    AND DB_SKYYMMJUN_BAN = ? ")
        buf.Append("    AND DB_HHS_BAN = ? ")
        buf.Append("    AND DB_PWI_BAN = ? ")

        Return buf.ToString()
    End Function

    ''' <summary>
    ''' select文の作成
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CreateFindDetailSql() As String
        Dim buf As New StringBuilder

        ' Of the key columns, only the service month is selected, because AssembleDetailInfo and
        ' the other assemblers need it for SetServiceKind.
        buf.Append("SELECT ")
        buf.Append("    DB_SVSTSY_YMM, ")
        buf.Append("    DB_SVSJGS_BAN, ")
        buf.Append("    DB_SVSSYU_COD, ")
        buf.Append("    DB_KKHMSIGYO_BAN, ")
        buf.Append("    DB_SITKJNJGS_KBN, ")
        buf.Append("    DB_KHKTNIDAY_SUU  ")
        buf.Append("FROM T3KYU02 ")
        buf.Append("WHERE ")
        buf.Append("        DB_KYTCASJGS_BAN = ? ")
        buf.Append("    AND DB_SVSTSY_YMM = ? ")
        buf.Append("    AND DB_SKYYMMJUN_BAN = ? ")
        buf.Append("    AND DB_HHS_BAN = ? ")
        buf.Append("    AND DB_PWI_BAN = ? ")
        ' Ordering by the detail sequence returns the details of a header in that sequence order.
        buf.Append("ORDER BY DB_KKHMSIGYO_BAN")
        Return buf.ToString()
    End Function

    ''' <summary>
    ''' insert時のパラメータをセットします。
    ''' </summary>
    ''' <param name="command"></param>
    ''' <param name="detail"></param>
    ''' <remarks></remarks>
    Private Sub SetInsertDetailParameters(ByRef command As IDbCommand, ByVal detail As BenefitDetailInfo, ByVal basic As BenefitBasicInfo)

        '給付ヘッダーパラメータのクリア
        command.Parameters.Clear()

        ' The five header key values come first, in the same order as the column list and the ?
        ' markers.
        command.Parameters.Add(New OleDbParameter("DB_KYTCASJGS_BAN", basic.GetOfficeNo()))
        command.Parameters.Add(New OleDbParameter("DB_SVSTSY_YMM", basic.GetServiceMonth()))
        command.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", basic.GetInvoiceYmmSeqNo()))
        command.Parameters.Add(New OleDbParameter("DB_HHS_BAN", basic.GetInsuredNo()))
        command.Parameters.Add(New OleDbParameter("DB_PWI_BAN", basic.GetInsuranceNo()))
        ' The remaining five values are taken from the single detail row being inserted.
        command.Parameters.Add(New OleDbParameter("DB_SVSJGS_BAN", detail.GetServiceOfficeNo()))
        command.Parameters.Add(New OleDbParameter("DB_SVSSYU_COD", detail.GetServiceKindCode()))
        command.Parameters.Add(New OleDbParameter("DB_KKHMSIGYO_BAN", detail.GetDetailSeq()))
        command.Parameters.Add(New OleDbParameter("DB_SITKJNJGS_KBN", detail.GetBusinessOfficeType()))
        command.Parameters.Add(New OleDbParameter("DB_KHKTNIDAY_SUU", detail.GetSupplyPlanUnitage()))

    End Sub

    ''' <summary>
    ''' delete時のパラメータをセットします。
    ''' </summary>
    ''' <param name="command"></param>
    ''' <param name="basic"></param>
    Private Sub SetDeleteDetailParameters(ByRef command As IDbCommand, ByVal basic As BenefitBasicInfo)

        '給付ヘッダーパラメータのクリア
        command.Parameters.Clear()

        ' These five values must follow the order of the WHERE clause in CreateDeleteDetailSql.
        command.Parameters.Add(New OleDbParameter("DB_KYTCASJGS_BAN", basic.GetOfficeNo()))
        command.Parameters.Add(New OleDbParameter("DB_SVSTSY_YMM", basic.GetServiceMonth()))
        command.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", basic.GetInvoiceYmmSeqNo()))
        command.Parameters.Add(New OleDbParameter("DB_HHS_BAN", basic.GetInsuredNo()))
        command.Parameters.Add(New OleDbParameter("DB_PWI_BAN", basic.GetInsuranceNo()))

    End Sub


    ''' <summary>
    ''' select時のパラメータをセットします
    ''' </summary>
    ''' <param name="command"></param>
    ''' <param name="basic"></param>
    Private Sub SetFindDetailParameters(ByRef command As IDbCommand, ByVal basic As BenefitBasicInfo)

        '給付ヘッダーパラメータのクリア
        command.Parameters.Clear()

        ' The order must match the WHERE clause of CreateFindDetailSql: office, month, sequence,
        ' insured, insurance.
        command.Parameters.Add(New OleDbParameter("DB_KYTCASJGS_BAN", basic.GetOfficeNo()))
        command.Parameters.Add(New OleDbParameter("DB_SVSTSY_YMM", basic.GetServiceMonth()))
        command.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", basic.GetInvoiceYmmSeqNo()))
        command.Parameters.Add(New OleDbParameter("DB_HHS_BAN", basic.GetInsuredNo()))
        command.Parameters.Add(New OleDbParameter("DB_PWI_BAN", basic.GetInsuranceNo()))

    End Sub

    ''' <summary>
    ''' The same five positions are filled, but the month and sequence values come from the
    ''' BenefitCreationInfo instead of the header.
    ''' </summary>
    Private Sub SetFindCopyDetailParameters(ByRef command As IDbCommand, ByVal basic As BenefitBasicInfo, ByVal info As BenefitCreationInfo)

        '給付ヘッダーパラメータのクリア
        command.Parameters.Clear()

        command.Parameters.Add(New OleDbParameter("DB_KYTCASJGS_BAN", basic.GetOfficeNo()))
        ' For example, the header's own month is replaced by the month from info, so the query
        ' finds the details filed under that month.
        command.Parameters.Add(New OleDbParameter("DB_SVSTSY_YMM", info.GetServiceYmm()))
        command.Parameters.Add(New OleDbParameter("DB_SKYYMMJUN_BAN", info.GetClaimYmmSeqNo()))
        command.Parameters.Add(New OleDbParameter("DB_HHS_BAN", basic.GetInsuredNo()))
        command.Parameters.Add(New OleDbParameter("DB_PWI_BAN", basic.GetInsuranceNo()))

    End Sub

    ''' <summary>
    ''' 詳細情報を作成します。
    ''' </summary>
    ''' <param name="dataReader"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function AssembleDetailInfo(ByVal dataReader As IDataReader) As BenefitDetailInfo

        '詳細ヘッダー情報
        Dim detailInfoTO As BenefitDetailInfo = Nothing
        Try
            ' The constructor taking the service office number can throw BusinessException. In
            ' that case the object is built empty and the office and business office type are set
            ' through setters instead.
            detailInfoTO = New BenefitDetailInfo(DBUtil.ToStr(dataReader.Item("DB_SVSJGS_BAN")))
        Catch ex As BusinessException

            ' In this fallback path the business office type is always copied from the row,
            ' whatever its value.
            detailInfoTO = New BenefitDetailInfo()
            detailInfoTO.SetServiceOffice(DBUtil.ToStr(dataReader.Item("DB_SVSJGS_BAN")))
            '施設入所者
            detailInfoTO.SetBusinessOfficeType(DBUtil.ToStr(dataReader.Item("DB_SITKJNJGS_KBN")))

        Finally
            ' 「5：生活施設支出（ービス他事業所）」が入力されている場合は
            If DBUtil.ToStr(dataReader.Item("DB_SITKJNJGS_KBN")).Equals("5") Then
                ' Finally runs on both paths. When the constructor succeeded, the type is set only
                ' for "5" or "6". For example, a row holding "3" leaves the type as the
                ' constructor set it, while the fallback path has already stored "3". A
                ' BusinessException raised inside Finally is not caught here and leaves the
                ' method.
                detailInfoTO.SetBusinessOfficeType(DBUtil.ToStr(dataReader.Item("DB_SITKJNJGS_KBN")))

                ' 「６：予防支援相当サービス他機関」が入力されている場合は
            ElseIf DBUtil.ToStr(dataReader.Item("DB_SITKJNJGS_KBN")).Equals("6") Then
                detailInfoTO.SetBusinessOfficeType(DBUtil.ToStr(dataReader.Item("DB_SITKJNJGS_KBN")))
            End If

            ' The sequence, kind and unit count are set on both paths. SetServiceKind receives the
            ' kind code together with the service month.
            detailInfoTO.SetDetailSeq(DBUtil.ToInt(dataReader.Item("DB_KKHMSIGYO_BAN")))
            detailInfoTO.SetServiceKind(DBUtil.ToStr(dataReader.Item("DB_SVSSYU_COD")), DBUtil.ToStr(dataReader.Item("DB_SVSTSY_YMM")))
            ' DB_KHKTNIDAY_SUU is converted with DBUtil.ToLng, while the detail sequence goes
            ' through DBUtil.ToInt.
            detailInfoTO.SetSupplyPlanUnitage(DBUtil.ToLng(dataReader.Item("DB_KHKTNIDAY_SUU")))
        End Try

        Return detailInfoTO

    End Function

    ''' <summary>
    ''' 詳細情報を作成します。
    ''' </summary>
    ''' <param name="dataReader"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function AssembleCopyDetailInfo(ByVal dataReader As IDataReader) As BenefitDetailInfo

        '詳細ヘッダー情報
        Dim detailInfoTO As BenefitDetailInfo = Nothing
        ' A BusinessException here is swallowed. Whether the constructor or a later setter threw,
        ' Nothing is returned.
        Try

            ' The constructor and every setter run inside one Try, so a BusinessException from any
            ' of them makes the method return Nothing instead of a partly filled object.
            detailInfoTO = New BenefitDetailInfo(DBUtil.ToStr(dataReader.Item("DB_SVSJGS_BAN")))
            detailInfoTO.SetDetailSeq(DBUtil.ToInt(dataReader.Item("DB_KKHMSIGYO_BAN")))
            detailInfoTO.SetServiceKind(DBUtil.ToStr(dataReader.Item("DB_SVSSYU_COD")), DBUtil.ToStr(dataReader.Item("DB_SVSTSY_YMM")))
            detailInfoTO.SetSupplyPlanUnitage(DBUtil.ToLng(dataReader.Item("DB_KHKTNIDAY_SUU")))

            ' 「5：生活施設支出（ービス他事業所）」が入力されている場合は
            If DBUtil.ToStr(dataReader.Item("DB_SITKJNJGS_KBN")).Equals("5") Then
                ' As in AssembleDetailInfo, the business office type is set only when the row
                ' holds "5" or "6". It is set last, after the other setters have succeeded.
                detailInfoTO.SetBusinessOfficeType(DBUtil.ToStr(dataReader.Item("DB_SITKJNJGS_KBN")))

                ' 「６：予防支援相当サービス他機関」が入力されている場合は
            ElseIf DBUtil.ToStr(dataReader.Item("DB_SITKJNJGS_KBN")).Equals("6") Then
                detailInfoTO.SetBusinessOfficeType(DBUtil.ToStr(dataReader.Item("DB_SITKJNJGS_KBN")))
            End If

        Catch ex As BusinessException
            ' Returning Nothing lets FindCopyDetailBenefit drop the row without ending the whole
            ' lookup.
            detailInfoTO = Nothing
        End Try

        Return detailInfoTO

    End Function

    ''' <summary>
    ''' 詳細情報を作成します。
    ''' </summary>
    ''' <param name="dataReader"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function AssembleReferenceDetailInfo(ByVal dataReader As IDataReader) As BenefitDetailInfo

        '詳細ヘッダー情報
        Dim detailInfoTO As BenefitDetailInfo = Nothing
        Try
            ' The fallback works as in AssembleDetailInfo, except that the catch sets only the
            ' service office.
            detailInfoTO = New BenefitDetailInfo(DBUtil.ToStr(dataReader.Item("DB_SVSJGS_BAN")))
        Catch ex As BusinessException

            ' The parameterless constructor is used when the office number is rejected, so the row
            ' is still returned for reference.
            detailInfoTO = New BenefitDetailInfo()
            detailInfoTO.SetServiceOffice(DBUtil.ToStr(dataReader.Item("DB_SVSJGS_BAN")))

        Finally
            ' Unlike the other two assemblers, the business office type is set here for every row,
            ' whatever its value. Setters in Finally run on both paths, and any BusinessException
            ' they raise is not caught here.
            detailInfoTO.SetBusinessOfficeType(DBUtil.ToStr(dataReader.Item("DB_SITKJNJGS_KBN")))
            detailInfoTO.SetDetailSeq(DBUtil.ToInt(dataReader.Item("DB_KKHMSIGYO_BAN")))
            detailInfoTO.SetServiceKind(DBUtil.ToStr(dataReader.Item("DB_SVSSYU_COD")), DBUtil.ToStr(dataReader.Item("DB_SVSTSY_YMM")))
            detailInfoTO.SetSupplyPlanUnitage(DBUtil.ToLng(dataReader.Item("DB_KHKTNIDAY_SUU")))
        End Try

        Return detailInfoTO

    End Function


#End Region

End Class
