Imports System.IO
Imports System.Reflection
Imports Business.Benefit
Imports Business.Benefit.TO
Imports UI
Imports UI.Benefit

''' <summary>
''' 給付管理票（8121）の仕事を、メニューから開く一覧画面 BenefitUserListControl とそこから開く画面で
''' 利用者の手順どおりに行う。試験ごとに提供年月を変え（利用者 0000000001 山田、要介護1）、開いた画面は
''' 終わりに破棄する。メッセージボックス等のモーダル画面は Answering が見出し（メッセージ ID 入り）を記録して閉じる。
''' </summary>
Public Class BenefitSlipTests
    Implements IDisposable

    Private Const Yamada As String = "0000000001"
    ''' <summary>
    ''' Passed to list.Show in OpenList, so the closing test can count the Done notices the list
    ''' sends to its menu.
    ''' </summary>
    Private ReadOnly observer As New MenuObserver()

    ''' <summary>メニューの代わり（画面が閉じた通知を数える）</summary>
    Private Class MenuObserver
        Implements IUIObserver
        ''' <summary>
        ''' xUnit builds a new instance for each test, so the count starts at 0 in every test.
        ''' </summary>
        Public DoneCount As Integer
        Public Sub Done() Implements IUIObserver.Done
            DoneCount += 1
        End Sub
    End Class

    Public Sub New()
        ' The constructor runs before every test, so each test starts after a fresh TestDb.Login.
        TestDb.Login()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The list is copied first because disposing a form removes it from Application.OpenForms,
        ' and changing a collection during For Each throws.
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
            form.Dispose()
        Next
    End Sub

#Region "画面の操作"

    ''' <summary>
    ''' action の間に開いたモーダル画面を answer で閉じ（Nothing ならメッセージボックスに「はい」/OK）、
    ''' 開いた画面の見出しを返す。
    ''' </summary>
    Private Shared Function Answering(ByVal action As Action, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim handled As New HashSet(Of Form)
        ' This WinForms Timer ticks on the UI thread. ShowDialog runs its own message loop, so
        ' Tick still fires while a modal form opened by action is up, and the handler can close
        ' it.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    ' A modal form stays visible for a few ticks after its DialogResult is set.
                    ' handled.Add returns False for forms already seen, so each form is recorded
                    ' and answered only once.
                    If form.Modal AndAlso form.Visible AndAlso handled.Add(form) Then
                        seen.Add(form.Text)
                        ' When answer is given it runs for every modal form, and the default
                        ' handling is skipped. A message box that answer ignores is then left
                        ' open, as in OneSlipIsPrintedFromTheList, which presses only on
                        ' BenefitPrintForm.
                        If answer IsNot Nothing Then
                            answer(form)
                        ElseIf form.GetType().Name.Contains("MessageBox") Then
                            ' Titles containing "（Q" get Yes and all other message boxes get OK.
                            ' Other modal forms are only recorded.
                            form.DialogResult = If(form.Text.Contains("（Q"), DialogResult.Yes, DialogResult.OK)
                        End If
                    End If
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            ' The Finally block stops answering even when action throws, so the timer cannot close
            ' dialogs in a later step or test.
            timer.Dispose()
        End Try
        Return seen
    End Function

    Private Shared Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        ' Searches nested controls too. Index (0) throws when no control has that name, and
        ' DirectCast throws when the control is of another type.
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>ボタンを押す（answer の中ではこちら）。</summary>
    Private Shared Sub Press(ByVal form As Form, ByVal name As String)
        Find(Of Button)(form, name).PerformClick()
        ' Lets messages posted during the click be handled before the test reads the screen.
        Application.DoEvents()
    End Sub

    ''' <summary>ボタンを押し、その間に開いたモーダル画面の見出しを返す。</summary>
    Private Shared Function Click(ByVal form As Form, ByVal name As String, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of String)
        ' Inside an answer callback Press is used instead, because a nested Answering would start
        ' a second timer and collect titles into a separate list.
        Return Answering(Sub() Press(form, name), answer)
    End Function

    ''' <summary>一覧のツールバー（0 閉じる, 2 新規作成, 4 編集, 6 削除, 8 参照, 10 印刷, 12 一括印刷）</summary>
    Private Shared Function Tool(ByVal list As BenefitUserListControl, ByVal index As Integer, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of String)
        Dim bar As ToolBar = Find(Of ToolBar)(list, "tlb_Menu")
        ' There is no public way to click a ToolBar button, so the list's private handler is
        ' called by reflection. If the method is renamed, GetMethod returns Nothing and Invoke
        ' throws. Any exception from the handler arrives wrapped in TargetInvocationException.
        Dim handler As MethodInfo = GetType(BenefitUserListControl).GetMethod("tlb_Menu_ButtonClick", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return Answering(Sub()
                             handler.Invoke(list, {bar, New ToolBarButtonClickEventArgs(bar.Buttons(index))})
                             Application.DoEvents()
                         End Sub, answer)
    End Function

    Private Shared Sub SelectRow(ByVal grid As DataGridView, ByVal row As Integer)
        ' Clearing first leaves exactly one selected row, which is the row the screen acts on.
        grid.ClearSelection()
        grid.Rows(row).Selected = True
        Application.DoEvents()
    End Sub

    Private Shared Sub SetText(ByVal form As Form, ByVal name As String, ByVal text As String)
        Find(Of Control)(form, name).Text = text
    End Sub

    ''' <summary>一覧画面をメニューと同じく開き、提供年月を［設定］する。</summary>
    Private Function OpenList(ByVal month As String) As BenefitUserListControl
        Dim list As New BenefitUserListControl()
        Answering(Sub()
                      ' Opened inside Answering so that a modal form shown at load cannot block
                      ' the test. Its titles are not checked.
                      list.Show(observer)
                      Application.DoEvents()
                  End Sub)
        ' Follows the user's order: Reset, enter the month as "yyyyMM" (for example "202506"),
        ' then Settei. Setting the month must raise no message.
        Press(list, "btn_Reset")
        Find(Of CustomControl.CustomDateTime)(list, "idt_Date").DominicalDate = month
        Assert.Empty(Click(list, "btn_Settei"))
        Return list
    End Function

    Private Shared Function Grid(ByVal list As BenefitUserListControl) As DataGridView
        Return Find(Of DataGridView)(list, "spr_List")
    End Function

    Private Shared Function Row(ByVal list As BenefitUserListControl, ByVal insuredNo As String) As DataGridViewRow
        ' Column 1 holds the insured number. First throws InvalidOperationException when the user
        ' is not listed for the month.
        Return Grid(list).Rows.Cast(Of DataGridViewRow)().First(Function(r) insuredNo.Equals(r.Cells(1).Value))
    End Function

    Private Shared Sub SelectUser(ByVal list As BenefitUserListControl, ByVal insuredNo As String)
        SelectRow(Grid(list), Row(list, insuredNo).Index)
    End Sub

    Private Shared Function InsuredNos(ByVal list As BenefitUserListControl) As List(Of String)
        Return Grid(list).Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)).ToList()
    End Function

    Private Shared Function OpenInput() As BenefitInputControl
        ' Single fails when no input screen is open or more than one is, so an input screen left
        ' over from an earlier step fails the test.
        Return Application.OpenForms.OfType(Of BenefitInputControl)().Single()
    End Function

    ''' <summary>事業所一覧の行を［選択］し、サービス種類と単位数を入れて［登録］する。</summary>
    Private Shared Sub AddLine(ByVal input As BenefitInputControl, ByVal officeRow As Integer, ByVal kind As String, ByVal units As String)
        ' officeRow is a row index in the office grid, and btn_Right takes that office into the
        ' entry fields. The empty list from btn_Down means the line was registered without any
        ' message.
        SelectRow(Find(Of DataGridView)(input, "spr_JigyosyoList"), officeRow)
        Press(input, "btn_Right")
        SetText(input, "ied_ServiceSyuruiCode", kind)
        SetText(input, "inm_Tanisuu", units)
        Assert.Empty(Click(input, "btn_Down"))
    End Sub

    ''' <summary>サービス情報一覧の行を［修正］に出し、単位数を変えて［登録］する。</summary>
    Private Shared Sub ChangeLine(ByVal input As BenefitInputControl, ByVal lineRow As Integer, ByVal units As String)
        ' lineRow is a row index in the service grid. btn_Up brings that line back into the entry
        ' fields so its units can be changed.
        SelectRow(Find(Of DataGridView)(input, "spr_ServiceList"), lineRow)
        Press(input, "btn_Up")
        SetText(input, "inm_Tanisuu", units)
        Assert.Empty(Click(input, "btn_Down"))
    End Sub

    Private Shared Sub ChooseCareManager(ByVal input As BenefitInputControl, ByVal careManagerNo As String)
        Dim combo As CustomControl.CustomComboBox = Find(Of CustomControl.CustomComboBox)(input, "icmb_CareManager")
        ' The Key of the first entry whose care manager number matches becomes the combo's
        ' SelectedIndex. First throws when no entry matches.
        combo.SelectedIndex = combo.SubItems.First(Function(p) careManagerNo.Equals(DirectCast(p.Value, Business.Ledger.MOffice.TO.CareManager).GetCareManagerNo())).Key
    End Sub

#End Region

#Region "準備と確認"

    ''' <summary>未送信の給付管理票（事業所 1234567890 の訪問介護 units 単位）を、保存と同じ手順で作る。</summary>
    Private Shared Sub SaveSlip(ByVal month As String, ByVal units As Long)
        ' The slip is built through the controller and saved with SaveStyle, so the tests start
        ' from a slip stored by the program itself. units becomes the single line's planned units;
        ' for example, SaveSlip(month, 3000) makes Units(month) 3000.
        Dim style As StyleBenefit = CType(New Controller.Benefit.BenefitController().CreateStyleBenefit(month, "01", TestDb.GetUser(Yamada)), StyleBenefit)
        Dim basic As BenefitBasicInfo = style.GetBasicInfo()
        basic.SetMakingDivisionCode("1")
        basic.SetCareStateCode("202404", "202703", "21")
        basic.SetChargeCareManagerNumber("12345678")
        Dim detail As New BenefitDetailInfo(TestDb.OfficeNo)
        detail.SetServiceKind("11", month)
        detail.SetSupplyPlanUnitage(units)
        style.AddDetailInfo(detail)
        style.GetTerminalInfo().SetAmountSuppliedLimit(16765)
        style.SaveStyle()
    End Sub

    ''' <summary>提供年月の請求を送信済みにする（請求年月・送付ファイル・送付日時を入れる）。</summary>
    Private Shared Sub MarkSent(ByVal month As String, ByVal claimMonth As String)
        ' A newly saved slip's T3INF01 row has DB_SKY_YMM '999999', as
        ' NewSlipWithLinesAddedChangedAndRemovedIsSaved checks. MarkSent replaces it with the
        ' claim month. With claimMonth "202511" the file name becomes "KYUFU202511.CSV" and the
        ' send time "20251110 10:00:00".
        TestDb.Execute("UPDATE T3INF01 SET DB_SKY_YMM = ?, DB_SNDFIL_NAM = ?, DB_SNDDATTIM_DAT = ? " &
                       "WHERE DB_JGS_BAN = ? AND DB_KKNJHOSKB_BAN = '8121' AND DB_TSY_YMM = ?",
                       claimMonth, "KYUFU" & claimMonth & ".CSV", claimMonth & "10 10:00:00", TestDb.OfficeNo, month)
    End Sub

    Private Shared Function Slips(ByVal month As String, Optional ByVal division As String = "%") As Integer
        ' The default "%" makes LIKE match every division code, so Slips(month) counts all of
        ' Yamada's slips for the month, and Slips(month, "2") counts only those with code "2".
        Return TestDb.Count("SELECT COUNT(*) FROM T3KYU01 WHERE DB_KYTCASJGS_BAN = ? AND DB_SVSTSY_YMM = ? AND DB_HHS_BAN = ? AND DB_KKHMAKKBN_COD LIKE ?",
                            TestDb.OfficeNo, month, Yamada, division)
    End Function

    Private Shared Function Units(ByVal month As String) As Integer
        ' SUM covers every slip of the month, sent or not: a sent 3000 plus a correction of 2500
        ' gives 5500. COALESCE turns "no rows" into 0, so after a deletion the result is 0 rather
        ' than NULL.
        Return TestDb.Count("SELECT COALESCE(SUM(DB_KHKTNIDAY_SUU), 0) FROM T3KYU02 WHERE DB_KYTCASJGS_BAN = ? AND DB_SVSTSY_YMM = ? AND DB_HHS_BAN = ?",
                            TestDb.OfficeNo, month, Yamada)
    End Function

    ''' <summary>印刷の出力先を空のフォルダにして action を行い、出力されたファイルの内容を返す。</summary>
    Private Shared Function Printed(ByVal action As Action) As List(Of String)
        ' A new folder for each call keeps files from other prints out of the result.
        ' ReportWriter.GetPrintFolder reads CAREBILLING_PRINT on each Print, so the folder is only
        ' created when something is printed.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "kyufu-print-" & Guid.NewGuid().ToString("N"))
        Environment.SetEnvironmentVariable("CAREBILLING_PRINT", folder)
        Try
            action()
            ' When nothing was printed the folder does not exist and an empty list is returned.
            Return If(Directory.Exists(folder), Directory.GetFiles(folder).Select(Function(f) File.ReadAllText(f)).ToList(), New List(Of String))
        Finally
            ' Cleared in Finally so later prints go back to the configured folder even when action
            ' throws.
            Environment.SetEnvironmentVariable("CAREBILLING_PRINT", Nothing)
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        End Try
    End Function

    ''' <summary>送信済みの給付管理票を一覧の［参照］から参照画面で開く。</summary>
    Private Function ViewSent(ByVal month As String, ByVal claimMonth As String) As BenefitInputControl
        SaveSlip(month, 3000)
        MarkSent(month, claimMonth)
        Dim list As BenefitUserListControl = OpenList(month)
        SelectUser(list, Yamada)
        ' Viewing a sent slip first asks for the data to view in a selection dialog, which
        ' btn_Select accepts. SlipIsViewedUnsentThenSent shows that an unsent slip opens without
        ' it.
        Assert.Equal({"参照データ選択"}, Tool(list, 8, Sub(dialog) Press(dialog, "btn_Select")))
        Return OpenInput()
    End Function

#End Region

    <Fact>
    Public Sub ListShowsMonthUsersInSortOrderFiltersByKanaTabAndResets()
        Dim list As BenefitUserListControl = OpenList("202506")
        Dim seed As String() = {"0000000002", "0000000003", "0000000004", "0000000005", Yamada}
        ' Other users in the database are filtered out. The default order puts Yamada after the
        ' four other seed users.
        Assert.Equal(seed, InsuredNos(list).Where(Function(n) seed.Contains(n)))

        Find(Of ComboBox)(list, "icmb_Hyoji").SelectedIndex = 1
        ' With display option 1, the rows follow insured number order, which puts Yamada
        ' ("0000000001") first.
        Assert.Equal(seed.OrderBy(Function(n) n), InsuredNos(list).Where(Function(n) seed.Contains(n)))

        Find(Of TabControl)(list, "gtab_AkasatanaSort").SelectedIndex = 4
        Assert.Equal({"0000000004", "0000000005"}, InsuredNos(list).Where(Function(n) seed.Contains(n)))
        ' Tab 4 keeps only users whose reading starts with one of ﾀﾁﾂﾃﾄ. Column 11 holds the
        ' BenefitCreationUser, and every remaining row is checked against those five characters.
        Assert.All(Grid(list).Rows.Cast(Of DataGridViewRow)(), Sub(r) Assert.Contains(DirectCast(r.Cells(11).Value, BenefitCreationUser).GetHurigana().Substring(0, 1), "ﾀﾁﾂﾃﾄ"))

        Press(list, "btn_Reset")
        Assert.Equal(0, Grid(list).RowCount)
        Assert.True(Find(Of Control)(list, "idt_Date").Enabled)
    End Sub

    <Fact>
    Public Sub NewSlipWithLinesAddedChangedAndRemovedIsSaved()
        Const month As String = "202507"
        Dim list As BenefitUserListControl = OpenList(month)
        SelectUser(list, Yamada)
        Tool(list, 2)
        Dim input As BenefitInputControl = OpenInput()
        ' Trace: lines of 5000 and 2000 are added, the first becomes 6000, and the second is
        ' deleted, so one line of 6000 is left for the totals checked below.
        AddLine(input, 0, "11", "5000")
        AddLine(input, 1, "11", "2000")
        ChangeLine(input, 0, "6000")
        SelectRow(Find(Of DataGridView)(input, "spr_ServiceList"), 1)
        Press(input, "btn_Delete")
        ChooseCareManager(input, "12345678")
        Assert.Empty(Click(input, "btn_Commit"))

        Assert.True(input.IsDisposed)
        Assert.Equal(1, Slips(month, "1"))
        Assert.Equal(6000, Units(month))
        ' Count reads the single DB_KHKGKI_SUU value, so this compares the stored total with 6000.
        Assert.Equal(6000, TestDb.Count("SELECT DB_KHKGKI_SUU FROM T3KYU03 WHERE DB_KYTCASJGS_BAN = ? AND DB_SVSTSY_YMM = ? AND DB_HHS_BAN = ?", TestDb.OfficeNo, month, Yamada))
        Assert.Equal(1, TestDb.Count("SELECT COUNT(*) FROM T3INF01 WHERE DB_JGS_BAN = ? AND DB_KKNJHOSKB_BAN = '8121' AND DB_TSY_YMM = ? AND DB_SKY_YMM = '999999'", TestDb.OfficeNo, month))
        ' Column 3 shows "○" once the user has a slip for the month.
        ' UnsentSlipIsDeletedAfterConfirmation shows that it is emptied again after deletion.
        Assert.Equal("○", Row(list, Yamada).Cells(3).Value)
    End Sub

    <Fact>
    Public Sub UnsentSlipIsOpenedChangedAndSaved()
        Const month As String = "202508"
        SaveSlip(month, 3000)
        Dim list As BenefitUserListControl = OpenList(month)
        SelectUser(list, Yamada)
        Tool(list, 4)
        Dim input As BenefitInputControl = OpenInput()
        ChangeLine(input, 0, "4000")
        AddLine(input, 1, "11", "500")
        Assert.Empty(Click(input, "btn_Commit"))

        Assert.Equal(1, Slips(month))
        ' Editing keeps one slip: the 3000 line becomes 4000 and a 500 line is added, giving 4500.
        ' Column 8 of the list shows the same total.
        Assert.Equal(4500, Units(month))
        Assert.Equal(4500, CInt(Row(list, Yamada).Cells(8).Value))
    End Sub

    <Fact>
    Public Sub SlipIsViewedUnsentThenSent()
        Const month As String = "202509"
        SaveSlip(month, 3000)
        Dim list As BenefitUserListControl = OpenList(month)
        SelectUser(list, Yamada)
        Assert.Empty(Tool(list, 8))
        Dim input As BenefitInputControl = OpenInput()
        ' An unsent slip opens read-only, and the copy group stays hidden.
        Assert.False(Find(Of Button)(input, "btn_Commit").Enabled)
        Assert.False(Find(Of GroupBox)(input, "grp_Copy").Visible)
        Assert.Equal(3000L, DirectCast(Find(Of DataGridView)(input, "spr_ServiceList").Rows(0).Cells(6).Value, BenefitDetailInfo).GetSupplyPlanUnitage())
        Assert.Empty(Click(input, "btn_Return"))
        Assert.True(input.IsDisposed)

        MarkSent(month, "202510")
        ' Reset and Settei read the list again, so it reflects the slip now marked sent.
        Press(list, "btn_Reset")
        Press(list, "btn_Settei")
        SelectUser(list, Yamada)
        Assert.Equal({"参照データ選択"}, Tool(list, 8, Sub(dialog) Press(dialog, "btn_Select")))
        input = OpenInput()
        Assert.False(Find(Of Button)(input, "btn_Commit").Enabled)
        ' A sent slip shows the copy group and enables Correction, while Commit stays disabled.
        Assert.True(Find(Of GroupBox)(input, "grp_Copy").Visible)
        Assert.True(Find(Of Button)(input, "btn_Correction").Enabled)
    End Sub

    <Fact>
    Public Sub CorrectionIsMadeFromViewedSentSlip()
        Const month As String = "202510"
        Dim input As BenefitInputControl = ViewSent(month, "202511")
        Assert.Empty(Click(input, "btn_Correction"))
        ' Correction makes the viewed slip editable, so Commit becomes enabled.
        Assert.True(Find(Of Button)(input, "btn_Commit").Enabled)
        ChangeLine(input, 0, "2500")
        Assert.Empty(Click(input, "btn_Commit"))

        Assert.Equal(1, Slips(month, "2"))
        ' The sent slip's 3000 stays, and the correction slip (division "2") adds 2500. The
        ' correction gets its own unsent T3INF01 row with request number 2.
        Assert.Equal(3000 + 2500, Units(month))
        Assert.Equal(1, TestDb.Count("SELECT COUNT(*) FROM T3INF01 WHERE DB_JGS_BAN = ? AND DB_KKNJHOSKB_BAN = '8121' AND DB_TSY_YMM = ? AND DB_SKYYMMJUN_BAN = 2 AND DB_SKY_YMM = '999999'", TestDb.OfficeNo, month))
    End Sub

    <Fact>
    Public Sub CancellationIsMadeFromViewedSentSlip()
        Const month As String = "202511"
        Dim input As BenefitInputControl = ViewSent(month, "202512")
        Assert.Empty(Click(input, "btn_Cancellation"))

        Assert.True(input.IsDisposed)
        Assert.Equal(1, Slips(month, "3"))
        ' Cancellation adds a division "3" slip beside the sent one and closes the screen, giving
        ' two slips.
        Assert.Equal(2, Slips(month))
    End Sub

    <Fact>
    Public Sub UnsentSlipIsDeletedAfterConfirmation()
        Const month As String = "202512"
        SaveSlip(month, 3000)
        Dim list As BenefitUserListControl = OpenList(month)
        SelectUser(list, Yamada)
        ' Answering No to the delete confirmation leaves the slip in place. The second call
        ' answers Yes by default because the title contains "（Q".
        Assert.Equal({"簡易入力ソフト（QKC065）"}, Tool(list, 6, Sub(box) box.DialogResult = DialogResult.No))
        Assert.Equal(1, Slips(month))
        Assert.Equal({"簡易入力ソフト（QKC065）"}, Tool(list, 6))

        Assert.Equal(0, Slips(month))
        Assert.Equal(0, Units(month))
        Assert.Null(Row(list, Yamada).Cells(3).Value)
    End Sub

    <Fact>
    Public Sub OneSlipIsPrintedFromTheList()
        Const month As String = "202601"
        SaveSlip(month, 3456)
        Dim list As BenefitUserListControl = OpenList(month)
        SelectUser(list, Yamada)
        Dim dialogs As New List(Of String)
        ' The answer presses btn_Select only on BenefitPrintForm, and any other modal form is
        ' recorded but left open.
        Dim files As List(Of String) = Printed(Sub() dialogs = Tool(list, 10, Sub(dialog) If TypeOf dialog Is BenefitPrintForm Then Press(dialog, "btn_Select")))

        Assert.Equal("印刷データ選択", dialogs(0))
        Dim text As String = Assert.Single(files)
        Assert.Contains("被保険者番号: " & Yamada, text)
        ' The month 202601 is printed as the Japanese era date 令和08年01月. Units are printed with a
        ' thousands separator in a tab-separated row, for example 3456 as "3,456".
        Assert.Contains("対象年月: 令和08年01月", text)
        Assert.Contains(vbTab & "11" & vbTab & "3,456", text)
    End Sub

    <Fact>
    Public Sub MonthSlipsAreBatchPrinted()
        Const month As String = "202602"
        SaveSlip(month, 1234)
        Dim list As BenefitUserListControl = OpenList(month)
        ' No user is selected, because the batch print covers the month. Every modal form is
        ' answered with btn_Print.
        Dim files As List(Of String) = Printed(Sub() Tool(list, 12, Sub(dialog) Press(dialog, "btn_Print")))

        Dim text As String = Assert.Single(files)
        ' Printed by ReportWriter.Print with preview False, not as a preview.
        Assert.Contains("出力: 印刷", text)
        Assert.Contains("被保険者番号: " & Yamada, text)
        Assert.Contains(vbTab & "11" & vbTab & "1,234", text)
    End Sub

    <Fact>
    Public Sub LedgersOpenFromTheMenusForTheSelectedUser()
        Dim list As BenefitUserListControl = OpenList("202603")
        SelectUser(list, Yamada)
        For Each item As KeyValuePair(Of String, String) In {New KeyValuePair(Of String, String)("mnu_UserLedgerForm", Yamada),
                                                             New KeyValuePair(Of String, String)("mnu_InsuranceLedgerForm", "131011"),
                                                             New KeyValuePair(Of String, String)("mnu_OfficeLedgerControl", TestDb.OfficeNo)}
            ' Each menu must open its ledger without any modal message.
            Assert.Empty(Answering(Sub()
                                       DirectCast(list.MainMenuStrip.Items.Find(item.Key, True)(0), ToolStripMenuItem).PerformClick()
                                       Application.DoEvents()
                                   End Sub))
            ' Single passes only when exactly one LedgerViewForm is open after each menu click.
            Dim ledger As Form = Assert.Single(Application.OpenForms.OfType(Of UI.Ledger.LedgerViewForm)())
            Dim values As IEnumerable(Of Object) = ledger.Controls.OfType(Of DataGridView)().Single().Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(1).Value)
            Assert.Contains(Of Object)(item.Value, values)
        Next
    End Sub

    <Fact>
    Public Sub ClosingTheListReturnsToMenuAndClosingTheMenuAsksTheList()
        Dim list As BenefitUserListControl = OpenList("202604")
        ' This adds an unsent T3INF01 row for 202604 that has no slip. The count below checks that
        ' closing the list removes it.
        TestDb.Execute("INSERT INTO T3INF01 (DB_JGS_BAN, DB_KKNJHOSKB_BAN, DB_TSY_YMM, DB_SKYYMMJUN_BAN, DB_SKY_YMM) VALUES (?, '8121', '202604', 1, '999999')", TestDb.OfficeNo)
        Tool(list, 0)
        Assert.True(list.IsDisposed)
        ' Closing the list tells the menu once through the observer.
        Assert.Equal(1, observer.DoneCount)
        Assert.Equal(0, TestDb.Count("SELECT COUNT(*) FROM T3INF01 WHERE DB_JGS_BAN = ? AND DB_TSY_YMM = '202604'", TestDb.OfficeNo))

        Dim menu As New UI.MenuForm()
        menu.Show()
        Answering(Sub() Press(menu, "btn_Menu0"))
        Dim opened As BenefitUserListControl = Application.OpenForms.OfType(Of BenefitUserListControl)().Single()
        ' Answering No to the close question keeps both the menu and the open list. The next call
        ' answers Yes by default, and only then is the menu disposed.
        Assert.Equal({"簡易入力ソフト（QKC004）"}, Answering(Sub() menu.Close(), Sub(box) box.DialogResult = DialogResult.No))
        Assert.False(menu.IsDisposed)
        Assert.False(opened.IsDisposed)
        Assert.Equal({"簡易入力ソフト（QKC004）"}, Answering(Sub() menu.Close()))
        Assert.True(menu.IsDisposed)
    End Sub

    <Fact>
    Public Sub FutureMonthOrEmptyCareManagerShowsMessageAndSavesNothing()
        Const month As String = "202605"
        Dim list As BenefitUserListControl = OpenList(month)
        Dim offerMonth As CustomControl.CustomDateTime = Find(Of CustomControl.CustomDateTime)(list, "idt_Date")
        Press(list, "btn_Reset")
        ' This depends on the clock: next month is always in the future, so Settei shows WKN002
        ' and lists nothing.
        offerMonth.DominicalDate = Date.Today.AddMonths(1).ToString("yyyyMM")
        Assert.Equal({"簡易入力ソフト（WKN002）"}, Click(list, "btn_Settei"))
        Assert.Equal(0, Grid(list).RowCount)

        offerMonth.DominicalDate = month
        Assert.Empty(Click(list, "btn_Settei"))
        SelectUser(list, Yamada)
        Tool(list, 2)
        Dim input As BenefitInputControl = OpenInput()
        AddLine(input, 0, "11", "1000")
        ' No care manager was chosen, so Commit shows WKN001, the screen stays open, and nothing
        ' is saved.
        Assert.Equal({"簡易入力ソフト（WKN001）"}, Click(input, "btn_Commit"))
        Assert.False(input.IsDisposed)
        Assert.Equal(0, Slips(month))
    End Sub

    <Fact>
    Public Sub SentOnlyUserIsOfferedViewAndNewButNotEditOrDelete()
        Const month As String = "202606"
        SaveSlip(month, 3000)
        MarkSent(month, "202607")
        Dim list As BenefitUserListControl = OpenList(month)
        SelectUser(list, Yamada)
        Dim buttons As ToolBar.ToolBarButtonCollection = Find(Of ToolBar)(list, "tlb_Menu").Buttons
        ' With only a sent slip, buttons 2 (new) and 8 (view) stay enabled, while 4 (edit) and 6
        ' (delete) are disabled. Column 9 marks the sent slip.
        Assert.True(buttons(2).Enabled)
        Assert.False(buttons(4).Enabled)
        Assert.False(buttons(6).Enabled)
        Assert.True(buttons(8).Enabled)
        Assert.Equal("○", Row(list, Yamada).Cells(9).Value)
    End Sub

    <Fact>
    Public Sub CorrectionIsRefusedWhileAnUnsentSlipExists()
        Const month As String = "202607"
        Dim input As BenefitInputControl = ViewSent(month, "202608")
        ' An unsent slip of 100 units is saved while the sent one is open, so Correction is
        ' refused with WKN043. Commit stays disabled, and no third slip is made.
        SaveSlip(month, 100)
        Assert.Equal({"簡易入力ソフト（WKN043）"}, Click(input, "btn_Correction"))
        Assert.False(Find(Of Button)(input, "btn_Commit").Enabled)
        Assert.Equal(2, Slips(month))
    End Sub

    <Fact>
    Public Sub DeletionRemovesOnlyTheUnsentSlipBesideASentOne()
        Const month As String = "202608"
        SaveSlip(month, 3000)
        MarkSent(month, "202609")
        SaveSlip(month, 700)
        Dim list As BenefitUserListControl = OpenList(month)
        SelectUser(list, Yamada)
        ' Deletion, confirmed with the default Yes, removes only the unsent 700 slip. The sent
        ' 3000 slip and its mark in column 9 remain.
        Tool(list, 6)
        Assert.Equal(1, Slips(month))
        Assert.Equal(3000, Units(month))
        Assert.Equal("○", Row(list, Yamada).Cells(9).Value)
    End Sub

    <Fact>
    Public Sub KindLimitIsTheInsurersLimitForTheCareState()
        ' 佐藤 花子（要介護3）: 保険者 131011 の訪問介護の種類支給限度額 14,000 単位まで保存できる
        Const month As String = "202609"
        Const sato As String = "0000000002"
        Dim list As BenefitUserListControl = OpenList(month)
        SelectUser(list, sato)
        Tool(list, 2)
        Dim input As BenefitInputControl = OpenInput()
        AddLine(input, 0, "11", "14001")
        ChooseCareManager(input, "12345678")
        ' 14001 units exceeds the limit by one and is refused with WKN047. After the line is
        ' changed to exactly 14000, the same screen saves.
        Assert.Equal({"簡易入力ソフト（WKN047）"}, Click(input, "btn_Commit"))
        ChangeLine(input, 0, "14000")
        Assert.Empty(Click(input, "btn_Commit"))
        ' This count has no office filter, so it covers Sato's slips for the month from any
        ' office.
        Assert.Equal(1, TestDb.Count("SELECT COUNT(*) FROM T3KYU01 WHERE DB_SVSTSY_YMM = ? AND DB_HHS_BAN = ?", month, sato))
    End Sub

End Class
