Namespace Util

    ''' <summary>
    ''' 画面表示用の文字列変換。
    ''' </summary>
    Public Class StringConverter

        ''' <summary>数値をカンマ編集する（0 は "0"）。例 1234 → "1,234"。</summary>
        Public Shared Function ToCommaEditZeroToZero(ByVal value As Long) As String
            ' The group separator comes from the current culture. Negative values keep the sign,
            ' for example -1234 → "-1,234".
            Return value.ToString("#,0")
        End Function

        ''' <summary>True なら "○"、False なら ""。</summary>
        Public Shared Function ToCircle(ByVal value As Boolean) As String
            ' False gives an empty string, so a cell shows nothing rather than a mark.
            Return If(value, "○", "")
        End Function

        ''' <summary>文字列を置換する（Nothing は ""）。</summary>
        Public Shared Function Replace(ByVal value As String, ByVal oldValue As String, ByVal newValue As String) As String
            ' A Nothing value short-circuits to "" before Replace is called.
            If value Is Nothing Then Return ""
            Return value.Replace(oldValue, newValue)
        End Function

    End Class

End Namespace
