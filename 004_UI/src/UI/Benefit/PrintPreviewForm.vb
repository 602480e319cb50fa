Namespace UI.Benefit

    Partial Public Class PrintPreviewForm
        Public Sub New()

            ' この呼び出しは、Windows フォーム デザイナで必要です。
            InitializeComponent()
            ' 印刷のスレッドは InvokeRequired を見て画面のスレッドへ渡すので、窓は表示より先に作っておく。
            CreateHandle()

        End Sub

        ''' <summary>
        ''' Showing sets Visible to True, which raises OnVisibleChanged, and that posts any calls
        ''' that were queued before the form was displayed.
        ''' </summary>
        Public Sub Show()
            MyBase.Show()
        End Sub

        ''' <summary>表示しているか（表示してから隠れるまで）。印刷のスレッドも見るので displayLock の中で書く。</summary>
        Private displayed As Boolean = False
        Private ReadOnly displayLock As New Object
        ''' <summary>表示前に来た呼び出し（印刷が表示より先に終わった時の閉じる指示など）。表示した所で行う。</summary>
        Private ReadOnly pendingCalls As New List(Of KeyValuePair(Of [Delegate], Object()))

        ''' <summary>
        ''' 表示中なら画面のスレッドで、表示前なら表示した所で method を行う。Mono では一度窓を持ったフォームは、
        ''' 窓が無くなっても別スレッドから InvokeRequired が True のままで、窓の無い間の BeginInvoke は例外になる。
        ''' </summary>
        Public Shadows Function BeginInvoke(ByVal method As [Delegate], ByVal ParamArray args() As Object) As IAsyncResult
            ' The flag check and the enqueue share a lock with OnVisibleChanged, so a call cannot
            ' slip in between the flush and the flag change and be lost. A queued call returns
            ' Nothing, so the caller gets no IAsyncResult for it.
            SyncLock displayLock
                If displayed Then Return MyBase.BeginInvoke(method, args)
                pendingCalls.Add(New KeyValuePair(Of [Delegate], Object())(method, args))
                Return Nothing
            End SyncLock
        End Function

        ''' <summary>表示前や別スレッドから閉じる指示が来た時は、表示中の画面のスレッドで一度だけ閉じる。</summary>
        Public Shadows Sub Close()
            If MyBase.InvokeRequired OrElse Not displayed Then
                ' Going through the shadowing BeginInvoke means a close that comes before display
                ' is queued and runs once the form is shown.
                Me.BeginInvoke(New MethodInvoker(AddressOf MyBase.Close))
            Else
                MyBase.Close()
            End If
        End Sub

        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            MyBase.OnVisibleChanged(e)
            SyncLock displayLock
                ' Hiding sets the flag back to False, so later calls are queued again and run on
                ' the next show.
                displayed = Me.Visible
                If displayed Then
                    For Each pendingCall As KeyValuePair(Of [Delegate], Object()) In pendingCalls
                        ' Queued calls are posted in arrival order while the lock is held, so a
                        ' new BeginInvoke waits and lands after this backlog.
                        MyBase.BeginInvoke(pendingCall.Key, pendingCall.Value)
                    Next
                    ' Clearing the list means each queued call is posted only once.
                    pendingCalls.Clear()
                End If
            End SyncLock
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

            ' Every other message, including other Alt key combinations, gets the normal handling.
            MyBase.WndProc(m)
        End Sub
    End Class

End Namespace
