' Stand-in for the Access OLE DB provider: hands the program's SQL and values to MariaDB through
' MySqlConnector. This file: a reader over the rows already read.

''' <summary>
''' 結果を全件読み込んで保持するデータリーダー。型付きの Get は Convert で変換する
''' (COUNT は MariaDB では BIGINT だが、呼び出し元は GetInt32 で読む)。
''' </summary>
Friend Class BridgeDataReader
    Implements IDataReader

    Private ReadOnly names As String()
    Private ReadOnly types As Type()
    Private ReadOnly typeNames As String()
    Private ReadOnly rows As New List(Of Object())
    Private ReadOnly affected As Integer
    Private index As Integer = -1
    Private closed As Boolean

    ''' <summary>
    ''' Only the first result set is copied. NextResult therefore always returns False, whereas
    ''' OleDbDataReader can move on to further result sets of a batch.
    ''' </summary>
    Friend Sub New(ByVal reader As IDataReader)
        Dim n As Integer = reader.FieldCount
        ReDim names(n - 1), types(n - 1), typeNames(n - 1)
        For i As Integer = 0 To n - 1
            names(i) = reader.GetName(i)
            types(i) = reader.GetFieldType(i)
            typeNames(i) = reader.GetDataTypeName(i)
        Next
        While reader.Read()
            Dim values(n - 1) As Object
            reader.GetValues(values)
            rows.Add(values)
        End While
        affected = reader.RecordsAffected
    End Sub

    Public Function Read() As Boolean Implements IDataReader.Read
        index += 1
        Return index < rows.Count
    End Function

    Public Function NextResult() As Boolean Implements IDataReader.NextResult
        index = rows.Count
        Return False
    End Function

    Public Sub Close() Implements IDataReader.Close
        ' Close and Dispose only set the flag, so Read and the Get methods keep working on the
        ' buffered rows; OleDbDataReader throws once it is closed.
        closed = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        closed = True
    End Sub

    Public ReadOnly Property IsClosed As Boolean Implements IDataReader.IsClosed
        Get
            Return closed
        End Get
    End Property

    Public ReadOnly Property Depth As Integer Implements IDataReader.Depth
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property RecordsAffected As Integer Implements IDataReader.RecordsAffected
        Get
            Return affected
        End Get
    End Property

    Public ReadOnly Property FieldCount As Integer Implements IDataRecord.FieldCount
        Get
            Return names.Length
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal i As Integer) As Object Implements IDataRecord.Item
        Get
            Return GetValue(i)
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal name As String) As Object Implements IDataRecord.Item
        Get
            Return GetValue(GetOrdinal(name))
        End Get
    End Property

    Public Function GetName(ByVal i As Integer) As String Implements IDataRecord.GetName
        Return names(i)
    End Function

    Public Function GetOrdinal(ByVal name As String) As Integer Implements IDataRecord.GetOrdinal
        For i As Integer = 0 To names.Length - 1
            If String.Equals(names(i), name, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Throw New IndexOutOfRangeException(name)
    End Function

    Public Function GetFieldType(ByVal i As Integer) As Type Implements IDataRecord.GetFieldType
        Return types(i)
    End Function

    Public Function GetDataTypeName(ByVal i As Integer) As String Implements IDataRecord.GetDataTypeName
        Return typeNames(i)
    End Function

    Public Function GetValue(ByVal i As Integer) As Object Implements IDataRecord.GetValue
        If index < 0 OrElse index >= rows.Count Then Throw New InvalidOperationException("No current row.")
        Return rows(index)(i)
    End Function

    Public Function GetValues(ByVal values() As Object) As Integer Implements IDataRecord.GetValues
        Dim n As Integer = Math.Min(values.Length, names.Length)
        For i As Integer = 0 To n - 1
            values(i) = GetValue(i)
        Next
        Return n
    End Function

    Public Function IsDBNull(ByVal i As Integer) As Boolean Implements IDataRecord.IsDBNull
        Return TypeOf GetValue(i) Is DBNull
    End Function

    Public Function GetBoolean(ByVal i As Integer) As Boolean Implements IDataRecord.GetBoolean
        Return Convert.ToBoolean(GetValue(i))
    End Function

    Public Function GetByte(ByVal i As Integer) As Byte Implements IDataRecord.GetByte
        Return Convert.ToByte(GetValue(i))
    End Function

    Public Function GetChar(ByVal i As Integer) As Char Implements IDataRecord.GetChar
        Return Convert.ToChar(GetValue(i))
    End Function

    Public Function GetInt16(ByVal i As Integer) As Short Implements IDataRecord.GetInt16
        Return Convert.ToInt16(GetValue(i))
    End Function

    Public Function GetInt32(ByVal i As Integer) As Integer Implements IDataRecord.GetInt32
        Return Convert.ToInt32(GetValue(i))
    End Function

    Public Function GetInt64(ByVal i As Integer) As Long Implements IDataRecord.GetInt64
        Return Convert.ToInt64(GetValue(i))
    End Function

    Public Function GetFloat(ByVal i As Integer) As Single Implements IDataRecord.GetFloat
        Return Convert.ToSingle(GetValue(i))
    End Function

    Public Function GetDouble(ByVal i As Integer) As Double Implements IDataRecord.GetDouble
        Return Convert.ToDouble(GetValue(i))
    End Function

    Public Function GetDecimal(ByVal i As Integer) As Decimal Implements IDataRecord.GetDecimal
        Return Convert.ToDecimal(GetValue(i))
    End Function

    Public Function GetDateTime(ByVal i As Integer) As Date Implements IDataRecord.GetDateTime
        Return Convert.ToDateTime(GetValue(i))
    End Function

    Public Function GetString(ByVal i As Integer) As String Implements IDataRecord.GetString
        Return Convert.ToString(GetValue(i))
    End Function

    Public Function GetGuid(ByVal i As Integer) As Guid Implements IDataRecord.GetGuid
        Return CType(GetValue(i), Guid)
    End Function

    Public Function GetBytes(ByVal i As Integer, ByVal fieldOffset As Long, ByVal buffer() As Byte, ByVal bufferoffset As Integer, ByVal length As Integer) As Long Implements IDataRecord.GetBytes
        ' GetBytes, GetChars, GetData and GetSchemaTable all throw NotSupportedException here,
        ' though OleDbDataReader implements them.
        Throw New NotSupportedException()
    End Function

    Public Function GetChars(ByVal i As Integer, ByVal fieldoffset As Long, ByVal buffer() As Char, ByVal bufferoffset As Integer, ByVal length As Integer) As Long Implements IDataRecord.GetChars
        Throw New NotSupportedException()
    End Function

    Public Function GetData(ByVal i As Integer) As IDataReader Implements IDataRecord.GetData
        Throw New NotSupportedException()
    End Function

    Public Function GetSchemaTable() As DataTable Implements IDataReader.GetSchemaTable
        Throw New NotSupportedException()
    End Function

End Class
