Namespace UI.Ledger

    ''' <summary>
    ''' 台帳参照画面の共通部分。項目と内容の一覧（読み取り専用）と［閉じる］ボタンを持つ。
    ''' </summary>
    Public MustInherit Class LedgerViewForm
        Inherits Form

        Private ReadOnly grid As New DataGridView()
        Private ReadOnly btnClose As New Button()
        ''' <summary>
        ''' This is the screen to return to; it is replaced on every Show and may be Nothing.
        ''' </summary>
        Private caller As Form

        Protected Sub New(ByVal title As String)
            Text = title
            Font = New Font("ＭＳ ゴシック", 9.75!)
            Size = New Size(600, 480)
            StartPosition = FormStartPosition.CenterScreen
            grid.Dock = DockStyle.Fill
            grid.ReadOnly = True
            grid.AllowUserToAddRows = False
            grid.AllowUserToDeleteRows = False
            grid.RowHeadersVisible = False
            grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            grid.Columns.Add("Item", "項目")
            grid.Columns.Add("Value", "内容")
            ' The other column keeps the default FillWeight of 100, so the item column gets about
            ' 40/140 of the width.
            grid.Columns(0).FillWeight = 40
            btnClose.Text = "閉じる"
            btnClose.Dock = DockStyle.Bottom
            btnClose.Height = 30
            AddHandler btnClose.Click, Sub(sender As Object, e As EventArgs) Close()
            Controls.Add(grid)
            Controls.Add(btnClose)
            ' CancelButton makes Escape act like pressing the close button.
            CancelButton = btnClose
        End Sub

        ''' <summary>
        ''' 台帳を表示する。
        ''' </summary>
        ''' <param name="owner">親ウィンドウ</param>
        ''' <param name="info">表示する台帳のキー</param>
        ''' <param name="caller">閉じた時に戻る画面</param>
        Public Overloads Sub Show(ByVal owner As IWin32Window, ByVal info As CommonInfo, ByVal caller As Form)
            ' The caller is stored before showing, so OnFormClosed can return to it.
            Me.caller = caller
            ' Rows are filled before the form is shown, so the window appears already populated.
            ' Fill runs inside Display so that business errors become rows instead of escaping.
            Display(Sub() Fill(info))
            MyBase.Show(owner)
        End Sub

        ''' <summary>CommonInfo のキーで台帳を読み、AddRow で一覧に出す。</summary>
        Protected MustOverride Sub Fill(ByVal info As CommonInfo)

        ''' <summary>一覧を空にして表示処理を行う。台帳に無い等の業務例外はその旨を一覧に出す。</summary>
        Protected Sub Display(ByVal fillRows As Action)
            ' Clearing first lets Display run again on the same form without stacking old rows
            ' under new ones.
            grid.Rows.Clear()
            Try
                fillRows()
            Catch ex As Global.Business.BusinessException
                ' If the business exception wraps an EntityNotFoundException, the inner message is
                ' shown; otherwise the outer one is. Exceptions of any other type are not caught
                ' here.
                Dim reason As Exception = If(TypeOf ex.InnerException Is Global.DAO.EntityNotFoundException, ex.InnerException, ex)
                AddRow("", reason.Message)
            End Try
        End Sub

        ''' <summary>一覧に1行追加する。</summary>
        Protected Sub AddRow(ByVal item As String, ByVal value As String)
            grid.Rows.Add(item, value)
        End Sub

        ''' <summary>閉じたら呼出し元の画面に戻る。</summary>
        Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
            MyBase.OnFormClosed(e)
            ' Focus goes back only to a caller that still exists and is visible, so a closed or
            ' hidden screen is never activated.
            If caller IsNot Nothing AndAlso Not caller.IsDisposed AndAlso caller.Visible Then
                caller.Activate()
            End If
        End Sub

    End Class

End Namespace
