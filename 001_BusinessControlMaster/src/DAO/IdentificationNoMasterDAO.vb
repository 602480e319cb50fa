Imports System.Data.OleDb
Imports Business.ControlMaster.TO
Imports Util.Logger
Imports Util.Resource

Namespace DAO

    ''' <summary>
    ''' 識別番号マスタ（交換情報識別番号と様式番号：T0KKN01）のDAOクラスです。
    ''' </summary>
    Public Class IdentificationNoMasterDAO
        Implements IIdentificationNoMasterDAO

        ''' <summary>
        ''' Shared single instance; the private constructor blocks any other.
        ''' </summary>
        Private Shared singleton As New IdentificationNoMasterDAO

        ''' <summary>
        ''' インスタンスを取得します。
        ''' </summary>
        Public Shared Function GetInstance() As IdentificationNoMasterDAO
            Return singleton
        End Function

        Private Sub New()
        End Sub

        ''' <summary>
        ''' 識別番号マスタの全項目を取得します。
        ''' </summary>
        ''' <returns>IdentificationNoのリスト</returns>
        Public Function FindAllIdentificationNo(ByRef con As IDbConnection) As IList Implements IIdentificationNoMasterDAO.FindAllIdentificationNo
            ' The whole table is read, ordered by identification number and then start month, so a
            ' number with several validity periods lists them oldest first and the caller picks
            ' the period it needs.
            Dim sql As String = "SELECT DB_KKNJHOSKB_BAN, DB_YSK_BAN, DB_TKYSTA_YMM, DB_TKYEND_YMM " & _
                                "FROM T0KKN01 ORDER BY DB_KKNJHOSKB_BAN, DB_TKYSTA_YMM"
            Try
                Dim cmd As IDbCommand = con.CreateCommand()
                cmd.CommandText = sql
                cmd.Connection = con

                Dim result As IList = New ArrayList()
                Dim dr As IDataReader = cmd.ExecuteReader()
                While dr.Read()
                    ' All four columns stay strings through DBUtil.ToStr; no month filter is
                    ' applied here.
                    result.Add(New IdentificationNo(Global.DAO.DBUtil.ToStr(dr.Item("DB_KKNJHOSKB_BAN")), _
                                                    Global.DAO.DBUtil.ToStr(dr.Item("DB_YSK_BAN")), _
                                                    Global.DAO.DBUtil.ToStr(dr.Item("DB_TKYSTA_YMM")), _
                                                    Global.DAO.DBUtil.ToStr(dr.Item("DB_TKYEND_YMM"))))
                End While
                dr.Close()
                Return result

            Catch ex As OleDbException
                ' Logs the SQL with no argument value and wraps the OleDbException in a
                ' DAOException with the EKD002 message.
                LogUtil.WriteLog(ex, sql, Nothing)
                Throw New Global.DAO.DAOException(UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
            End Try
        End Function

    End Class

End Namespace
