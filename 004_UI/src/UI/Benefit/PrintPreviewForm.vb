Namespace UI.Benefit

    Partial Public Class PrintPreviewForm
        Public Sub New()

            ' この呼び出しは、Windows フォーム デザイナで必要です。
            InitializeComponent()

        End Sub

        Public Sub Show()
            MyBase.Show()
        End Sub

        ''' <summary>表示前に閉じる指示が来た（印刷が表示より先に終わった）時は、表示した所で閉じる。</summary>
        Private closeRequested As Boolean = False

        Public Shadows Sub Close()
            If Me.Visible Then
                MyBase.Close()
            Else
                closeRequested = True
            End If
        End Sub

        Protected Overrides Sub OnShown(ByVal e As EventArgs)
            MyBase.OnShown(e)
            If closeRequested Then
                closeRequested = False
                MyBase.Close()
            End If
        End Sub

        Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
            'Alt+F4で閉じられなくする
            Const WM_SYSKEYDOWN As Integer = &H104
            Const VK_F4 As Integer = &H73
            If m.Msg = WM_SYSKEYDOWN Then
                ' Alt+F4 arrives as WM_SYSKEYDOWN with VK_F4 in WParam; returning without calling
                ' the base stops the window from closing.
                If m.WParam.ToInt32() = VK_F4 Then
                    m.Result = IntPtr.Zero
                    Return
                End If
            End If

            MyBase.WndProc(m)
        End Sub
    End Class

End Namespace
