Imports System.Data.OleDb
Imports Business.ControlMaster.TO
Imports Util.Logger
Imports Util.Resource

Namespace DAO

    ''' <summary>
    ''' 域外利用支給限度基準額マスタ（T0SGK02）のDAOクラスです。
    ''' </summary>
    Public Class ExternalServiceKindPayLimitMasterDAO
        Implements IExternalServiceKindPayLimitMasterDAO

        ''' <summary>
        ''' Shared single instance; the private constructor blocks any other.
        ''' </summary>
        Private Shared singleton As New ExternalServiceKindPayLimitMasterDAO

        ''' <summary>
        ''' インスタンスを取得します。
        ''' </summary>
        Public Shared Function GetInstance() As ExternalServiceKindPayLimitMasterDAO
            Return singleton
        End Function

        Private Sub New()
        End Sub

        ''' <summary>
        ''' 域外利用支給限度基準額マスタの全項目を取得します。
        ''' </summary>
        ''' <returns>ExternalServiceKindPayLimitのリスト</returns>
        Public Function FindAllExternalServiceKindPayLimit(ByRef con As IDbConnection) As IList Implements IExternalServiceKindPayLimitMasterDAO.FindAllExternalServiceKindPayLimit
            ' No WHERE clause, so every row of T0SGK02 is read, sorted by service kind, care
            ' state, then start month, which puts each pair's periods together, oldest first.
            Dim sql As String = "SELECT DB_SVSSYU_COD, DB_YKGJTIKBN_COD, DB_TKYSTA_YMM, DB_TKYEND_YMM, DB_SKYGND_SUU " & _
                                "FROM T0SGK02 ORDER BY DB_SVSSYU_COD, DB_YKGJTIKBN_COD, DB_TKYSTA_YMM"
            Try
                Dim cmd As IDbCommand = con.CreateCommand()
                cmd.CommandText = sql
                ' No parameters are added, as the query has no placeholders.
                cmd.Connection = con

                Dim result As IList = New ArrayList()
                Dim dr As IDataReader = cmd.ExecuteReader()
                While dr.Read()
                    ' The five columns map in order to the TO's constructor: two codes and two
                    ' months as strings, and the limit as an Integer through DBUtil.ToInt.
                    result.Add(New ExternalServiceKindPayLimit(Global.DAO.DBUtil.ToStr(dr.Item("DB_SVSSYU_COD")), _
                                                               Global.DAO.DBUtil.ToStr(dr.Item("DB_YKGJTIKBN_COD")), _
                                                               Global.DAO.DBUtil.ToStr(dr.Item("DB_TKYSTA_YMM")), _
                                                               Global.DAO.DBUtil.ToStr(dr.Item("DB_TKYEND_YMM")), _
                                                               Global.DAO.DBUtil.ToInt(dr.Item("DB_SKYGND_SUU"))))
                End While
                dr.Close()
                Return result

            Catch ex As OleDbException
                ' Logs the SQL with no argument value and rethrows as a DAOException with the
                ' EKD002 message; an empty table instead returns an empty list.
                LogUtil.WriteLog(ex, sql, Nothing)
                Throw New Global.DAO.DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
            End Try
        End Function

    End Class

End Namespace
