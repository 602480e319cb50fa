Imports Business.Ledger.MUser

''' <summary>
''' テストの準備: ログイン事業所（db/seed の 1234567890）を決め、テスト用データベースへ SQL を直接流す。
''' データベースは scripts/test.sh が作り直し、接続先は環境変数 CAREBILLING_CONNECTION。
''' </summary>
Public Module TestDb

    ''' <summary>
    ''' Shared office number that Login makes the login office, so ledger lookups in tests run
    ''' against the seeded office.
    ''' </summary>
    Public Const OfficeNo As String = "1234567890"

    Public Sub Login()
        Business.Ledger.MOffice.OfficeLedger.GetInstance().SetLoginOfficeNo(OfficeNo)
    End Sub

    Public Function GetUser(ByVal insuredNo As String) As Business.Ledger.MUser.TO.User
        ' Insured numbers 0000000003 and 0000000004 are looked up with "00131029" as the second
        ' argument; every other number, e.g. "0000000001", uses "00131011".
        Return UserLedger.GetInstance().GetUser(insuredNo, If(insuredNo = "0000000003" OrElse insuredNo = "0000000004", "00131029", "00131011"))
    End Function

    ''' <summary>件数を数える（値はパラメータで渡す）</summary>
    Public Function Count(ByVal sql As String, ParamArray values() As Object) As Integer
        Dim con As IDbConnection = Global.DAO.ConnectionFactory.GetOpenConnection()
        Try
            Dim cmd As IDbCommand = con.CreateCommand()
            cmd.CommandText = sql
            For Each value As Object In values
                ' Every parameter is named "P", so values bind by position: the order and number
                ' of values must match the placeholders in the SQL.
                cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("P", value))
            Next
            ' A query returning no row gives Nothing, which CInt turns into 0.
            Return CInt(cmd.ExecuteScalar())
        Finally
            ' Closing in Finally releases the connection even when the command throws.
            con.Close()
        End Try
    End Function

    ''' <summary>SQL を実行する（値はパラメータで渡す）</summary>
    Public Sub Execute(ByVal sql As String, ParamArray values() As Object)
        Dim con As IDbConnection = Global.DAO.ConnectionFactory.GetOpenConnection()
        Try
            Dim cmd As IDbCommand = con.CreateCommand()
            cmd.CommandText = sql
            For Each value As Object In values
                cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("P", value))
            Next
            ' The affected-row count is discarded, so callers check results with Count.
            cmd.ExecuteNonQuery()
        Finally
            con.Close()
        End Try
    End Sub

End Module
