Namespace DAO

    ''' <summary>
    ''' データベース接続を生成するクラス。
    ''' </summary>
    Public Class ConnectionFactory

        ''' <summary>
        ''' This is the last fallback in GetConnectionString, used only when both the environment
        ''' variable and the AppSettings entry are missing or empty.
        ''' </summary>
        Private Const DefaultConnectionString As String = _
            "Server=127.0.0.1;Port=3307;Database=carebilling;User ID=care;Password=care;CharacterSet=utf8mb4"

        ''' <summary>
        ''' 新しい接続を開いて返す（呼出し毎に別の接続。閉じるのは呼出し側）。
        ''' </summary>
        ''' <returns>オープン済みの接続</returns>
        Public Shared Function GetOpenConnection() As IDbConnection
            ' Each call builds a separate BridgeConnection, so callers never share a connection
            ' and each caller must close its own.
            Dim conn As IDbConnection = New Global.AccessBridge.BridgeConnection(GetConnectionString())
            ' A failure in Open propagates to the caller, where BusinessDataAccess turns it into
            ' an EKB001 exception.
            conn.Open()
            Return conn
        End Function

        ''' <summary>
        ''' 接続文字列：環境変数 CAREBILLING_CONNECTION、設定 ConnectionString、既定値の順。
        ''' </summary>
        Private Shared Function GetConnectionString() As String
            Dim value As String = Environment.GetEnvironmentVariable("CAREBILLING_CONNECTION")
            ' An empty environment variable counts as unset, so the lookup falls through to
            ' AppSettings.
            If String.IsNullOrEmpty(value) Then
                value = System.Configuration.ConfigurationManager.AppSettings("ConnectionString")
            End If
            ' An empty AppSettings value falls through to the built-in default in the same way.
            If String.IsNullOrEmpty(value) Then
                value = DefaultConnectionString
            End If
            Return value
        End Function

    End Class

End Namespace
