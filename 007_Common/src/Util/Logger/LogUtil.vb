Imports System.IO
Imports System.Text

Namespace Util.Logger

    ''' <summary>
    ''' エラーログ出力。フォルダは環境変数 CAREBILLING_LOG、無ければ実行フォルダの log。
    ''' ファイルは error_yyyyMMdd.log（UTF-8、追記）。ログ出力の失敗は無視する。
    ''' </summary>
    Public Class LogUtil

        ''' <summary>
        ''' A shared lock serialises directory creation and appends within the process, so
        ''' concurrent entries do not interleave.
        ''' </summary>
        Private Shared ReadOnly lockObject As New Object()

        ''' <summary>例外と補足メッセージを出力する。</summary>
        Public Shared Sub WriteLog(ByVal ex As Exception, ByVal message As String)
            Write(ex, message)
        End Sub

        ''' <summary>例外と SQL、パラメータを出力する。</summary>
        Public Shared Sub WriteLog(ByVal ex As Exception, ByVal sql As String, ByVal param As Object)
            ' A Nothing param logs an empty parameter line. Otherwise the value's ToString output
            ' is written.
            Write(ex, "SQL: " & sql & Environment.NewLine & "パラメータ: " & If(param Is Nothing, "", param.ToString()))
        End Sub

        Private Shared Sub Write(ByVal ex As Exception, ByVal message As String)
            Try
                Dim folder As String = Environment.GetEnvironmentVariable("CAREBILLING_LOG")
                ' An empty environment variable counts as unset, and the log folder falls back to
                ' a "log" folder under the application base directory.
                If String.IsNullOrEmpty(folder) Then folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "log")
                ' Each entry is a timestamp line, the message line if there is one, and the
                ' exception text, followed by a blank line that separates entries.
                Dim text As String = Now.ToString("yyyy/MM/dd HH:mm:ss") & Environment.NewLine & _
                    If(String.IsNullOrEmpty(message), "", message & Environment.NewLine) & _
                    If(ex Is Nothing, "", ex.ToString() & Environment.NewLine) & Environment.NewLine
                SyncLock lockObject
                    Directory.CreateDirectory(folder)
                    ' The file name uses the date at the moment of writing, so entries go into one
                    ' file per day.
                    File.AppendAllText(Path.Combine(folder, "error_" & Now.ToString("yyyyMMdd") & ".log"), text, Encoding.UTF8)
                End SyncLock
            Catch
            End Try
        End Sub

    End Class

End Namespace
