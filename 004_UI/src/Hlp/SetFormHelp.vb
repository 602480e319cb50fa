Imports System.IO

Namespace UI.Hlp

    ''' <summary>
    ''' 画面のマニュアル。マニュアルは実行ファイルのフォルダの Manual に「画面のクラス名.拡張子」で置く
    ''' （例 Manual\BenefitUserListControl.pdf）。
    ''' </summary>
    Public NotInheritable Class SetFormHelp

        ''' <summary>
        ''' This is the caption used on every message box in this class.
        ''' </summary>
        Private Const Title As String = "簡易入力ソフト"

        Private Sub New()
        End Sub

        ''' <summary>マニュアルのフォルダ</summary>
        Private Shared ReadOnly Property ManualFolder As String
            Get
                ' Application.StartupPath is the executable's folder, so the Manual folder moves
                ' with the installed program.
                Return Path.Combine(Application.StartupPath, "Manual")
            End Get
        End Property

        ''' <summary>
        ''' 画面のヘルプを設定する。F1 でその画面のマニュアルを開き、ヘルプメニューのツールチップにマニュアルの場所を出す。
        ''' </summary>
        Public Shared Sub SetFormHelp(ByVal form As Form, ByVal helpMenu As ToolStripMenuItem)
            ' The tooltip path is worked out once, here. A manual added later is not shown until
            ' SetFormHelp is called again.
            helpMenu.ToolTipText = ManualPath(form.GetType().Name)
            ' Removing the handler before adding it keeps a single handler when SetFormHelp is
            ' called again for the same form. Removing a handler that was never attached does
            ' nothing.
            RemoveHandler form.HelpRequested, AddressOf Form_HelpRequested
            AddHandler form.HelpRequested, AddressOf Form_HelpRequested
        End Sub

        ''' <summary>
        ''' マニュアルメニューの下に Manual フォルダのマニュアルを並べる（開く毎に作り直す）。
        ''' </summary>
        Public Shared Sub SetSubItem(ByVal manualMenu As ToolStripMenuItem)
            ' The list is cleared first, so each rebuild drops items for deleted files and never
            ' duplicates items.
            manualMenu.DropDownItems.Clear()
            If Directory.Exists(ManualFolder) Then
                ' Every file is listed whatever its extension, in the order GetFiles returns them,
                ' which is not guaranteed to be sorted.
                For Each file As String In Directory.GetFiles(ManualFolder)
                    Dim item As New ToolStripMenuItem(Path.GetFileNameWithoutExtension(file))
                    ' The full path is kept in Tag and read back from the sender in the click
                    ' handler, so each item opens its own file.
                    item.Tag = file
                    AddHandler item.Click, Sub(sender As Object, e As EventArgs) Open(CStr(DirectCast(sender, ToolStripItem).Tag))
                    manualMenu.DropDownItems.Add(item)
                Next
            End If
            If manualMenu.DropDownItems.Count = 0 Then
                ' A disabled placeholder is added when the folder is missing or empty, so the
                ' drop-down never opens blank.
                manualMenu.DropDownItems.Add(New ToolStripMenuItem("（マニュアルがありません）") With {.Enabled = False})
            End If
        End Sub

        ''' <summary>画面のマニュアルを開く。無ければその旨を表示する。</summary>
        Public Shared Sub DoManual(ByVal formName As String)
            Open(ManualPath(formName))
        End Sub

        Private Shared Sub Form_HelpRequested(ByVal sender As Object, ByVal e As HelpEventArgs)
            ' The form's class name selects the manual, which matches the file naming rule.
            ' Setting Handled stops the default help processing.
            DoManual(sender.GetType().Name)
            e.Handled = True
        End Sub

        ''' <summary>画面のマニュアルのパス（Manual フォルダの「画面名.*」、無ければ「画面名.pdf」）</summary>
        Private Shared Function ManualPath(ByVal formName As String) As String
            If Directory.Exists(ManualFolder) Then
                ' The pattern "name.*" matches any extension. When several files match, the first
                ' one returned is used.
                Dim files As String() = Directory.GetFiles(ManualFolder, formName & ".*")
                If files.Length > 0 Then Return files(0)
            End If
            ' The ".pdf" path is returned even if the file does not exist, so the tooltip and the
            ' not-found message show where the manual is expected.
            Return Path.Combine(ManualFolder, formName & ".pdf")
        End Function

        ''' <summary>マニュアルを既定のアプリケーションで開く。</summary>
        Private Shared Sub Open(ByVal file As String)
            ' A missing file is reported together with its full path, and no process is started.
            If Not System.IO.File.Exists(file) Then
                MessageBox.Show("マニュアルがありません。" & vbCrLf & file, Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            Try
                ' Passing a document path opens it in the program associated with its extension.
                ' Any failure is shown as a warning instead of being passed to the caller.
                Process.Start(file)
            Catch ex As Exception
                MessageBox.Show("マニュアルを開けません。" & vbCrLf & file & vbCrLf & ex.Message, Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End Sub

    End Class

End Namespace
