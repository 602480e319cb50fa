' Stand-in for the Access OLE DB provider: hands the program's SQL and values to MariaDB through
' MySqlConnector. This file: rewrites only the Access (Jet) constructs of the given SQL that
' MariaDB rejects or reads otherwise; everything else passes unchanged.
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' Access の SQL を MariaDB 向けに書き換える。対象は 005/006 の SQL が使う次の書き方だけ:
''' ・「?WHERE」のように ? の直後に語が続く(InvoiceSevenSOCreationInfoDAO.vb:412-413)
''' ・列 + '文字列' の文字列連結 → CONCAT(InvoiceSevenInfoDAO.vb:253-254)
''' ・FROM 一覧で「T AS X, U AS Y, X INNER|LEFT JOIN Y ON (...)」と別名で結合する形 → 通常の JOIN の連なり
'''   (005 の 8 つ・ClaimYearDAO の 14 の SQL。例 BenefitCreationInfoDAO.vb:178-185, ClaimYearDAO.vb:1498-1504)
''' ・別名の無い導出表「FROM ( ... UNION ALL ... )」→ 別名を付ける(ClaimYearDAO.vb:2224-2235)
''' 位置指定の ? の順序は変えない。
''' </summary>
Friend Module AccessSql

    Private Const Opts As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
    Private ReadOnly Literal As New Regex("'(?:[^']|'')*'")
    Private ReadOnly Masked As New Regex(ChrW(1) & "(\d+)" & ChrW(1))
    Private ReadOnly FromWord As New Regex("\bFROM\b", Opts)
    Private ReadOnly ListEnd As New Regex("\G(?<!\w)(WHERE|GROUP\s+BY|ORDER\s+BY|UNION)\b", Opts)
    Private ReadOnly Declared As New Regex("^(?<src>.+)\s+AS\s+(?<alias>\w+)$", Opts)
    Private ReadOnly AliasJoin As New Regex("^(?<left>\w+)\s+(?<kind>INNER|LEFT)\s+JOIN\s+(?<right>\w+)\s+ON\b(?<cond>.*)$", Opts)
    Private ReadOnly Bare As New Regex("^\((?>[^()]+|\((?<d>)|\)(?<-d>))*(?(d)(?!))\)$", Opts)

    ''' <summary>SQL を書き換える(文字列リテラルの中には触れない)</summary>
    Friend Function Translate(ByVal sql As String) As String
        If String.IsNullOrEmpty(sql) Then Return sql
        Dim literals As New List(Of String)
        Dim s As String = Literal.Replace(sql, Function(m)
                                                   literals.Add(m.Value)
                                                   Return ChrW(1) & (literals.Count - 1) & ChrW(1)
                                               End Function)
        s = Regex.Replace(s, "\?(?=\w)", "? ")
        ' Only a column or dotted name followed by + and a string literal becomes CONCAT. A
        ' literal on the left, or two columns joined by +, stays as +, which MariaDB evaluates as
        ' numeric addition, whereas Access concatenates text with +.
        s = Regex.Replace(s, "([\w.]+)\s*\+\s*(" & ChrW(1) & "\d+" & ChrW(1) & ")", "CONCAT($1, $2)")
        s = FixFromLists(s)
        Return Masked.Replace(s, Function(m) literals(CInt(m.Groups(1).Value)))
    End Function

    ''' <summary>FROM 一覧を後ろ(内側の副問合せ)から順に直す</summary>
    Private Function FixFromLists(ByVal s As String) As String
        Dim froms As MatchCollection = FromWord.Matches(s)
        For k As Integer = froms.Count - 1 To 0 Step -1
            Dim start As Integer = froms(k).Index + froms(k).Length
            Dim items As New List(Of String)
            Dim depth As Integer = 0, itemStart As Integer = start, i As Integer = start
            While i < s.Length
                Dim c As Char = s(i)
                If c = "("c Then depth += 1
                If c = ")"c Then depth -= 1
                If depth < 0 OrElse (depth = 0 AndAlso ListEnd.IsMatch(s, i)) Then Exit While
                If depth = 0 AndAlso c = ","c Then
                    items.Add(s.Substring(itemStart, i - itemStart).Trim())
                    itemStart = i + 1
                End If
                i += 1
            End While
            items.Add(s.Substring(itemStart, i - itemStart).Trim())
            Dim list As String = RewriteList(items)
            If list IsNot Nothing Then s = s.Substring(0, start) & " " & list & " " & s.Substring(i)
        Next
        Return s
    End Function

    ''' <summary>
    ''' 一覧の項目を直す。別名同士の結合があれば、最初の結合の左の表から書かれた順に
    ''' 「INNER|LEFT JOIN 表 ON 条件」をつなぐ(INNER は右がつながっていれば左をつなぐ)。
    ''' 両方が既につながった INNER 結合の条件は、後からつながった側の ON に AND で加える
    ''' (BenefitCreationInfoDAO.vb:211-218,242-249)。結合に現れない項目は後ろにカンマで残す。
    ''' 別名の無い導出表には別名を付ける。変更しない(できない)ときは Nothing。
    ''' </summary>
    Private Function RewriteList(ByVal items As List(Of String)) As String
        Dim decls As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each it As String In items
            Dim m As Match = Declared.Match(it)
            If m.Success Then decls(m.Groups("alias").Value) = it
        Next
        Dim joins As New List(Of Match)
        For Each it As String In items
            Dim m As Match = AliasJoin.Match(it)
            If m.Success AndAlso decls.ContainsKey(m.Groups("left").Value) AndAlso decls.ContainsKey(m.Groups("right").Value) Then joins.Add(m)
        Next
        If joins.Count = 0 AndAlso Not items.Exists(Function(it) Bare.IsMatch(it)) Then Return Nothing

        Dim pieces As New List(Of String)
        Dim joined As New List(Of String)   ' pieces(i) が結合に加えた別名
        If joins.Count > 0 Then
            joined.Add(joins(0).Groups("left").Value.ToUpperInvariant())
            pieces.Add(decls(joined(0)))
        End If
        For Each j As Match In joins
            Dim a As String = j.Groups("left").Value.ToUpperInvariant(), b As String = j.Groups("right").Value.ToUpperInvariant()
            Dim inner As Boolean = j.Groups("kind").Value.ToUpperInvariant() = "INNER"
            Dim ia As Integer = joined.IndexOf(a), ib As Integer = joined.IndexOf(b)
            Dim cond As String = j.Groups("cond").Value
            If ia >= 0 AndAlso ib < 0 Then
                pieces.Add(j.Groups("kind").Value & " JOIN " & decls(b) & " ON" & cond)
                joined.Add(b)
            ElseIf ib >= 0 AndAlso ia < 0 AndAlso inner Then
                pieces.Add("INNER JOIN " & decls(a) & " ON" & cond)
                joined.Add(a)
            ElseIf ia >= 0 AndAlso ib >= 0 AndAlso inner Then
                pieces(Math.Max(ia, ib)) &= " AND (" & cond & ")"
            Else
                Return Nothing
            End If
        Next

        Dim sb As New StringBuilder(String.Join(" ", pieces))
        Dim derived As Integer = 0
        For Each it As String In items
            If joins.Exists(Function(j) j.Value = it) Then Continue For
            Dim m As Match = Declared.Match(it)
            If m.Success AndAlso joined.Contains(m.Groups("alias").Value.ToUpperInvariant()) Then Continue For
            If sb.Length > 0 Then sb.Append(", ")
            sb.Append(it)
            If Bare.IsMatch(it) Then
                derived += 1
                ' MariaDB rejects a derived table without an alias, which Access accepts. Each
                ' bare parenthesised item here gets DERIVED1, DERIVED2 and so on, numbered within
                ' this FROM list only.
                sb.Append(" AS DERIVED" & derived)
            End If
        Next
        Return sb.ToString()
    End Function

End Module
