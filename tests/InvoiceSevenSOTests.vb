Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports Business.Benefit.TO
Imports UI.Benefit

''' <summary>
''' 様式第七の三（7113、様式番号 28）の一覧画面 InvoiceSevenSOUserListControl の仕事を、メニューと同じく
''' Show(observer) で開いた画面のボタン・ツールバー・一覧の操作（画面の手続きを直接呼ぶ）で行う。
''' テストごとに別のサービス提供年月を使う。メッセージや子画面には DialogAnswers が答える。
''' </summary>
Public Class InvoiceSevenSOTests
    Implements IDisposable

    ''' <summary>
    ''' Passed to Show as the screen's observer; the delete-then-close test counts its Done calls.
    ''' </summary>
    Private ReadOnly menu As New MenuStub()
    ''' <summary>
    ''' Created as a field, so its timer is already running before the constructor shows the screen.
    ''' Any message raised while the screen opens is answered.
    ''' </summary>
    Private ReadOnly answers As New DialogAnswers()
    Private ReadOnly screen As InvoiceSevenSOUserListControl

    ''' <summary>
    ''' xUnit builds a new instance for every test, so each test gets its own logged-in screen, and
    ''' Dispose runs after it.
    ''' </summary>
    Public Sub New()
        TestDb.Login()
        screen = New InvoiceSevenSOUserListControl()
        ' Shown で前月の作成情報を自動で読む（メニューからの起動と同じ）
        screen.Show(menu)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        answers.Dispose()
        ' The screen may already be disposed, because closing it from the toolbar disposes it.
        If Not screen.IsDisposed Then screen.Dispose()
    End Sub

#Region "仕事"

    <Fact>
    Public Sub ServiceMonthListsConditionsUsersAndFixesServiceCodes()
        OpenMonth("202405")
        ' 総合事業 AF のサービスコード（標準 000000 と保険者 131011・131029 の 1111・4001）
        Assert.Equal(6, Grid("spr_ConditionInvoiceSevenSO").RowCount)
        ' The insured numbers in column 2 list the six users for 202405. Columns 4 and 5 of a row
        ' carry the care-state label and the facility insurer. The user grid stays disabled until
        ' service codes are fixed.
        Assert.Equal(New String() {"0000000001", "0000000002", "0000000003", "0000000004", "0000000005", "0000000006"}, Column("spr_BeforeInvoiceSevenSO", 2))
        Assert.Equal("事業対象者", CStr(BeforeRow("0000000004").Cells(4).Value))
        Assert.Equal("131011", CStr(BeforeRow("0000000004").Cells(5).Value))
        Assert.False(Grid("spr_BeforeInvoiceSevenSO").Enabled)

        ' Ticking one condition row and fixing the service codes enables the user grid and the
        ' create button. No 7113 claim year exists yet for the month, so none is written before
        ' creating.
        Grid("spr_ConditionInvoiceSevenSO").Rows(0).Cells(0).Value = True
        Handler("btn_SetServiceCode_Click")
        Assert.True(Grid("spr_BeforeInvoiceSevenSO").Enabled)
        Assert.True(Ctl(Of Button)("btn_Commit").Enabled)
        Assert.Equal(0, TestDb.Count("SELECT COUNT(*) FROM T3INF01 WHERE DB_KKNJHOSKB_BAN = '7113' AND DB_TSY_YMM = ?", "202405"))
    End Sub

    <Fact>
    Public Sub TickingAUserWithoutAreaUnitPriceIsTakenBack()
        ' 地域単価（T1TNK01）の無い保険者 131045 の利用者
        TestDb.Execute("INSERT INTO T2RYS01 (DB_SEQ_BAN, DB_HHS_BAN, DB_PWI_BAN, DB_FGN_KNA, DB_NAM_KNJ, DB_BTH_YMD, DB_SEX_COD, DB_SHG_FLG) VALUES (91, '0000000091', '00131045', 'テスト イチ', 'テスト 一', '19400101', '1', '0')")
        ' The three ledger rows give user 91 entries that fall in July 2024, so this user is
        ' listed when 202407 is opened.
        TestDb.Execute("INSERT INTO T2RYS03 (DB_SEQ_BAN, DB_TKYSTA_YMD, DB_TKYEND_YMD, DB_YKGJTIKBN_COD) VALUES (91, '20240701', '20240731', '13')")
        TestDb.Execute("INSERT INTO T2RYS05 (DB_SEQ_BAN, DB_KYTCASJGS_BAN, DB_Y07TSY_FLG, DB_KYTSVPMAK_KBN, DB_STR_YMD, DB_KYK_YMD) VALUES (91, '1234567890', '1', '3', '20240701', '20240701')")
        Try
            OpenMonth("202407")
            FixCodes(0)
            ' Tick goes through cell editing as a mouse click does. For user 91 the screen shows
            ' WKN175 and takes the check back off.
            Tick("0000000091")
            Assert.Equal(New String() {"WKN175"}, answers.Codes.ToArray())
            Assert.False(CBool(BeforeRow("0000000091").Cells(0).Value))

            ' User 0000000003 is accepted. The count label then reads one checked out of seven
            ' listed, and no further message appears.
            Tick("0000000003")
            Assert.True(CBool(BeforeRow("0000000003").Cells(0).Value))
            Assert.Equal("1／7 名", Ctl(Of Label)("lbl_BeforeUserCount").Text.Trim())
            Assert.Equal(1, answers.Codes.Count)
        Finally
            ' The extra user is removed even when an assertion fails, so later tests do not see
            ' it.
            For Each table As String In New String() {"T2RYS01", "T2RYS03", "T2RYS05"}
                TestDb.Execute("DELETE FROM " & table & " WHERE DB_SEQ_BAN = 91")
            Next
        End Try
    End Sub

    <Fact>
    Public Sub DetailInputClearsTheFacilityInsurer()
        OpenMonth("202406")
        FixCodes(0)
        ' Selection is cleared first so that only this user's row is selected when the detail
        ' input opens.
        Grid("spr_BeforeInvoiceSevenSO").ClearSelection()
        BeforeRow("0000000004").Selected = True
        ' 詳細設定: 施設所在保険者を空白にして設定 → QK0003（保険者未選択の確認）に「はい」
        Dim shown As String() = Nothing
        ' Registered before the click because btn_Input_Click opens the detail form modally. The
        ' answers timer runs this action while that form is showing, and btn_Set_Click's QK0003
        ' confirmation is answered Yes.
        answers.[On](Of InvoiceSevenSODetailInputForm)(
            Sub(dialog)
                Dim insurers As CustomControl.CustomComboBox = Member(Of CustomControl.CustomComboBox)(dialog, "icmb_HokensyaNo")
                ' Captures the care-state text and the selected insurer as the form shows them,
                ' before the test clears the insurer.
                shown = {Member(Of CustomControl.CustomComboBox)(dialog, "icmb_CareStateKaind").Text, CStr(insurers.SelectedItem)}
                insurers.SelectedIndex = 0
                Invoke(dialog, "btn_Set_Click", Nothing, EventArgs.Empty)
            End Sub)
        Handler("btn_Input_Click")

        Assert.Equal(New String() {"事業対象者", "131011：千代田区"}, shown)
        Assert.Equal(New String() {"QK0003"}, answers.Codes.ToArray())
        ' Both the grid's insurer column and the creation-user object kept in column 6 must show
        ' the blank insurer. The care-state code stays 06.
        Assert.Equal("", CStr(BeforeRow("0000000004").Cells(5).Value))
        Dim user As InvoiceSevenSOCreationUser = CType(BeforeRow("0000000004").Cells(6).Value, InvoiceSevenSOCreationUser)
        Assert.Equal("", user.GetHokensyaNo())
        Assert.Equal("06", user.GetCareStateKaindCode())
    End Sub

    <Fact>
    Public Sub CreatesFormSevenThreeForTheCheckedUsers()
        OpenMonth("202408")
        FixCodes(0)
        BeforeRow("0000000003").Cells(0).Value = True
        BeforeRow("0000000004").Cells(0).Value = True
        ' Creating with two users checked must raise no message and must fill the created list in
        ' column 0.
        Handler("btn_Commit_Click")

        Assert.Empty(answers.Codes)
        Assert.Equal(New String() {"鈴木 一郎", "高橋 よし子"}, Column("spr_AfterInvoiceSevenSO", 0))
        Assert.True(Ctl(Of Button)("btn_Reference").Enabled)
        ' A single 7113 claim year with claim month 999999 covers both created forms.
        Assert.Equal(1, TestDb.Count("SELECT COUNT(*) FROM T3INF01 WHERE DB_KKNJHOSKB_BAN = '7113' AND DB_TSY_YMM = ? AND DB_SKY_YMM = '999999'", "202408"))
        ' 要支援２、AF1111 442単位 × 1回、地域単価 10.00円（131029 独自単価 1000）→ 4,420円
        Assert.Equal(1, TestDb.Count("SELECT COUNT(*) FROM T3KHN01 WHERE DB_SVSTKY_YMM = ? AND DB_YSK_BAN = '28' AND DB_HHS_BAN = '0000000003' AND DB_YKGJTIKBN_COD = '13'", "202408"))
        Assert.Equal(1, TestDb.Count("SELECT COUNT(*) FROM T3MEI01 WHERE DB_SVSTKY_YMM = ? AND DB_HHS_BAN = '0000000003' AND DB_SVSSYU_COD = 'AF' AND DB_SVSKMK_COD = '1111' AND DB_DAYKAI_SUU = 1 AND DB_SVS_TNI = 442 AND DB_TNI_TNK = 1000 AND DB_SSPWI_BAN = '000000'", "202408"))
        Assert.Equal(1, TestDb.Count("SELECT COUNT(*) FROM T3SYU01 WHERE DB_SVSTKY_YMM = ? AND DB_HHS_BAN = '0000000003' AND DB_HKNTNIGKI_SUU = 442 AND DB_HKNSKY_GAK = 4420", "202408"))
        ' 住所地特例の利用者は明細に施設所在保険者番号 131011
        Assert.Equal(1, TestDb.Count("SELECT COUNT(*) FROM T3MEI01 WHERE DB_SVSTKY_YMM = ? AND DB_HHS_BAN = '0000000004' AND DB_SSPWI_BAN = '131011'", "202408"))
        ' 作成した利用者は作成対象から外れる
        Assert.Equal(New String() {"0000000001", "0000000002", "0000000005", "0000000006"}, Column("spr_BeforeInvoiceSevenSO", 2))
    End Sub

    <Fact>
    Public Sub DetailReferenceSavesTheEditedRemarks()
        ' 保存した公費の受給者番号が後で台帳で変わると保存済の請求と合わず、公費の欄を空けて保存する
        TestDb.Execute("INSERT INTO T2RYS06 (DB_SEQ_BAN, DB_HBT_BAN, DB_FTS_BAN, DB_JKS_BAN, DB_KYF_PER, DB_HNFTN_GAK, DB_TKYSTA_YMD, DB_TKYEND_YMD) VALUES (3, '12', '12131029', '7654321', 100, 0, '20240401', '20270331')")
        Try
            CreateFor("202409", "0000000003")
            ' The first reference commit saves the form unchanged before the ledger row is edited.
            answers.[On](Of InvoiceSevenSODetailReferenceForm)(Sub(dialog) Invoke(dialog, "btn_Commit_Click", Nothing, EventArgs.Empty))
            Handler("btn_Reference_Click")
            ' The recipient number changes after the first save, which is the case the comment
            ' above describes. The second save must still succeed.
            TestDb.Execute("UPDATE T2RYS06 SET DB_JKS_BAN = '7654322' WHERE DB_SEQ_BAN = 3")
            ' 詳細情報確認: 回数 2 は上限（1回）を超えて WKN042 で戻り、摘要は保存される
            answers.[On](Of InvoiceSevenSODetailReferenceForm)(
                Sub(dialog)
                    Dim lines As DataGridView = Member(Of DataGridView)(dialog, "spr_ReferenceInvoiceSevenSO")
                    ' Cell 3 holds the count and cell 8 holds the remarks.
                    lines.Rows(0).Cells(3).Value = 2
                    lines.Rows(0).Cells(8).Value = "memo1"
                    Invoke(dialog, "btn_Commit_Click", Nothing, EventArgs.Empty)
                End Sub)
            Handler("btn_Reference_Click")

            ' Only WKN042 is recorded, so the first save raised no message. The assertions after
            ' it show the count and units stayed at 1 and 442 while memo1 was saved.
            Assert.Equal(New String() {"WKN042"}, answers.Codes.ToArray())
            Assert.Equal(1, TestDb.Count("SELECT COUNT(*) FROM T3MEI01 WHERE DB_SVSTKY_YMM = ? AND DB_HHS_BAN = '0000000003' AND DB_SUM_MEM = 'memo1' AND DB_DAYKAI_SUU = 1 AND DB_SVS_TNI = 442", "202409"))
            Assert.Equal(1, TestDb.Count("SELECT COUNT(*) FROM T3SYU01 WHERE DB_SVSTKY_YMM = ? AND DB_HHS_BAN = '0000000003' AND DB_HKNSKY_GAK = 4420", "202409"))
            Assert.Equal(442, CInt(Grid("spr_AfterInvoiceSevenSO").Rows(0).Cells(4).Value))
        Finally
            TestDb.Execute("DELETE FROM T2RYS06 WHERE DB_SEQ_BAN = 3")
        End Try
    End Sub

    <Fact>
    Public Sub DeleteThenCloseRemovesTheFormAndItsEmptyClaimYear()
        CreateFor("202410", "0000000003")
        ' Deleting removes the form rows from T3KHN01 and T3MEI01. The 7113 claim year for the
        ' month stays until the screen is closed.
        ClickTool(4)   ' 削除 → QKC068「はい」
        Assert.Equal(New String() {"QKC068"}, answers.Codes.ToArray())
        Assert.Equal(0, Grid("spr_AfterInvoiceSevenSO").RowCount)
        Assert.Equal(0, TestDb.Count("SELECT COUNT(*) FROM T3KHN01 WHERE DB_SVSTKY_YMM = ? AND DB_YSK_BAN = '28'", "202410"))
        Assert.Equal(0, TestDb.Count("SELECT COUNT(*) FROM T3MEI01 WHERE DB_SVSTKY_YMM = ?", "202410"))
        Assert.Equal(1, TestDb.Count("SELECT COUNT(*) FROM T3INF01 WHERE DB_KKNJHOSKB_BAN = '7113' AND DB_TSY_YMM = ?", "202410"))

        ClickTool(0)   ' 閉じる: 空になった請求年月を消してメニューへ戻る
        Assert.Equal(0, TestDb.Count("SELECT COUNT(*) FROM T3INF01 WHERE DB_KKNJHOSKB_BAN = '7113' AND DB_TSY_YMM = ?", "202410"))
        ' Closing must notify the observer exactly once and dispose the screen. This is why
        ' Dispose checks IsDisposed.
        Assert.Equal(1, menu.DoneCount)
        Assert.True(screen.IsDisposed)
    End Sub

    <Fact>
    Public Sub HistoryShowsTheCreatedFormsAndSortAndResetWork()
        CreateFor("202411", "0000000003")
        ' 参照: 明細書作成済を選ぶ
        answers.[On](Of InvoiceSevenSOHistoryForm)(Sub(dialog) Invoke(dialog, "btn_Select_Click", Nothing, EventArgs.Empty))
        ClickTool(6)
        Assert.Equal(New String() {"鈴木 一郎"}, Column("spr_AfterInvoiceSevenSO", 0))
        Assert.Equal(1, Ctl(Of TabControl)("tab_InvoiceSevenSO").SelectedIndex)

        ' リセットして作成対象の氏名（フリガナ）列で並べ替え: 昇順、もう一度で降順
        Handler("btn_Reset_Click")
        ' Reset unlocks the month picker again.
        Assert.True(Ctl(Of CustomControl.CustomDateTime)("idt_ServiceMonth").Enabled)
        OpenMonth("202411")
        FixCodes(0)
        ' Row index -1 makes this a header click on column 1, the name column.
        Dim header As New DataGridViewCellMouseEventArgs(1, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Invoke(screen, "spr_BeforeInvoiceSevenSO_ColumnHeaderMouseClick", Grid("spr_BeforeInvoiceSevenSO"), header)
        ' Five names are listed, not six, because user 0000000003 was already created for 202411
        ' and is dropped from the list to create.
        Assert.Equal(New String() {"伊藤 うめ", "佐藤 花子", "高橋 よし子", "田中 次郎", "山田 太郎"}, Column("spr_BeforeInvoiceSevenSO", 1))
        ' A second click on the same header reverses the order.
        Invoke(screen, "spr_BeforeInvoiceSevenSO_ColumnHeaderMouseClick", Grid("spr_BeforeInvoiceSevenSO"), header)
        Assert.Equal(New String() {"山田 太郎", "田中 次郎", "高橋 よし子", "佐藤 花子", "伊藤 うめ"}, Column("spr_BeforeInvoiceSevenSO", 1))
    End Sub

    <Fact>
    Public Sub LedgersAndServiceMasterOpenFromTheMenu()
        ' 起動時に読んだ前月のまま
        Dim items As String() = {"mnu_OfficeLedgerControl", "mnu_InsuranceLedgerForm", "mnu_UserLedgerForm", "mnu_ServiceMasterControl"}
        ' Each title sits at the same index as the menu item that opens it.
        Dim titles As String() = {"事業所台帳（参照）", "保険者台帳（参照）", "利用者台帳（参照）", "単位数マスタ（参照）"}
        Try
            For i As Integer = 0 To items.Length - 1
                Invoke(screen, items(i) & "_Click", Nothing, EventArgs.Empty)
                ' 参照画面は一度に一つ（開く前に前のものを閉じる）
                Dim open As String() = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.Text.EndsWith("（参照）")).Select(Function(f) f.Text).ToArray()
                Assert.Equal(New String() {titles(i)}, open)
            Next
        Finally
            ' The last reference view is closed even if an assertion fails.
            Invoke(screen, "ReferenceModeClose")
        End Try
    End Sub

    <Fact>
    Public Sub ServiceMasterFindsTheEnterpriseServiceCode()
        Invoke(screen, "mnu_ServiceMasterControl_Click", Nothing, EventArgs.Empty)
        Dim master As UI.SCR.ServiceMasterControl = Ctl(Of UI.SCR.ServiceMasterControl)("serviceMasterControl")
        Try
            Member(Of TextBox)(master, "txtKind").Text = "AF"
            Member(Of TextBox)(master, "txtItem").Text = "1111"
            Member(Of CustomControl.CustomDateTime)(master, "dtMonth").DominicalDate = "202611"
            Invoke(master, "Search")
            ' grid is a private field declared on LedgerViewForm. It is read through that type,
            ' because GetField on the derived type does not return a base class's private fields.
            ' Column 1 of the result rows holds the code, the name and the units.
            Dim shown As DataGridView = CType(GetType(UI.Ledger.LedgerViewForm).GetField("grid", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(master), DataGridView)
            Assert.Equal(New String() {"AF1111", "介護予防ケアマネジメントＡ", "442"}, shown.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)).ToArray())
        Finally
            Invoke(screen, "ReferenceModeClose")
        End Try
    End Sub

    <Fact>
    Public Sub PrintWritesTheSelectedForm()
        CreateFor("202412", "0000000003")
        ' Toolbar button 8 prints as a preview. The output is collected from the folder PrintFiles
        ' sets up.
        Dim printed As String() = PrintFiles(Sub() ClickTool(8))   ' 印刷（プレビュー）
        Assert.Empty(answers.Codes)
        Assert.Single(printed)
        ' The detail line holds code, units, count and total, separated by tabs. The totals line
        ' holds units, unit price and amount.
        For Each text As String In {"様式第七の三", "出力: プレビュー 1部", "サービス提供年月: 令和06年12月", "被保険者番号: 0000000003", "氏名: 鈴木 一郎",
                                    "要介護状態区分: 要支援２", "AF1111" & vbTab & "442" & vbTab & "1" & vbTab & "442", "442" & vbTab & "10.00" & vbTab & "4,420"}
            Assert.Contains(text, printed(0))
        Next
    End Sub

    <Fact>
    Public Sub BatchPrintWritesEveryListedForm()
        OpenMonth("202502")
        FixCodes(0)
        BeforeRow("0000000003").Cells(0).Value = True
        BeforeRow("0000000004").Cells(0).Value = True
        Handler("btn_Commit_Click")
        ' The batch-print dialog's select handler is run when the dialog opens. Printing then ends
        ' with message IKI023.
        answers.[On](Of UI.Invoice.InvoiceSevenSOSumPrintForm)(Sub(dialog) Invoke(dialog, "btn_Print_Select_Click", Nothing, EventArgs.Empty))
        Dim printed As String() = PrintFiles(Sub() ClickTool(10))   ' 一括印刷 → 印刷 → IKI023
        Assert.Equal(New String() {"IKI023"}, answers.Codes.ToArray())
        ' One file is written for each of the two forms created above.
        Assert.Equal(2, printed.Length)
        Assert.All(printed, Sub(text) Assert.Contains("出力: 印刷 1部", text))
        Assert.All(printed, Sub(text) Assert.Contains("サービス提供年月: 令和07年02月", text))
        Assert.All(printed, Sub(text) Assert.Contains("442" & vbTab & "10.00" & vbTab & "4,420", text))
        Assert.Single(printed, Function(text) text.Contains("氏名: 鈴木 一郎") AndAlso text.Contains("被保険者番号: 0000000003"))
        ' 住所地特例の利用者は住所地特例対象者の明細に施設所在保険者番号
        Assert.Single(printed, Function(text) text.Contains("氏名: 高橋 よし子") AndAlso text.Contains("[明細（住所地特例対象者）]") AndAlso text.Contains(vbTab & "131011" & vbTab))
    End Sub

    <Fact>
    Public Sub CreatingWithNoUserCheckedShowsItsMessageAndWritesNothing()
        OpenMonth("202611")
        FixCodes(0)
        Handler("btn_Commit_Click")
        ' WKN165 is shown and no claim year exists for 202611, so the check comes before any
        ' write.
        Assert.Equal(New String() {"WKN165"}, answers.Codes.ToArray())
        Assert.Equal(0, TestDb.Count("SELECT COUNT(*) FROM T3INF01 WHERE DB_KKNJHOSKB_BAN = '7113' AND DB_TSY_YMM = ?", "202611"))
    End Sub

#End Region

#Region "規則"

    <Fact>
    Public Sub CareLevelTheServiceCannotBeBilledForStopsWithWK0066()
        ' AF1111 は要介護１～５の算定可否が "0"：要介護１の利用者は作成されない
        OpenMonth("202612")
        FixCodes(0)
        ' User 0000000001 is the one the comment above says cannot be billed.
        BeforeRow("0000000001").Cells(0).Value = True
        Handler("btn_Commit_Click")
        Assert.Equal(New String() {"WK0066"}, answers.Codes.ToArray())
        Assert.Equal(0, TestDb.Count("SELECT COUNT(*) FROM T3KHN01 WHERE DB_SVSTKY_YMM = ? AND DB_YSK_BAN = '28'", "202612"))
    End Sub

    <Fact>
    Public Sub InsurerOfTheConditionMustMatchTheUser()
        ' 保険者 131011 の条件だけでは保険者 131029 の利用者は作成できない（WK0025 に保険者番号）
        OpenMonth("202404")
        ' Condition row 2 is the one the comment above describes as the 131011-only condition.
        FixCodes(2)
        BeforeRow("0000000003").Cells(0).Value = True
        Handler("btn_Commit_Click")
        Assert.Equal(New String() {"WK0025"}, answers.Codes.ToArray())
        Assert.Equal(0, TestDb.Count("SELECT COUNT(*) FROM T3KHN01 WHERE DB_SVSTKY_YMM = ? AND DB_YSK_BAN = '28'", "202404"))
    End Sub

#End Region

#Region "画面の操作"

    ''' <summary>リセット → 提供年月 → 設定 → 新規作成</summary>
    Private Sub OpenMonth(ByVal month As String)
        ' Showing the screen already loads a month, which can leave the picker disabled, so Reset
        ' runs first in that case. Toolbar button 2 is new creation.
        If Not Ctl(Of CustomControl.CustomDateTime)("idt_ServiceMonth").Enabled Then Handler("btn_Reset_Click")
        Ctl(Of CustomControl.CustomDateTime)("idt_ServiceMonth").DominicalDate = month
        Handler("btn_SetServiceMonth_Click")
        ClickTool(2)
    End Sub

    ''' <summary>サービスコード一覧の行を選んでサービスコード確定</summary>
    Private Sub FixCodes(ByVal ParamArray rows() As Integer)
        ' Any number of condition rows can be ticked before the codes are fixed.
        For Each row As Integer In rows
            Grid("spr_ConditionInvoiceSevenSO").Rows(row).Cells(0).Value = True
        Next
        Handler("btn_SetServiceCode_Click")
    End Sub

    ''' <summary>月を開き、利用者に標準の AF1111 で様式第七の三を作成する</summary>
    Private Sub CreateFor(ByVal month As String, ByVal insuredNo As String)
        OpenMonth(month)
        FixCodes(0)
        BeforeRow(insuredNo).Cells(0).Value = True
        Handler("btn_Commit_Click")
        ' answers.Codes is never cleared, so this check lets callers assert the exact list of
        ' messages raised after creation.
        Assert.Empty(answers.Codes)
    End Sub

    ''' <summary>利用者がチェックボックスを押して離れた時と同じく、セルを編集してチェックを付け、編集を終える</summary>
    Private Sub Tick(ByVal insuredNo As String)
        Dim list As DataGridView = Grid("spr_BeforeInvoiceSevenSO")
        list.CurrentCell = BeforeRow(insuredNo).Cells(0)
        ' The check goes through BeginEdit and EndEdit so the grid commits it from the editing
        ' cell, as it would for a click. The direct Value assignments used elsewhere do not go
        ' through the editing cell.
        list.BeginEdit(False)
        CType(list.CurrentCell, IDataGridViewEditingCell).EditingCellFormattedValue = True
        ' The formatted value and the changed flag are both set so that EndEdit commits the new
        ' value.
        CType(list.CurrentCell, IDataGridViewEditingCell).EditingCellValueChanged = True
        list.EndEdit()
    End Sub

    ''' <summary>印刷の出力先を新しいフォルダにして action を行い、出力されたファイルの内容を返す。</summary>
    Private Shared Function PrintFiles(ByVal action As Action) As String()
        ' A fresh folder per call keeps files from earlier prints out of the result.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "soprint-" & Guid.NewGuid().ToString("N"))
        ' The previous setting is saved so the Finally block can restore it.
        Dim before As String = Environment.GetEnvironmentVariable("CAREBILLING_PRINT")
        Environment.SetEnvironmentVariable("CAREBILLING_PRINT", folder)
        Try
            action()
            ' If nothing was printed the folder was never created, and an empty array is returned.
            If Not Directory.Exists(folder) Then Return New String() {}
            Return Directory.GetFiles(folder).Select(Function(f) File.ReadAllText(f)).ToArray()
        Finally
            ' The setting is restored and the folder deleted even when the action throws.
            Environment.SetEnvironmentVariable("CAREBILLING_PRINT", before)
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        End Try
    End Function

    ''' <summary>
    ''' Index into the toolbar's buttons. The tests use 0 for close, 2 for new, 4 for delete, 6 for
    ''' reference, 8 for print and 10 for batch print.
    ''' </summary>
    Private Sub ClickTool(ByVal index As Integer)
        Dim bar As ToolBar = Ctl(Of ToolBar)("tlb_Menu")
        Invoke(screen, "tlb_Menu_ButtonClick", bar, New ToolBarButtonClickEventArgs(bar.Buttons(index)))
    End Sub

    Private Sub Handler(ByVal name As String)
        Invoke(screen, name, Nothing, EventArgs.Empty)
    End Sub

    Private Function BeforeRow(ByVal insuredNo As String) As DataGridViewRow
        ' Single throws if the insured number is missing or listed twice. Calling Equals on the
        ' string means an empty cell does not throw.
        Return Grid("spr_BeforeInvoiceSevenSO").Rows.Cast(Of DataGridViewRow)().Single(Function(r) insuredNo.Equals(r.Cells(2).Value))
    End Function

    Private Function Column(ByVal grid As String, ByVal index As Integer) As String()
        Return Me.Grid(grid).Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(index).Value)).ToArray()
    End Function

    Private Function Grid(ByVal name As String) As DataGridView
        Return Ctl(Of DataGridView)(name)
    End Function

    Private Function Ctl(Of T)(ByVal name As String) As T
        Return Member(Of T)(screen, name)
    End Function

    Private Shared Function Member(Of T)(ByVal target As Object, ByVal name As String) As T
        Const flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        ' Properties are tried before fields. A name that is neither ends in a
        ' NullReferenceException.
        Dim prop As PropertyInfo = target.GetType().GetProperty(name, flags)
        If prop IsNot Nothing Then Return CType(prop.GetValue(target), T)
        Return CType(target.GetType().GetField(name, flags).GetValue(target), T)
    End Function

    Private Shared Sub Invoke(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object)
        Dim method As MethodInfo = target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
        Try
            method.Invoke(target, args)
        Catch ex As TargetInvocationException
            ' Rethrowing the inner exception lets Assert.Throws and the test output see the
            ' handler's own exception rather than the reflection wrapper.
            Throw ex.InnerException
        End Try
    End Sub

#End Region

    ''' <summary>メニューの代わり（画面を閉じた通知を数える）</summary>
    Private NotInheritable Class MenuStub
        Implements UI.IUIObserver
        Public DoneCount As Integer
        Public Sub Done() Implements UI.IUIObserver.Done
            DoneCount += 1
        End Sub
    End Class

    ''' <summary>
    ''' 開いたモーダル画面に答える。メッセージ（標題「簡易入力ソフト（ID）」）は ID を記録して
    ''' はい／OK、登録した種類の画面には登録した操作を一度行う。
    ''' </summary>
    Private NotInheritable Class DialogAnswers
        Implements IDisposable

        ''' <summary>
        ''' Message IDs are kept in the order they are answered and are never cleared during a test.
        ''' </summary>
        Public ReadOnly Codes As New List(Of String)
        ''' <summary>
        ''' One action per form type; calling On again for a type replaces the earlier action.
        ''' </summary>
        Private ReadOnly actions As New Dictionary(Of Type, Action(Of Form))
        ''' <summary>
        ''' Holds forms already handled, so a form that is still closing is not handled twice on the
        ''' next tick.
        ''' </summary>
        Private ReadOnly answered As New HashSet(Of Form)
        ''' <summary>
        ''' A Windows Forms timer ticks on the UI thread and keeps ticking while a modal dialog runs
        ''' its message loop, so it can answer dialogs that block the test.
        ''' </summary>
        Private WithEvents timer As New Timer() With {.Interval = 50}

        Public Sub New()
            timer.Start()
        End Sub

        Public Sub [On](Of T As Form)(ByVal action As Action(Of T))
            actions(GetType(T)) = Sub(f) action(DirectCast(f, T))
        End Sub

        Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If Not f.Visible OrElse answered.Contains(f) Then Continue For
                If f.Text.StartsWith("簡易入力ソフト（") Then
                    answered.Add(f)
                    ' The title prefix 簡易入力ソフト（ is 8 characters, so the next 6 are the ID. For
                    ' example, 簡易入力ソフト（QK0003） gives QK0003.
                    Dim code As String = f.Text.Substring(8, 6)
                    Codes.Add(code)
                    ' IDs starting with Q are questions and are answered Yes; all others get OK.
                    f.DialogResult = If(code.StartsWith("Q"), DialogResult.Yes, DialogResult.OK)
                    f.Close()
                ElseIf actions.ContainsKey(f.GetType()) Then
                    ' 操作は Tick の外で（操作中のメッセージにも答えられるように）
                    answered.Add(f)
                    Dim action As Action(Of Form) = actions(f.GetType())
                    Dim dialog As Form = f
                    ' The action is queued to run after this tick returns, so the timer can still
                    ' answer messages the action raises.
                    f.BeginInvoke(New MethodInvoker(Sub() action(dialog)))
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            timer.Dispose()
        End Sub

    End Class

End Class
