Namespace DAO

    ''' <summary>
    ''' データベース値の変換（DBNull を扱う）。
    ''' </summary>
    Public Class DBUtil

        ''' <summary>
        ''' Nothing and DBNull are treated alike, so every converter below gives the same default
        ''' for both.
        ''' </summary>
        Private Shared Function IsNull(ByVal value As Object) As Boolean
            Return value Is Nothing OrElse Convert.IsDBNull(value)
        End Function

        ''' <summary>文字列に変換する（DBNull は ""）。</summary>
        Public Shared Function ToStr(ByVal value As Object) As String
            If IsNull(value) Then Return ""
            Return value.ToString()
        End Function

        ''' <summary>Integer に変換する（DBNull は 0）。</summary>
        Public Shared Function ToInt(ByVal value As Object) As Integer
            If IsNull(value) Then Return 0
            ' A non-null value goes through CInt. A numeric string such as "12" converts, and 2.5
            ' rounds to 2. A non-numeric value throws.
            Return CInt(value)
        End Function

        ''' <summary>Long に変換する（DBNull は 0）。</summary>
        Public Shared Function ToLng(ByVal value As Object) As Long
            If IsNull(value) Then Return 0
            Return CLng(value)
        End Function

        ''' <summary>Short に変換する（DBNull は 0）。</summary>
        Public Shared Function ToShort(ByVal value As Object) As Short
            If IsNull(value) Then Return 0
            ' A value outside the Short range, such as 40000, throws OverflowException instead of
            ' being truncated.
            Return CShort(value)
        End Function

        ''' <summary>パラメータ値に変換する（Nothing・空文字は DBNull）。</summary>
        Public Shared Function ToObj(ByVal value As Object) As Object
            ' Empty strings become DBNull so that blank inputs are stored as NULL. A string of
            ' spaces is not empty and passes through unchanged.
            If IsNull(value) OrElse (TypeOf value Is String AndAlso CStr(value).Length = 0) Then Return DBNull.Value
            Return value
        End Function

    End Class

End Namespace
