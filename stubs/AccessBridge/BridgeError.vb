' Stand-in for the Access OLE DB provider: hands the program's SQL and values to MariaDB through
' MySqlConnector. This file: turns MySqlException into the caller's own OleDbException.
Imports System.Reflection
Imports MySqlConnector

''' <summary>
''' MySqlException を、呼び出し元アセンブリが自分で持つ System.Data.OleDb.OleDbException に置き換える。
''' DAO の「Catch ex As OleDbException」がそのまま働くようにするため。
''' </summary>
Friend Module BridgeError

    ''' <summary>action を実行し、MySqlException なら呼び出し元の OleDbException を投げる(無ければそのまま)</summary>
    Friend Sub Run(ByVal action As Action)
        Try
            action()
        Catch ex As MySqlException
            Dim mapped As Exception = ForCaller(ex)
            If mapped Is ex Then Throw
            Throw mapped
        End Try
    End Sub

    ''' <summary>Run の値を返す版</summary>
    Friend Function Eval(Of T)(ByVal func As Func(Of T)) As T
        Dim result As T
        Run(Sub() result = func())
        Return result
    End Function

    ''' <summary>
    ''' スタックを遡り、このブリッジと MySqlConnector とフレームワークの System.Data(同名の型を持つ)以外で
    ''' 型 System.Data.OleDb.OleDbException を定義する最初のアセンブリの例外を (message, inner) で作る。
    ''' </summary>
    Private Function ForCaller(ByVal ex As MySqlException) As Exception
        Dim own As Assembly = GetType(BridgeError).Assembly
        Dim driver As Assembly = GetType(MySqlException).Assembly
        Dim framework As Assembly = GetType(DataTable).Assembly
        For Each frame As StackFrame In New StackTrace().GetFrames()
            Dim method As MethodBase = frame.GetMethod()
            If method Is Nothing OrElse method.DeclaringType Is Nothing Then Continue For
            Dim asm As Assembly = method.DeclaringType.Assembly
            If asm Is own OrElse asm Is driver OrElse asm Is framework Then Continue For
            Dim t As Type = asm.GetType("System.Data.OleDb.OleDbException", False)
            If t IsNot Nothing Then
                Return CType(Activator.CreateInstance(t, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic,
                                                      Nothing, New Object() {ex.Message, ex}, Nothing), Exception)
            End If
        Next
        Return ex
    End Function

End Module
