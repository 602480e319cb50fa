Imports System.Data.OleDb
Imports System.Text
Imports Business.ControlMaster.TO
Imports Util.Logger
Imports Util.Resource

Namespace DAO

    ''' <summary>
    ''' コード区分マスタ（Code1Name：T0COD01、Code2Name：T0COD02）の共通取得処理です。
    ''' 両マスタは同じ列構成で、テーブル名だけが異なります。
    ''' </summary>
    Public MustInherit Class CodeNameMasterDAOBase

        ''' <summary>
        ''' Table name spliced into the FROM clause of every query; the subclass constructor sets it
        ''' once and nothing changes it after.
        ''' </summary>
        Private tableName As String

        ''' <summary>
        ''' Protected, so only subclasses choose the table.
        ''' </summary>
        Protected Sub New(ByVal tableName As String)
            Me.tableName = tableName
        End Sub

        ''' <summary>
        ''' コード区分の項目を取得します。
        ''' </summary>
        ''' <param name="con">コネクション</param>
        ''' <param name="codeType">コード区分</param>
        ''' <param name="serviceYM">有効年月（Nothingの場合は期間を問わない）</param>
        ''' <param name="byId">True：コード順、False：表示順</param>
        ''' <returns>CodeNameのリスト</returns>
        Protected Function Find(ByRef con As IDbConnection, ByVal codeType As String, _
                                ByVal serviceYM As String, ByVal byId As Boolean) As IList

            ' The SQL is built in pieces so the month filter and sort order can vary; the table
            ' name is concatenated because a ? placeholder cannot stand for a table, while the
            ' code type and month go in as parameters.
            Dim sql As New StringBuilder()
            sql.Append("SELECT DB_COD, DB_MEI_KNJ, DB_TKYSTA_YMM, DB_TKYEND_YMM ")
            sql.Append("FROM ").Append(tableName).Append(" ")
            sql.Append("WHERE DB_KBN_COD = ? ")
            ' With a month, a row is kept when its start month is at or before it and its end
            ' month at or after it, both ends inclusive; with same-width yyyyMM text, text order
            ' follows calendar order.
            If serviceYM IsNot Nothing Then
                sql.Append("AND DB_TKYSTA_YMM <= ? ")
                sql.Append("AND DB_TKYEND_YMM >= ? ")
            End If
            ' Start month is the last sort key in both orders, so rows sharing a code come out
            ' oldest period first.
            If byId Then
                sql.Append("ORDER BY DB_COD, DB_TKYSTA_YMM")
            Else
                sql.Append("ORDER BY DB_HYJ_JUN, DB_COD, DB_TKYSTA_YMM")
            End If

            Try
                Dim cmd As IDbCommand = con.CreateCommand()
                cmd.CommandText = sql.ToString()
                cmd.Connection = con
                ' OleDb binds ? placeholders by position, not by name, so parameters must be added
                ' in the same order as the ?s: code type, then the month twice.
                cmd.Parameters.Add(New OleDbParameter("DB_KBN_COD", codeType))
                If serviceYM IsNot Nothing Then
                    cmd.Parameters.Add(New OleDbParameter("DB_TKYSTA_YMM", serviceYM))
                    cmd.Parameters.Add(New OleDbParameter("DB_TKYEND_YMM", serviceYM))
                End If

                Dim result As IList = New ArrayList()
                Dim dr As IDataReader = cmd.ExecuteReader()
                ' Each row becomes a CodeName of four strings through DBUtil.ToStr; a code type
                ' with no rows gives an empty list, not Nothing.
                While dr.Read()
                    result.Add(New CodeName(Global.DAO.DBUtil.ToStr(dr.Item("DB_COD")), _
                                            Global.DAO.DBUtil.ToStr(dr.Item("DB_MEI_KNJ")), _
                                            Global.DAO.DBUtil.ToStr(dr.Item("DB_TKYSTA_YMM")), _
                                            Global.DAO.DBUtil.ToStr(dr.Item("DB_TKYEND_YMM"))))
                End While
                dr.Close()
                Return result

            Catch ex As OleDbException
                ' Only an OleDbException is logged, with the SQL and code type, and rethrown as a
                ' DAOException carrying the message for key EKD002; other exceptions pass through
                ' as they are.
                LogUtil.WriteLog(ex, sql.ToString(), codeType)
                Throw New Global.DAO.DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
            End Try

        End Function

    End Class

End Namespace
