Imports System.Data.OleDb
Imports Business.ControlMaster.TO
Imports Util.Logger
Imports Util.Resource

Namespace DAO

    ''' <summary>
    ''' サービス単位数単価マスタ（T0TNK01）のDAOクラスです。
    ''' </summary>
    Public Class ServiceUnitPriceMasterDAO
        Implements IServiceUnitPriceMasterDAO

        ''' <summary>
        ''' Shared single instance; the private constructor blocks any other.
        ''' </summary>
        Private Shared singleton As New ServiceUnitPriceMasterDAO

        ''' <summary>
        ''' インスタンスを取得します。
        ''' </summary>
        Public Shared Function GetInstance() As ServiceUnitPriceMasterDAO
            Return singleton
        End Function

        Private Sub New()
        End Sub

        ''' <summary>
        ''' サービス提供年月に有効な、全サービス種類・地域区分の単位数単価を取得します。
        ''' </summary>
        ''' <param name="con">コネクション</param>
        ''' <param name="serviceYmm">サービス提供年月（yyyyMM）</param>
        ''' <returns>ServiceUnitPriceのリスト</returns>
        Public Function FindByServiceMonth(ByRef con As IDbConnection, ByVal serviceYmm As String) As IList Implements IServiceUnitPriceMasterDAO.FindByServiceMonth
            ' One month is checked for every service kind and area code at once; a row matches
            ' when its start month is at or before serviceYmm and its end month at or after it.
            ' Results are sorted by service kind, then area code.
            Dim sql As String = "SELECT DB_SVSSYU_COD, DB_CHIKKBN_COD, DB_TNI_TNK FROM T0TNK01 " & _
                                "WHERE DB_TKYSTA_YMM <= ? AND DB_TKYEND_YMM >= ? " & _
                                "ORDER BY DB_SVSSYU_COD, DB_CHIKKBN_COD"
            Try
                Dim cmd As IDbCommand = con.CreateCommand()
                cmd.CommandText = sql
                cmd.Connection = con
                ' The same month is bound twice, once for each placeholder in order.
                cmd.Parameters.Add(New OleDbParameter("DB_TKYSTA_YMM", serviceYmm))
                cmd.Parameters.Add(New OleDbParameter("DB_TKYEND_YMM", serviceYmm))

                Dim result As IList = New ArrayList()
                Dim dr As IDataReader = cmd.ExecuteReader()
                While dr.Read()
                    ' The unit price is read through DBUtil.ToInt into an Integer, and the codes
                    ' stay strings.
                    result.Add(New ServiceUnitPrice(Global.DAO.DBUtil.ToStr(dr.Item("DB_SVSSYU_COD")), _
                                                    Global.DAO.DBUtil.ToStr(dr.Item("DB_CHIKKBN_COD")), _
                                                    Global.DAO.DBUtil.ToInt(dr.Item("DB_TNI_TNK"))))
                End While
                dr.Close()
                Return result

            Catch ex As OleDbException
                ' The month is logged with the SQL; the OleDbException is rethrown as a
                ' DAOException with the EKD002 message.
                LogUtil.WriteLog(ex, sql, serviceYmm)
                Throw New Global.DAO.DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
            End Try
        End Function

    End Class

End Namespace
