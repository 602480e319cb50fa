' Stand-in for the Access OLE DB provider's parameter class: Mono does not implement System.Data.OleDb
' (even New OleDbParameter(...) throws there). Each project compiles its own Friend copy as source,
' which wins over Mono's type of the same name. The AccessBridge hands its Value on to MariaDB.
Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' OLE DB パラメータ（代替）。名前は目印のみで、値は "?" の順に結び付く。
    ''' </summary>
    Friend NotInheritable Class OleDbParameter
        Implements IDbDataParameter

        Private name As String
        Private paramValue As Object

        Public Sub New(ByVal parameterName As String, ByVal value As Object)
            name = parameterName
            paramValue = value
        End Sub

        Public Property ParameterName As String Implements IDataParameter.ParameterName
            Get
                Return name
            End Get
            Set(ByVal value As String)
                name = value
            End Set
        End Property

        Public Property Value As Object Implements IDataParameter.Value
            Get
                Return paramValue
            End Get
            Set(ByVal value As Object)
                paramValue = value
            End Set
        End Property

        Public Property DbType As DbType Implements IDataParameter.DbType
        Public Property Direction As ParameterDirection = ParameterDirection.Input Implements IDataParameter.Direction
        Public ReadOnly Property IsNullable As Boolean Implements IDataParameter.IsNullable
            Get
                Return True
            End Get
        End Property
        Public Property SourceColumn As String Implements IDataParameter.SourceColumn
        Public Property SourceVersion As DataRowVersion = DataRowVersion.Current Implements IDataParameter.SourceVersion
        Public Property Precision As Byte Implements IDbDataParameter.Precision
        Public Property Scale As Byte Implements IDbDataParameter.Scale
        Public Property Size As Integer Implements IDbDataParameter.Size

    End Class

End Namespace
