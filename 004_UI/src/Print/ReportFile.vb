Imports System.IO
Imports System.Text

Namespace UI.Print

    ''' <summary>
    ''' 帳票ファイル（プログラムのフォルダの Report\ にある帳票様式 *.xml と帳票データ *.csv）の読み書き。
    ''' 帳票データは1行1レコードで、1列目が "H" なら頁の項目、それ以外は同じ id の表の行。
    ''' </summary>
    Friend NotInheritable Class ReportFile

        ''' <summary>
        ''' Only shared members are used; the private constructor blocks instances.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>Report\ のファイルのパス</summary>
        Friend Shared Function GetPath(ByVal fileName As String) As String
            ' Files are located relative to the program's startup folder. For example,
            ' "Detail.csv" resolves to Report\Detail.csv there.
            Return Path.Combine(Application.StartupPath, "Report", fileName)
        End Function

        ''' <summary>呼び出し元の "\" 区切りのパスをこの OS の区切りにする</summary>
        Friend Shared Function LocalPath(ByVal filePath As String) As String
            Return filePath.Replace("\"c, Path.DirectorySeparatorChar)
        End Function

        ''' <summary>帳票データを書く（行が無ければファイルを消す）</summary>
        Friend Shared Sub WriteData(ByVal fileName As String, ByVal lines As IList)
            Dim filePath As String = GetPath(fileName)
            ' An empty list removes the file. File.Delete does not throw when the file is already
            ' absent, so "no file" is how callers read "no data".
            If lines.Count = 0 Then
                File.Delete(filePath)
                Return
            End If
            ' Creates the Report folder when it does not exist yet.
            Directory.CreateDirectory(Path.GetDirectoryName(filePath))
            Dim text As New StringBuilder
            For Each line As String In lines
                text.Append(line).Append(vbCrLf)
            Next
            ' Written as UTF-8 without a BOM, so the first cell of a header line reads as exactly
            ' "H".
            File.WriteAllText(filePath, text.ToString(), New UTF8Encoding(False))
        End Sub

        ''' <summary>値を CSV の1行にする（改行は空白にし、カンマ・引用符を含む値は引用符で囲む）</summary>
        Friend Shared Function ToLine(ByVal ParamArray values As String()) As String
            Dim cells As New List(Of String)
            For Each value As String In values
                ' Line breaks become spaces, so each record stays on one physical line for
                ' File.ReadAllLines.
                value = If(value, "").Replace(vbCrLf, " ").Replace(ControlChars.Cr, " "c).Replace(ControlChars.Lf, " "c)
                ' Example: the value a,b is written as "a,b" with quotes, and He said "x" is
                ' written as "He said ""x""". Values without commas or quotes are written as they
                ' are.
                If value.IndexOfAny(New Char() {","c, """"c}) >= 0 Then
                    value = """" & value.Replace("""", """""") & """"
                End If
                cells.Add(value)
            Next
            Return String.Join(",", cells)
        End Function

        ''' <summary>CSV の1行を値に分ける</summary>
        Friend Shared Function SplitLine(ByVal line As String) As String()
            Dim cells As New List(Of String)
            Dim cell As New StringBuilder
            Dim quoted As Boolean = False
            Dim i As Integer = 0
            While i < line.Length
                Dim c As Char = line(i)
                If quoted Then
                    ' Inside quotes, a doubled quote stands for one quote character.
                    If c = """"c AndAlso i + 1 < line.Length AndAlso line(i + 1) = """"c Then
                        cell.Append(c)
                        i += 1
                    ElseIf c = """"c Then
                        quoted = False
                    Else
                        cell.Append(c)
                    End If
                ElseIf c = """"c Then
                    quoted = True
                ElseIf c = ","c Then
                    cells.Add(cell.ToString())
                    cell.Length = 0
                Else
                    cell.Append(c)
                End If
                i += 1
            End While
            ' The last cell is added after the loop. An empty line therefore gives one empty cell,
            ' and n commas give n+1 cells.
            cells.Add(cell.ToString())
            Return cells.ToArray()
        End Function

        ''' <summary>数値のカンマ編集</summary>
        Friend Shared Function ToNumber(ByVal value As Long) As String
            Return Global.Util.StringConverter.ToCommaEditZeroToZero(value)
        End Function

        ''' <summary>単位数単価（×100 で持つ値）を "10.00" の形にする</summary>
        Friend Shared Function ToUnitPrice(ByVal unitPrice As Long) As String
            ' The value is held ×100. For example, 1090 gives "10.90", and 5 gives "0.05" because
            ' "#0.00" keeps the leading zero.
            Return (unitPrice / 100.0).ToString("#0.00")
        End Function

        ''' <summary>事業所の介護支援専門員名（無ければ ""）</summary>
        Friend Shared Function GetCareManagerName(ByVal office As Business.Ledger.MOffice.TO.Office, ByVal careManagerNo As String) As String
            If office Is Nothing Then Return ""
            For Each careManager As Business.Ledger.MOffice.TO.CareManager In office.GetCareManagers()
                ' The first care manager with an exactly matching number wins.
                If careManager.GetCareManagerNo().Equals(careManagerNo) Then
                    Return careManager.GetCareManagerName()
                End If
            Next
            Return ""
        End Function

    End Class

End Namespace
