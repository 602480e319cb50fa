Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace Util

    ''' <summary>
    ''' 和暦と西暦の変換。
    ''' 西暦は "yyyyMM" / "yyyyMMdd"、和暦は "令和06年04月"（年月）・"令和06年04月01日"（年月日）。
    ''' 和暦の読み取りは略号（"R06.04"、"H31/04/30"）や "元年" も受け付ける。
    ''' </summary>
    Public Class DateUtil

        ''' <summary>元号：名称、略号、開始日（新しい順）</summary>
        Private Shared ReadOnly Eras As String(,) = { _
            {"令和", "R", "20190501"}, _
            {"平成", "H", "19890108"}, _
            {"昭和", "S", "19261225"}, _
            {"大正", "T", "19120730"}, _
            {"明治", "M", "18680908"}}

        ''' <summary>
        ''' The groups capture era name or abbreviation, year (元 or 1–2 digits), month and an
        ''' optional day. Separators and the 年/月/日 marks are optional, and IgnoreCase lets "r06.04"
        ''' match.
        ''' </summary>
        Private Shared ReadOnly JapanesePattern As New Regex( _
            "^\s*(明治|大正|昭和|平成|令和|[MTSHR])\s*(元|\d{1,2})\s*[年./\-]?\s*(\d{1,2})\s*[月./\-]?\s*(?:(\d{1,2})\s*日?)?\s*$", _
            RegexOptions.IgnoreCase)

        ''' <summary>
        ''' 西暦年月（"yyyyMM"、日付 "yyyyMMdd" も可）を和暦年月にする。例 "202404" → "令和06年04月"。
        ''' 元号は日付（年月のみなら1日）で決まる："198901" → "昭和64年01月"、"19890108" → "平成01年01月"。
        ''' </summary>
        Public Shared Function ToJapaneseMonth(ByVal value As String) As String
            Dim d As Date
            ' Unparseable input is returned as it is, with Nothing turned into "".
            If Not TryParseDominical(value, d) Then Return If(value, "")
            ' Example: "198901" reads as 1989-01-01, which is before the 平成 start, so the era is
            ' 昭和 and the year is 1989-1926+1 = 64.
            Dim era As Integer = EraIndex(d)
            Return Eras(era, 0) & EraYear(d, era).ToString("00") & "年" & d.ToString("MM") & "月"
        End Function

        ''' <summary>
        ''' 西暦日付 "yyyyMMdd" を和暦日付にする。例 "20240401" → "令和06年04月01日"。
        ''' </summary>
        Public Shared Function ToJapaneseDate(ByVal value As String) As String
            Dim d As Date
            If Not TryParseDominical(value, d) Then Return If(value, "")
            Dim era As Integer = EraIndex(d)
            ' The era year is always padded to two digits, so 元年 prints as "01" rather than "元".
            Return Eras(era, 0) & EraYear(d, era).ToString("00") & "年" & d.ToString("MM") & "月" & d.ToString("dd") & "日"
        End Function

        ''' <summary>
        ''' 日時（Date、"yyyyMMddHHmmss" または日時文字列）を和暦日時にする。例 "令和06年04月01日 13:05:09"。
        ''' </summary>
        Public Shared Function ToJapaneseTime(ByVal value As Object) As String
            Dim d As Date
            ' A Date value is used directly. Anything else is converted to trimmed text, and
            ' DBNull or Nothing become "".
            If TypeOf value Is Date Then
                d = CDate(value)
            Else
                Dim text As String = If(value Is Nothing OrElse Convert.IsDBNull(value), "", value.ToString().Trim())
                ' The compact "yyyyMMddHHmmss" form is tried first; otherwise a general
                ' invariant-culture parse is tried. If both fail, the trimmed text is returned.
                If Not Date.TryParseExact(text, "yyyyMMddHHmmss", CultureInfo.InvariantCulture, DateTimeStyles.None, d) AndAlso _
                   Not Date.TryParse(text, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
                    Return text
                End If
            End If
            ' The date part reuses ToJapaneseDate, and the time is appended in 24-hour form.
            Return ToJapaneseDate(d.ToString("yyyyMMdd")) & " " & d.ToString("HH:mm:ss")
        End Function

        ''' <summary>
        ''' サービス提供年月 "yyyyMM" を略号の和暦年月（6文字）にする。例 "202404" → "R06.04"。
        ''' </summary>
        Public Shared Function ToServiceSubjectYears(ByVal value As Object) As String
            Dim text As String = If(value Is Nothing OrElse Convert.IsDBNull(value), "", value.ToString())
            Dim d As Date
            If Not TryParseDominical(text, d) Then Return text
            Dim era As Integer = EraIndex(d)
            ' Example: "202404" → era 令和 with abbreviation R, year 2024-2019+1 = 6, giving
            ' "R06.04".
            Return Eras(era, 1) & EraYear(d, era).ToString("00") & "." & d.ToString("MM")
        End Function

        ''' <summary>
        ''' 和暦年月（日付も可）を西暦年月 "yyyyMM" にする。例 "令和06年04月" → "202404"。
        ''' Date 値や西暦の "yyyyMM"/"yyyyMMdd" はそのまま年月にする。読めない値・空は ""。
        ''' </summary>
        Public Shared Function ToDominicalMonth(ByVal value As Object) As String
            ' Date values skip parsing entirely.
            If TypeOf value Is Date Then Return CDate(value).ToString("yyyyMM")
            Dim text As String = If(value Is Nothing OrElse Convert.IsDBNull(value), "", value.ToString())
            Dim d As Date
            ' The Japanese form is tried before the Western one. For example, "H31/04/30" gives
            ' 2019-04-30 and so "201904".
            If TryParseJapanese(text, False, d) OrElse TryParseDominical(text, d) Then Return d.ToString("yyyyMM")
            Return ""
        End Function

        ''' <summary>
        ''' 和暦の年月または年月日を西暦日付 "yyyyMMdd" にする。
        ''' 日の無い年月は lastDay が False なら1日、True なら月末日。例 ("令和06年04月", False) → "20240401"。
        ''' </summary>
        Public Shared Function ToDominicalDate(ByVal value As String, ByVal lastDay As Boolean) As String
            Dim d As Date
            ' Only Japanese input is accepted here, so a Western "20240401" gives "". With lastDay
            ' True, "令和06年02月" → 29 February → "20240229".
            If TryParseJapanese(value, lastDay, d) Then Return d.ToString("yyyyMMdd")
            Return ""
        End Function

        ''' <summary>日付の元号（Eras の行番号）。</summary>
        Private Shared Function EraIndex(ByVal d As Date) As Integer
            ' Eras is ordered newest first and its start dates are fixed-width "yyyyMMdd" strings,
            ' so an ordinal comparison finds the first era whose start is not later than d.
            Dim ymd As String = d.ToString("yyyyMMdd")
            For i As Integer = 0 To Eras.GetUpperBound(0)
                If String.CompareOrdinal(ymd, Eras(i, 2)) >= 0 Then Return i
            Next
            ' Dates before the oldest start date fall back to the last row.
            Return Eras.GetUpperBound(0)
        End Function

        ''' <summary>元号の年（元年 = 1）。</summary>
        Private Shared Function EraYear(ByVal d As Date, ByVal era As Integer) As Integer
            ' The era's first calendar year counts as year 1, so 2019 under 令和 gives 1 whatever
            ' the month.
            Return d.Year - CInt(Eras(era, 2).Substring(0, 4)) + 1
        End Function

        ''' <summary>西暦 "yyyyMM" / "yyyyMMdd" を読む（年月のみなら1日）。</summary>
        Private Shared Function TryParseDominical(ByVal value As String, ByRef result As Date) As Boolean
            If value Is Nothing Then Return False
            Dim text As String = value.Trim()
            ' A six-character year-month gets day "01", so "202404" parses as 2024-04-01. Every
            ' other length except 8 is rejected.
            If text.Length = 6 Then text &= "01"
            Return text.Length = 8 AndAlso _
                Date.TryParseExact(text, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, result)
        End Function

        ''' <summary>和暦の年月・年月日を読む。</summary>
        Private Shared Function TryParseJapanese(ByVal value As String, ByVal lastDay As Boolean, ByRef result As Date) As Boolean
            If value Is Nothing Then Return False
            Dim m As Match = JapanesePattern.Match(value)
            If Not m.Success Then Return False
            Dim era As Integer = -1
            For i As Integer = 0 To Eras.GetUpperBound(0)
                ' A name matches by exact kanji, or an abbreviation matches after upper-casing, so
                ' "h" finds 平成. The regex admits only these five, so era always gets a value.
                If m.Groups(1).Value = Eras(i, 0) OrElse m.Groups(1).Value.ToUpperInvariant() = Eras(i, 1) Then era = i
            Next
            Dim eraYear As Integer = If(m.Groups(2).Value = "元", 1, CInt(m.Groups(2).Value))
            ' The year is computed from the era's start year, so "令和06" → 2019+6-1 = 2024.
            Dim year As Integer = CInt(Eras(era, 2).Substring(0, 4)) + eraYear - 1
            Dim month As Integer = CInt(m.Groups(3).Value)
            ' This rejects year "00" and months outside 1–12. It does not check that the date
            ' falls inside the era's own period.
            If eraYear < 1 OrElse month < 1 OrElse month > 12 Then Return False
            Dim day As Integer
            If m.Groups(4).Success Then
                day = CInt(m.Groups(4).Value)
                ' An explicit day must exist in that month. For example, day 30 in February
                ' returns False.
                If day < 1 OrElse day > Date.DaysInMonth(year, month) Then Return False
            Else
                ' With no day given, lastDay picks either the month's last day or the 1st.
                day = If(lastDay, Date.DaysInMonth(year, month), 1)
            End If
            result = New Date(year, month, day)
            Return True
        End Function

    End Class

End Namespace
