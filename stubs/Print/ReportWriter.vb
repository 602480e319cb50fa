' Stand-in for the report engine and the printer (a device, not part of the program): what would be
' printed is written as a UTF-8 text file into the folder named by the appSetting "PrintFolder"
' (a relative path resolves against the program's folder; the environment variable
' CAREBILLING_PRINT overrides the setting), one file per printed document.
Imports System.Configuration
Imports System.IO
Imports System.Text

''' <summary>
''' 帳票出力（代替）。NewPage で頁を始め、AddField で項目を、AddTable／AddRow で表を書き、
''' Print で一つの文書として出力先フォルダのファイルに書き出す。
''' </summary>
Public Class ReportWriter

    Private Shared sequence As Integer = 0
    Private Shared ReadOnly lockObject As New Object

    Private ReadOnly kind As String
    Private ReadOnly user As String
    Private ReadOnly body As New StringBuilder
    Private pageCount As Integer = 0

    ''' <summary>
    ''' 文書を始める。
    ''' </summary>
    ''' <param name="kind">帳票の種類（ファイル名に使う）</param>
    ''' <param name="user">利用者（被保険者番号など、ファイル名に使う）</param>
    Public Sub New(ByVal kind As String, ByVal user As String)
        Me.kind = kind
        Me.user = user
    End Sub

    ''' <summary>頁を始める。</summary>
    Public Sub NewPage(ByVal title As String)
        pageCount += 1
        body.AppendLine().AppendLine("=== " & pageCount & ": " & title & " ===")
    End Sub

    ''' <summary>項目（見出し: 値）を書く。</summary>
    Public Sub AddField(ByVal caption As String, ByVal value As String)
        body.AppendLine(caption & ": " & value)
    End Sub

    ''' <summary>表を始める（列見出しをタブ区切りで書く）。</summary>
    Public Sub AddTable(ByVal caption As String, ByVal ParamArray columns As String())
        body.AppendLine().AppendLine("[" & caption & "]").AppendLine(String.Join(vbTab, columns))
    End Sub

    ''' <summary>表の行をタブ区切りで書く。</summary>
    Public Sub AddRow(ByVal ParamArray values As String())
        body.AppendLine(String.Join(vbTab, values))
    End Sub

    ''' <summary>
    ''' 文書を出力する。
    ''' </summary>
    ''' <param name="preview">プレビューならTrue、印刷ならFalse</param>
    ''' <param name="copies">部数</param>
    ''' <returns>書き出したファイルのパス</returns>
    Public Function Print(ByVal preview As Boolean, ByVal copies As Integer) As String
        Dim text As New StringBuilder
        text.AppendLine("帳票: " & kind)
        text.AppendLine("利用者: " & user)
        text.AppendLine("出力: " & If(preview, "プレビュー", "印刷") & " " & copies & "部")
        text.AppendLine("日時: " & Now.ToString("yyyy/MM/dd HH:mm:ss"))
        text.AppendLine("頁数: " & pageCount)
        text.Append(body.ToString())

        Dim folder As String = GetPrintFolder()
        Directory.CreateDirectory(folder)
        Dim name As String = kind & "_" & user
        For Each c As Char In Path.GetInvalidFileNameChars()
            name = name.Replace(c, "_"c)
        Next
        SyncLock lockObject
            Dim filePath As String
            Do
                sequence += 1
                filePath = Path.Combine(folder, name & "_" & Now.ToString("yyyyMMddHHmmssfff") & "_" & sequence.ToString("0000") & ".txt")
            Loop While File.Exists(filePath)
            File.WriteAllText(filePath, text.ToString(), New UTF8Encoding(False))
            Return filePath
        End SyncLock
    End Function

    ''' <summary>
    ''' 出力先フォルダ（CAREBILLING_PRINT、無ければ appSetting "PrintFolder"、無ければ "print"）。
    ''' 相対パスはプログラムのフォルダから。
    ''' </summary>
    Public Shared Function GetPrintFolder() As String
        Dim folder As String = Environment.GetEnvironmentVariable("CAREBILLING_PRINT")
        If String.IsNullOrEmpty(folder) Then folder = ConfigurationManager.AppSettings("PrintFolder")
        If String.IsNullOrEmpty(folder) Then folder = "print"
        Return Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, folder))
    End Function

End Class
