Namespace Util

    ''' <summary>
    ''' CSV 項目の編集。ToXxx は末尾にカンマを付け、ToEndXxx は行の最後の項目用（カンマなし）。
    ''' Zero は 0 を "0"、Space は 0 を空欄で出す。
    ''' </summary>
    Public Class CSVUtil

        ''' <summary>文字列項目</summary>
        Public Shared Function ToCSV(ByVal value As String) As String
            Return value & ","
        End Function

        ''' <summary>数値項目（0 は "0"）</summary>
        Public Shared Function ToCSVZero(ByVal value As Long) As String
            Return ToEndCSVZero(value) & ","
        End Function

        ''' <summary>数値項目（0 は空欄）</summary>
        Public Shared Function ToCSVSpace(ByVal value As Long) As String
            Return ToEndCSVSpace(value) & ","
        End Function

        ''' <summary>最後の数値項目（0 は "0"）</summary>
        Public Shared Function ToEndCSVZero(ByVal value As Long) As String
            Return value.ToString()
        End Function

        ''' <summary>最後の数値項目（0 は空欄）</summary>
        Public Shared Function ToEndCSVSpace(ByVal value As Long) As String
            Return If(value = 0, "", value.ToString())
        End Function

    End Class

End Namespace
