Imports System.IO

Namespace UI.Print

    ''' <summary>
    ''' 帳票ファイルの結合と印刷。帳票様式（*.xml）と帳票データ（*.csv）を一つの帳票ファイル
    ''' （例 Report\InvoiceSevenSO.xml）にまとめ、帳票ファイルの請求書ごとに一文書として帳票出力に渡す。
    ''' 帳票ファイル: &lt;capsule&gt; に帳票様式の &lt;report&gt; を順に持ち、結合１回ごとに &lt;entry&gt; を加える。
    ''' &lt;entry&gt; の &lt;data style="n"&gt; は n 番目（0から）の帳票様式で出す帳票データの行（&lt;line&gt;）。
    ''' </summary>
    Public Class PrintFileUnite

        '印刷を指示した画面
        Private ReadOnly owner As Form

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <param name="owner">印刷を指示した画面</param>
        Public Sub New(ByVal owner As Form)
            Me.owner = owner
        End Sub

        ''' <summary>
        ''' 帳票ファイルを（プレビューせずに）１部印刷し、終了のメッセージを表示する。
        ''' </summary>
        ''' <param name="msgCode">印刷後に表示するメッセージID</param>
        ''' <param name="reportPath">帳票ファイル</param>
        Public Sub DoPrintXcp(ByVal msgCode As String, ByVal reportPath As String)
            ' Prints one copy without preview. The message appears after PrintReport returns.
            PrintReport(reportPath, 1, False)
            MessageBoxViewer.ShowDialog(msgCode)
        End Sub

        ''' <summary>
        ''' 帳票様式と帳票データから帳票ファイルを新しく作る。
        ''' </summary>
        ''' <param name="dataPaths">帳票データのパス（"|"区切り、帳票様式と同じ順。空の欄は無し）</param>
        ''' <param name="stylePaths">帳票様式のパス（"|"区切り）</param>
        ''' <param name="reportPath">作る帳票ファイル</param>
        Public Shared Sub ReportCapsule(ByVal dataPaths As String, ByVal stylePaths As String, ByVal reportPath As String)
            ' The order of stylePaths fixes the index of each report element. data style="n" in
            ' every entry refers to the n-th path given here.
            Dim capsule As New XElement("capsule")
            For Each stylePath As String In stylePaths.Split("|"c)
                capsule.Add(Load(stylePath))
            Next
            ' The new file starts with exactly one entry, built from dataPaths.
            capsule.Add(CreateEntry(dataPaths))
            ' File.Create truncates, so any existing report file at this path is replaced.
            Save(capsule, reportPath)
        End Sub

        ''' <summary>
        ''' 帳票ファイルに帳票データを加える（帳票様式は作ったときのもの）。
        ''' </summary>
        ''' <param name="dataPaths">帳票データのパス（"|"区切り、帳票様式と同じ順）</param>
        ''' <param name="reportPath">帳票ファイル</param>
        Public Shared Sub ReportCapsule_Append(ByVal dataPaths As String, ByVal reportPath As String)
            ' The styles are not reloaded. dataPaths must list data files in the same style order
            ' used when the file was created.
            Dim capsule As XElement = Load(reportPath)
            ' Appended after earlier entries, so printing goes in the order the entries were
            ' combined.
            capsule.Add(CreateEntry(dataPaths))
            Save(capsule, reportPath)
        End Sub

        ''' <summary>
        ''' 帳票ファイルを出力する。
        ''' </summary>
        ''' <param name="reportPath">帳票ファイル</param>
        ''' <param name="n">部数</param>
        ''' <param name="s">出力先（"1"：プレビュー、それ以外：印刷）</param>
        Public Shared Sub DoReportPrintXcp(ByVal reportPath As String, ByVal n As Integer, ByVal s As String)
            ' Only the exact string "1" previews. Any other value, including Nothing, prints.
            PrintReport(reportPath, n, "1".Equals(s))
        End Sub

        ''' <summary>
        ''' 帳票データのファイルを読み、結合１回分の &lt;entry&gt; を作る。
        ''' </summary>
        Private Shared Function CreateEntry(ByVal dataPaths As String) As XElement
            Dim entry As New XElement("entry")
            ' A Nothing argument gives one empty slot, so the entry has no data. Empty slots are
            ' skipped, but the index still advances. For example, "a.csv||c.csv" yields style 0
            ' and style 2.
            Dim paths As String() = If(dataPaths, "").Split("|"c)
            For i As Integer = 0 To paths.Length - 1
                If paths(i).Length > 0 Then
                    Dim data As New XElement("data", New XAttribute("style", i))
                    ' Lines are copied into the XML now, so a later rewrite of the CSV leaves this
                    ' entry as it was. Each listed file must exist, because File.ReadAllLines
                    ' throws on a missing file. For example, Detail.csv is deleted when there are
                    ' no continuation pages.
                    For Each line As String In File.ReadAllLines(ReportFile.LocalPath(paths(i)))
                        data.Add(New XElement("line", line))
                    Next
                    entry.Add(data)
                End If
            Next
            Return entry
        End Function

        ''' <summary>
        ''' 帳票ファイルの &lt;entry&gt; ごとに、帳票様式に従って頁（項目と表）を作り帳票出力に渡す。
        ''' 利用者は最初の頁の、帳票様式の user 属性の項目。
        ''' </summary>
        Private Shared Sub PrintReport(ByVal reportPath As String, ByVal copies As Integer, ByVal preview As Boolean)
            Dim capsule As XElement = Load(reportPath)
            Dim styles As List(Of XElement) = capsule.Elements("report").ToList()
            Dim kind As String = Path.GetFileNameWithoutExtension(ReportFile.LocalPath(reportPath))

            ' Each entry becomes one document, collecting pages across all of its data blocks.
            For Each entry As XElement In capsule.Elements("entry")
                Dim writer As PrintEngine.ReportWriter = Nothing
                For Each data As XElement In entry.Elements("data")
                    Dim style As XElement = styles(CInt(data.Attribute("style").Value))
                    Dim fields As List(Of XElement) = style.Element("header").Elements("field").ToList()
                    Dim tableId As String = Nothing
                    For Each line As XElement In data.Elements("line")
                        Dim values As String() = ReportFile.SplitLine(line.Value)
                        If values(0) = "H" Then
                            ' The writer is created on the entry's first H line. The user value is
                            ' therefore taken from that first page only.
                            If writer Is Nothing Then
                                writer = New PrintEngine.ReportWriter(kind, GetUserValue(style, fields, values))
                            End If
                            ' Each H line starts a page. Header values fill fields by position,
                            ' and fields with no value get "".
                            writer.NewPage(style.Attribute("title").Value)
                            For i As Integer = 0 To fields.Count - 1
                                writer.AddField(fields(i).Attribute("caption").Value, If(i + 1 < values.Length, values(i + 1), ""))
                            Next
                            ' Cleared so the first row after a new header opens a fresh table,
                            ' even if it has the same id as the previous page.
                            tableId = Nothing
                        Else
                            ' Consecutive rows with the same id share one table. The id must name
                            ' a table in the style, and a row can only be added after an H line
                            ' has created the writer.
                            If values(0) <> tableId Then
                                Dim table As XElement = style.Elements("table").First(Function(t) t.Attribute("id").Value = values(0))
                                writer.AddTable(table.Attribute("caption").Value, table.Elements("column").Select(Function(c) c.Attribute("caption").Value).ToArray())
                                tableId = values(0)
                            End If
                            ' The id cell is dropped; the remaining cells fill the columns in
                            ' order.
                            writer.AddRow(values.Skip(1).ToArray())
                        End If
                    Next
                Next
                ' An entry with no H lines creates no writer and prints nothing.
                If writer IsNot Nothing Then
                    writer.Print(preview, copies)
                End If
            Next
        End Sub

        ''' <summary>XML ファイルを読む</summary>
        Private Shared Function Load(ByVal xmlPath As String) As XElement
            Using stream As FileStream = File.OpenRead(ReportFile.LocalPath(xmlPath))
                Return XElement.Load(stream)
            End Using
        End Function

        ''' <summary>XML ファイルに書く</summary>
        Private Shared Sub Save(ByVal element As XElement, ByVal xmlPath As String)
            Using stream As FileStream = File.Create(ReportFile.LocalPath(xmlPath))
                element.Save(stream)
            End Using
        End Sub

        ''' <summary>
        ''' 頁の項目のうち、帳票様式の user 属性で名指しされた項目の値
        ''' </summary>
        Private Shared Function GetUserValue(ByVal style As XElement, ByVal fields As List(Of XElement), ByVal values As String()) As String
            ' The user attribute names a header field caption. When no field matches it, or the H
            ' line is too short, the result is "".
            Dim userCaption As String = CStr(style.Attribute("user"))
            For i As Integer = 0 To fields.Count - 1
                If fields(i).Attribute("caption").Value = userCaption AndAlso i + 1 < values.Length Then
                    Return values(i + 1)
                End If
            Next
            Return ""
        End Function

    End Class

End Namespace
