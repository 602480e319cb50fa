' Stand-in for the Access OLE DB provider: hands the program's SQL and values to MariaDB through
' MySqlConnector. This file: the command and its parameter collection.
Imports MySqlConnector

''' <summary>
''' OLE DB コマンドの代わり。SQL を AccessSql で MariaDB 向けに直し、パラメータの値を
''' 追加順に位置指定の「?」へ渡す(名前は使わない)。
''' </summary>
Public Class BridgeCommand
    Implements IDbCommand

    ''' <summary>
    ''' Unlike OleDbCommand, which honours CommandType.StoredProcedure and TableDirect, this stub
    ''' never passes CommandType on, so CommandText is always run as SQL text.
    ''' </summary>
    Private conn As BridgeConnection
    Private tx As BridgeTransaction
    Private ReadOnly params As New BridgeParameterCollection()

    Public Property CommandText As String Implements IDbCommand.CommandText
    Public Property CommandTimeout As Integer = 30 Implements IDbCommand.CommandTimeout
    Public Property CommandType As CommandType = CommandType.Text Implements IDbCommand.CommandType
    Public Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.None Implements IDbCommand.UpdatedRowSource

    Public Property Connection As IDbConnection Implements IDbCommand.Connection
        Get
            Return conn
        End Get
        Set(ByVal value As IDbConnection)
            conn = DirectCast(value, BridgeConnection)
        End Set
    End Property

    Public Property Transaction As IDbTransaction Implements IDbCommand.Transaction
        Get
            Return tx
        End Get
        Set(ByVal value As IDbTransaction)
            tx = DirectCast(value, BridgeTransaction)
        End Set
    End Property

    ''' <summary>プログラム自身の IDataParameter(OleDbParameter)を追加順に保持する</summary>
    Public ReadOnly Property Parameters As IDataParameterCollection Implements IDbCommand.Parameters
        Get
            Return params
        End Get
    End Property

    Public Function CreateParameter() As IDbDataParameter Implements IDbCommand.CreateParameter
        ' Unlike OleDbCommand.CreateParameter, which returns an OleDbParameter, this stub returns
        ' a MySqlParameter. Build reads only each added parameter's Value, so either kind can be
        ' added to Parameters.
        Return New MySqlParameter()
    End Function

    Public Function ExecuteNonQuery() As Integer Implements IDbCommand.ExecuteNonQuery
        Using mc As MySqlCommand = Build()
            Return BridgeError.Eval(Function() mc.ExecuteNonQuery())
        End Using
    End Function

    Public Function ExecuteScalar() As Object Implements IDbCommand.ExecuteScalar
        Using mc As MySqlCommand = Build()
            Return BridgeError.Eval(Function() mc.ExecuteScalar())
        End Using
    End Function

    Public Function ExecuteReader() As IDataReader Implements IDbCommand.ExecuteReader
        Return ExecuteReader(CommandBehavior.Default)
    End Function

    ''' <summary>
    ''' 結果は全件読み込んでから返す。同じ接続で読み取り中に別のコマンドを実行する DAO
    ''' (ClaimYearDAO.DeleteBusinessDataByUserid) があるため。
    ''' </summary>
    Public Function ExecuteReader(ByVal behavior As CommandBehavior) As IDataReader Implements IDbCommand.ExecuteReader
        Using mc As MySqlCommand = Build()
            Return BridgeError.Eval(Function()
                                        Using reader As MySqlDataReader = mc.ExecuteReader(behavior)
                                            Return New BridgeDataReader(reader)
                                        End Using
                                    End Function)
        End Using
    End Function

    ''' <summary>翻訳した SQL と、追加順の無名パラメータを持つ MySqlCommand を作る</summary>
    Private Function Build() As MySqlCommand
        Dim mc As New MySqlCommand(AccessSql.Translate(CommandText), conn.Inner)
        Dim active As BridgeTransaction = If(tx, conn.ActiveTransaction)
        If active IsNot Nothing Then mc.Transaction = active.Inner
        mc.CommandTimeout = CommandTimeout
        For Each p As Object In params
            mc.Parameters.Add(New MySqlParameter() With {.Value = If(p.Value, DBNull.Value)})
        Next
        Return mc
    End Function

    ''' <summary>
    ''' Unlike OleDbCommand, where these act on the command, Cancel and Prepare have empty bodies
    ''' and do nothing here.
    ''' </summary>
    Public Sub Cancel() Implements IDbCommand.Cancel
    End Sub

    Public Sub Prepare() Implements IDbCommand.Prepare
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

End Class

''' <summary>
''' パラメータの集まり。追加順だけが意味を持ち、同じ名前が何度あってもよい。
''' </summary>
Friend Class BridgeParameterCollection
    Inherits ArrayList
    Implements IDataParameterCollection

    Default Public Overloads Property Item(ByVal parameterName As String) As Object Implements IDataParameterCollection.Item
        Get
            Return Me(IndexOf(parameterName))
        End Get
        Set(ByVal value As Object)
            Me(IndexOf(parameterName)) = value
        End Set
    End Property

    Public Overloads Function Contains(ByVal parameterName As String) As Boolean Implements IDataParameterCollection.Contains
        Return IndexOf(parameterName) >= 0
    End Function

    Public Overloads Function IndexOf(ByVal parameterName As String) As Integer Implements IDataParameterCollection.IndexOf
        For i As Integer = 0 To Count - 1
            If String.Equals(CType(Me(i), IDataParameter).ParameterName, parameterName) Then Return i
        Next
        Return -1
    End Function

    Public Overloads Sub RemoveAt(ByVal parameterName As String) Implements IDataParameterCollection.RemoveAt
        RemoveAt(IndexOf(parameterName))
    End Sub

End Class
