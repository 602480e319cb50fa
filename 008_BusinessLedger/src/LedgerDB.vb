Imports System.Data.OleDb

Namespace Business.Ledger

    ''' <summary>
    ''' 台帳・マスタの読み込み共通処理（このプロジェクト内のみ。接続と例外は Business.BusinessDataAccess）。
    ''' </summary>
    Friend NotInheritable Class LedgerDB

        Private Sub New()
        End Sub

        ''' <summary>
        ''' SELECT 文を実行し、行ごとに処理を呼ぶ。パラメータは "?" の順に渡す。
        ''' </summary>
        Friend Shared Sub Read(ByVal conn As IDbConnection, ByVal sql As String, ByVal row As Action(Of IDataReader), ByVal ParamArray parameters() As OleDbParameter)
            Try
                Dim cmd As IDbCommand = conn.CreateCommand()
                cmd.CommandText = sql
                cmd.Connection = conn
                ' Parameters are added in array order because OleDb binds "?" markers by position;
                ' the names callers give only label them.
                For Each p As OleDbParameter In parameters
                    cmd.Parameters.Add(p)
                Next
                ' The reader is closed in Finally, so it is released even if the row callback
                ' throws; the connection stays the caller's.
                Dim dr As IDataReader = cmd.ExecuteReader()
                Try
                    While dr.Read()
                        row(dr)
                    End While
                Finally
                    dr.Close()
                End Try
            Catch ex As OleDbException
                Global.Util.Logger.LogUtil.WriteLog(ex, sql, Nothing)
                Throw New Global.DAO.DAOException(Global.Util.Resource.UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex)
            End Try
        End Sub

        ''' <summary>文字列値（DBNull は ""）。</summary>
        Friend Shared Function Str(ByVal dr As IDataReader, ByVal column As String) As String
            Return Global.DAO.DBUtil.ToStr(dr(column))
        End Function

        ''' <summary>期間 [開始, 終了] が年月 yyyymm と重なるか（日付・年月どちらの期間でも可、空の終了は無期限）。</summary>
        Friend Shared Function Overlaps(ByVal startValue As String, ByVal endValue As String, ByVal yyyymm As String) As Boolean
            ' Compares the first six characters as strings, so yyyymmdd and yyyymm values mix.
            ' E.g. start 20240315, end 20240610, month 202406: 202403 <= 202406 and 202406 >=
            ' 202406, so True.
            Dim month As String = Left(yyyymm, 6)
            Return Left(startValue, 6).CompareTo(month) <= 0 AndAlso (endValue.Length = 0 OrElse Left(endValue, 6).CompareTo(month) >= 0)
        End Function

    End Class

End Namespace
