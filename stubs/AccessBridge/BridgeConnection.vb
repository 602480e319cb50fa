' Stand-in for the Access OLE DB provider: hands the program's SQL and values to MariaDB through
' MySqlConnector. This file: the connection and its transaction.
Imports MySqlConnector

''' <summary>
''' OLE DB 接続の代わりに MySqlConnection を包む接続。DAO.ConnectionFactory が生成する。
''' </summary>
Public Class BridgeConnection
    Implements IDbConnection

    Friend ReadOnly Inner As MySqlConnection
    ''' <summary>この接続で開始中のトランザクション(コマンドに未設定のときに使う)</summary>
    Friend ActiveTransaction As BridgeTransaction

    Public Sub New(ByVal connectionString As String)
        Inner = New MySqlConnection(connectionString)
    End Sub

    Public Property ConnectionString As String Implements IDbConnection.ConnectionString
        Get
            Return Inner.ConnectionString
        End Get
        Set(ByVal value As String)
            Inner.ConnectionString = value
        End Set
    End Property

    Public ReadOnly Property ConnectionTimeout As Integer Implements IDbConnection.ConnectionTimeout
        Get
            Return Inner.ConnectionTimeout
        End Get
    End Property

    Public ReadOnly Property Database As String Implements IDbConnection.Database
        Get
            Return Inner.Database
        End Get
    End Property

    Public ReadOnly Property State As ConnectionState Implements IDbConnection.State
        Get
            Return Inner.State
        End Get
    End Property

    Public Sub Open() Implements IDbConnection.Open
        BridgeError.Run(Sub() Inner.Open())
    End Sub

    Public Sub Close() Implements IDbConnection.Close
        ActiveTransaction = Nothing
        Inner.Close()
    End Sub

    ''' <summary>
    ''' Each new transaction is also kept as ActiveTransaction, and BridgeCommand.Build uses it when
    ''' the command's own Transaction is unset. OleDbConnection instead makes such a command fail
    ''' until its Transaction is set.
    ''' </summary>
    Public Function BeginTransaction() As IDbTransaction Implements IDbConnection.BeginTransaction
        BridgeError.Run(Sub() ActiveTransaction = New BridgeTransaction(Me, Inner.BeginTransaction()))
        Return ActiveTransaction
    End Function

    Public Function BeginTransaction(ByVal il As IsolationLevel) As IDbTransaction Implements IDbConnection.BeginTransaction
        BridgeError.Run(Sub() ActiveTransaction = New BridgeTransaction(Me, Inner.BeginTransaction(il)))
        Return ActiveTransaction
    End Function

    Public Sub ChangeDatabase(ByVal databaseName As String) Implements IDbConnection.ChangeDatabase
        BridgeError.Run(Sub() Inner.ChangeDatabase(databaseName))
    End Sub

    Public Function CreateCommand() As IDbCommand Implements IDbConnection.CreateCommand
        Return New BridgeCommand() With {.Connection = Me}
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ActiveTransaction = Nothing
        Inner.Dispose()
    End Sub

End Class

''' <summary>
''' OLE DB トランザクションの代わりに MySqlTransaction を包む。
''' </summary>
Public Class BridgeTransaction
    Implements IDbTransaction

    Friend ReadOnly Inner As MySqlTransaction
    Private ReadOnly conn As BridgeConnection

    Friend Sub New(ByVal conn As BridgeConnection, ByVal inner As MySqlTransaction)
        Me.conn = conn
        Me.Inner = inner
    End Sub

    Public ReadOnly Property Connection As IDbConnection Implements IDbTransaction.Connection
        Get
            Return conn
        End Get
    End Property

    Public ReadOnly Property IsolationLevel As IsolationLevel Implements IDbTransaction.IsolationLevel
        Get
            Return Inner.IsolationLevel
        End Get
    End Property

    Public Sub Commit() Implements IDbTransaction.Commit
        BridgeError.Run(Sub() Inner.Commit())
        Ended()
    End Sub

    Public Sub Rollback() Implements IDbTransaction.Rollback
        BridgeError.Run(Sub() Inner.Rollback())
        Ended()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Inner.Dispose()
        Ended()
    End Sub

    Private Sub Ended()
        If conn.ActiveTransaction Is Me Then conn.ActiveTransaction = Nothing
    End Sub

End Class
