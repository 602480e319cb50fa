Namespace UI

    ''' <summary>
    ''' メニュー終了時の問い合わせ。メニューは閉じる前に、開いている画面の DoHandle を呼ぶ。
    ''' </summary>
    Public Interface IMenuClosingHandler

        ''' <summary>メニュー終了時の処理。終了させない場合は e.Cancel = True にする。</summary>
        Sub DoHandle(ByVal e As FormClosingEventArgs)

    End Interface

    ''' <summary>
    ''' 画面からの通知を受けるオブザーバー（メニュー）。
    ''' </summary>
    Public Interface IUIObserver

        ''' <summary>画面が閉じられた。</summary>
        Sub Done()

    End Interface

    ''' <summary>
    ''' 画面側の通知元。画面が閉じる時に NotifyMenu で登録されたオブザーバーへ通知する。
    ''' </summary>
    Public Class UIObservable

        ''' <summary>
        ''' Observers are only ever added, never removed, so each call to NotifyMenu reaches every
        ''' observer registered so far.
        ''' </summary>
        Private ReadOnly observers As New List(Of IUIObserver)

        ''' <summary>オブザーバーの登録（同じオブザーバーは一度だけ）</summary>
        Public Sub AddObserver(ByVal observer As IUIObserver)
            ' Nothing is ignored. Contains uses the observer's Equals, so registering the same
            ' observer twice still notifies it only once.
            If observer IsNot Nothing AndAlso Not observers.Contains(observer) Then
                observers.Add(observer)
            End If
        End Sub

        ''' <summary>メニューへの通知（画面終了）</summary>
        Public Sub NotifyMenu()
            ' ToArray takes a snapshot first, so an observer added while Done runs does not
            ' disturb the loop and is not called in this pass. Observers are called in the order
            ' they were registered.
            For Each observer As IUIObserver In observers.ToArray()
                observer.Done()
            Next
        End Sub

    End Class

End Namespace
