Imports System.Data.OleDb
Imports Business.ControlMaster.TO
Imports Util.Logger
Imports Util.Resource

Namespace DAO

    ''' <summary>
    ''' 支給限度基準額マスタ（T0SGK01）のDAOクラスです。
    ''' </summary>
    Public Class DivisionPayLimitMasterDAO
        Implements IDivisionPayLimitMasterDAO

        ''' <summary>適用終了年月「その後」</summary>
        Private Const RecentEndMonth As String = "99999999"

        ''' <summary>
        ''' Single shared instance; the class holds no per-call state, so one object serves every
        ''' caller.
        ''' </summary>
        Private Shared singleton As New DivisionPayLimitMasterDAO

        ''' <summary>
        ''' インスタンスを取得します。
        ''' </summary>
        Public Shared Function GetInstance() As DivisionPayLimitMasterDAO
            Return singleton
        End Function

        Private Sub New()
        End Sub

        ''' <summary>
        ''' 適用終了年月が'99999999'（その後）の支給限度基準額を取得します。
        ''' </summary>
        ''' <returns>DivisionPayLimitのリスト</returns>
        Public Function FindRecentDivisionPayLimit(ByRef con As IDbConnection) As IList Implements IDivisionPayLimitMasterDAO.FindRecentDivisionPayLimit
            ' Reads only rows whose end month equals RecentEndMonth, sorted by start month and
            ' then care-state code, so the list is grouped by period first.
            Dim sql As String = "SELECT DB_YKGJTIKBN_COD, DB_TKYSTA_YMM, DB_TKYEND_YMM, DB_SKYGND_SUU " & _
                                "FROM T0SGK01 WHERE DB_TKYEND_YMM = ? " & _
                                "ORDER BY DB_TKYSTA_YMM, DB_YKGJTIKBN_COD"
            Try
                Dim cmd As IDbCommand = con.CreateCommand()
                cmd.CommandText = sql
                cmd.Connection = con
                ' One placeholder, bound to the constant; since OleDb binds by position, the
                ' parameter name is only a label.
                cmd.Parameters.Add(New OleDbParameter("DB_TKYEND_YMM", RecentEndMonth))

                Dim result As IList = New ArrayList()
                Dim dr As IDataReader = cmd.ExecuteReader()
                While dr.Read()
                    ' Code and months are converted with DBUtil.ToStr, and the limit with
                    ' DBUtil.ToInt to an Integer.
                    result.Add(New DivisionPayLimit(Global.DAO.DBUtil.ToStr(dr.Item("DB_YKGJTIKBN_COD")), _
                                                    Global.DAO.DBUtil.ToStr(dr.Item("DB_TKYSTA_YMM")), _
                                                    Global.DAO.DBUtil.ToStr(dr.Item("DB_TKYEND_YMM")), _
                                                    Global.DAO.DBUtil.ToInt(dr.Item("DB_SKYGND_SUU"))))
                End While
                dr.Close()
                Return result

            Catch ex As OleDbException
                ' There is no caller input to log, so Nothing goes as the third argument; the
                ' OleDbException is wrapped in a DAOException with the EKD002 message.
                LogUtil.WriteLog(ex, sql, Nothing)
                Throw New Global.DAO.DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
            End Try
        End Function

        ''' <summary>
        ''' その後（'99999999'）に定義されている適用開始年月を昇順に取得します。
        ''' </summary>
        ''' <returns>適用開始年月（String）のリスト</returns>
        Public Function FindRecentStartMonth(ByRef con As IDbConnection) As IList Implements IDivisionPayLimitMasterDAO.FindRecentStartMonth
            ' DISTINCT collapses the care-state rows that share a start month into one value; e.g.
            ' three rows starting "200904" and two starting "201204" give "200904", "201204".
            Dim sql As String = "SELECT DISTINCT DB_TKYSTA_YMM FROM T0SGK01 " & _
                                "WHERE DB_TKYEND_YMM = ? ORDER BY DB_TKYSTA_YMM"
            Try
                Dim cmd As IDbCommand = con.CreateCommand()
                cmd.CommandText = sql
                cmd.Connection = con
                cmd.Parameters.Add(New OleDbParameter("DB_TKYEND_YMM", RecentEndMonth))

                Dim result As IList = New ArrayList()
                Dim dr As IDataReader = cmd.ExecuteReader()
                While dr.Read()
                    ' Returns plain strings, not TOs; if the table is unchanged between calls,
                    ' they equal the start months seen in FindRecentDivisionPayLimit, in the same
                    ' ascending order.
                    result.Add(Global.DAO.DBUtil.ToStr(dr.Item("DB_TKYSTA_YMM")))
                End While
                dr.Close()
                Return result

            Catch ex As OleDbException
                LogUtil.WriteLog(ex, sql, Nothing)
                Throw New Global.DAO.DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
            End Try
        End Function

    End Class

End Namespace
