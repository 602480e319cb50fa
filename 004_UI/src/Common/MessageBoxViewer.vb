Imports Util.Resource

Namespace UI

    ''' <summary>
    ''' メッセージ ID のメッセージを表示する。ID の1文字目で種類を決める
    ''' （Q:確認 はい/いいえ、W:警告、E:エラー、I:情報）。
    ''' </summary>
    Public NotInheritable Class MessageBoxViewer

        Private Const Title As String = "簡易入力ソフト"

        ''' <summary>
        ''' The private constructor stops instances from being created, so the class is used only
        ''' through its Shared members.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>メッセージを表示し、押されたボタンを返す。</summary>
        Public Shared Function ShowDialog(ByVal code As String) As DialogResult
            Return ShowDialog(code, Nothing)
        End Function

        ''' <summary>メッセージの {0}、{1}… を params で埋めて表示し、押されたボタンを返す。</summary>
        Public Shared Function ShowDialog(ByVal code As String, ByVal params As String()) As DialogResult
            ' The message text is looked up in the UI message resource by its ID.
            Dim text As String = UIMessageResource.GetInstance().GetUIMessage(code).GetMessage()
            If params IsNot Nothing Then
                ' String.Format fills {0}, {1}… in order from params; for example, "{0}を入力してください"
                ' with params {"氏名"} gives "氏名を入力してください". A placeholder index past the end of the
                ' array throws FormatException.
                text = String.Format(text, params)
            End If
            ' The caption carries the ID, for example "簡易入力ソフト（E001）".
            Dim caption As String = Title & "（" & code & "）"
            ' An empty code throws ArgumentOutOfRangeException here. Any first letter other than
            ' Q, E or I, including W, falls to Case Else and shows a warning.
            Select Case code.Substring(0, 1)
                Case "Q"
                    ' Only Q messages can return Yes or No; every other kind returns OK.
                    Return MessageBox.Show(text, caption, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Case "E"
                    Return MessageBox.Show(text, caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case "I"
                    Return MessageBox.Show(text, caption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case Else
                    Return MessageBox.Show(text, caption, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Select
        End Function

        ''' <summary>例外のメッセージをエラーとして表示する。</summary>
        Public Shared Sub ShowErrorDialog(ByVal ex As Exception)
            ' Shows ex.Message directly, with no message-resource lookup and no ID in the caption.
            MessageBox.Show(ex.Message, Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        ''' <summary>例外のメッセージを警告として表示する。</summary>
        Public Shared Sub ShowWarningDialog(ByVal ex As Exception)
            MessageBox.Show(ex.Message, Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Sub

    End Class

End Namespace
