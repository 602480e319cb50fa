Imports System.Data.OleDb
Imports Business.ControlMaster.TO
Imports Util.Logger
Imports Util.Resource

Namespace DAO

    ''' <summary>
    ''' サービスコード検索要素マスタ（T0KNS01）のDAOクラスです。
    ''' 各要素は親要素（区分＋コード）に属します（例：C006 事業所・施設等区分はC001 サービス種類に属する）。
    ''' </summary>
    Public Class ServiceCodeSearchTypeMasterDAO
        Implements IServiceCodeSearchTypeMasterDAO

        ''' <summary>
        ''' Shared single instance; the private constructor blocks any other.
        ''' </summary>
        Private Shared singleton As New ServiceCodeSearchTypeMasterDAO

        ''' <summary>
        ''' インスタンスを取得します。
        ''' </summary>
        Public Shared Function GetInstance() As ServiceCodeSearchTypeMasterDAO
            Return singleton
        End Function

        Private Sub New()
        End Sub

        ''' <summary>
        ''' 親要素に属し、適用開始年月日に有効な検索要素を表示順に取得します。
        ''' </summary>
        ''' <param name="con">コネクション</param>
        ''' <param name="searchType">検索要素区分（例：C006）</param>
        ''' <param name="parentType">親の検索要素区分（例：C001）</param>
        ''' <param name="parentCode">親のコード（例：サービス種類コード）</param>
        ''' <param name="startDate">適用開始年月日（yyyyMMdd）</param>
        ''' <returns>ServiceCodeSearchTypeのリスト</returns>
        Public Function FindByType(ByRef con As IDbConnection, ByVal searchType As String, ByVal parentType As String, _
                                   ByVal parentCode As String, ByVal startDate As String) As IList Implements IServiceCodeSearchTypeMasterDAO.FindByType
            ' Element type, parent type and parent code must match exactly, and the date must fall
            ' within the start and end dates, both inclusive; e.g. "20090415" matches a row from
            ' "20090401" to "20120331". Results are sorted by display order, then code.
            Dim sql As String = "SELECT DB_COD, DB_MEI_KNJ FROM T0KNS01 " & _
                                "WHERE DB_KNSYSO_COD = ? AND DB_OYAKNSYSO_COD = ? AND DB_OYA_COD = ? " & _
                                "AND DB_TKYSTA_YMD <= ? AND DB_TKYEND_YMD >= ? " & _
                                "ORDER BY DB_HYJ_JUN, DB_COD"
            Try
                Dim cmd As IDbCommand = con.CreateCommand()
                cmd.CommandText = sql
                cmd.Connection = con
                ' Five parameters in placeholder order, with the same startDate filling both date
                ' checks; since OleDb binds by position, reordering these lines would bind the
                ' wrong values.
                cmd.Parameters.Add(New OleDbParameter("DB_KNSYSO_COD", searchType))
                cmd.Parameters.Add(New OleDbParameter("DB_OYAKNSYSO_COD", parentType))
                cmd.Parameters.Add(New OleDbParameter("DB_OYA_COD", parentCode))
                cmd.Parameters.Add(New OleDbParameter("DB_TKYSTA_YMD", startDate))
                cmd.Parameters.Add(New OleDbParameter("DB_TKYEND_YMD", startDate))

                Dim result As IList = New ArrayList()
                Dim dr As IDataReader = cmd.ExecuteReader()
                While dr.Read()
                    ' Only code and name are read, so the returned items carry no period.
                    result.Add(New ServiceCodeSearchType(Global.DAO.DBUtil.ToStr(dr.Item("DB_COD")), _
                                                         Global.DAO.DBUtil.ToStr(dr.Item("DB_MEI_KNJ"))))
                End While
                dr.Close()
                Return result

            Catch ex As OleDbException
                ' All four arguments are joined with "/" for the log, so a failing lookup can be
                ' traced to its inputs before rethrowing as a DAOException.
                LogUtil.WriteLog(ex, sql, searchType & "/" & parentType & "/" & parentCode & "/" & startDate)
                Throw New Global.DAO.DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
            End Try
        End Function

    End Class

End Namespace
