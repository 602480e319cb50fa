Imports System.IO
Imports System.Reflection
Imports UI
Imports UI.Benefit

''' <summary>
''' 様式第七（"43"）・様式第七の二（"46"）の一覧画面（7111）の仕事を、メニューと同じ開き方で画面の操作から動かす。
''' モーダルの画面・メッセージはタイマーで操作して閉じる。各テストは自分の提供年月を使う。
''' </summary>
Public Class InvoiceSevenTests

    ''' <summary>
    ''' Instance members of any visibility, but never Shared ones; each reflection lookup in this
    ''' class uses these flags, and Member adds DeclaredOnly to them.
    ''' </summary>
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    ''' <summary>
    ''' xUnit builds a new instance of the class for every test, so the login runs once before each
    ''' test.
    ''' </summary>
    Public Sub New()
        TestDb.Login()
    End Sub

    ''' <summary>閉じた時の通知を数えるメニュー役</summary>
    Private Class Observer
        Implements IUIObserver
        ''' <summary>
        ''' The counter starts at zero. Every Done call from a screen adds one, so a test can check
        ''' that closing reports back exactly once.
        ''' </summary>
        Public DoneCount As Integer
        Public Sub Done() Implements IUIObserver.Done
            DoneCount += 1
        End Sub
    End Class

#Region "画面の操作"

    ''' <summary>
    ''' Reads a property or field by name from the runtime type upward, one declared level at a
    ''' time, so private members of base classes are found as well. At each level a property wins
    ''' over a field of the same name. A name absent from every level ends in an exception once the
    ''' walk passes Object and the type becomes Nothing.
    ''' </summary>
    Private Shared Function Member(ByVal target As Object, ByVal name As String) As Object
        Dim type As Type = target.GetType()
        Do
            Dim prop As PropertyInfo = type.GetProperty(name, Flags Or BindingFlags.DeclaredOnly)
            If prop IsNot Nothing Then Return prop.GetValue(target, Nothing)
            Dim field As FieldInfo = type.GetField(name, Flags Or BindingFlags.DeclaredOnly)
            If field IsNot Nothing Then Return field.GetValue(target)
            type = type.BaseType
        Loop
    End Function

    ''' <summary>
    ''' Casting the member to DataGridView fails when the name refers to something else.
    ''' </summary>
    Private Shared Function Grid(ByVal screen As Form, ByVal name As String) As DataGridView
        Return CType(Member(screen, name), DataGridView)
    End Function

    Private Shared Function Combo(ByVal screen As Form, ByVal name As String) As ComboBox
        Return CType(Member(screen, name), ComboBox)
    End Function

    ''' <summary>画面のイベント処理（sender, e）を呼ぶ</summary>
    Private Shared Sub Handler(ByVal target As Object, ByVal name As String)
        ' The sender is passed as Nothing, so this only suits handlers that ignore it. DoEvents
        ' lets messages queued by the handler run before the test checks the screen.
        target.GetType().GetMethod(name, Flags).Invoke(target, New Object() {Nothing, EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>ツールバーのボタンを押す</summary>
    Private Shared Sub ToolBar(ByVal screen As Form, ByVal button As String)
        ' Every toolbar button goes through the single handler tlb_Menu_ButtonClick, which must
        ' tell the buttons apart by the event args. So the args are built around the screen's own
        ' ToolBarButton instance.
        Dim args As New ToolBarButtonClickEventArgs(CType(Member(screen, button), ToolBarButton))
        screen.GetType().GetMethod("tlb_Menu_ButtonClick", Flags).Invoke(screen, New Object() {Nothing, args})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' action の間に開くモーダルの画面を dialog に渡す（True で処理済み）。メッセージボックスは題名を記録し answer で閉じる。
    ''' </summary>
    Private Shared Function WithDialogs(ByVal action As Action, Optional ByVal dialog As Func(Of Form, Boolean) = Nothing,
                                        Optional ByVal answer As DialogResult = DialogResult.Yes) As List(Of String)
        ' Captions are kept in the order the message boxes appeared. The list is empty when none
        ' appeared.
        Dim captions As New List(Of String)
        ' Forms already passed on are skipped on later ticks. A form is added before the callback
        ' runs, because the callback's own DoEvents can fire another tick while the same form is
        ' still open.
        Dim handled As New HashSet(Of Form)
        Dim failure As Exception = Nothing
        ' A Windows Forms timer ticks on the UI thread. It keeps firing while the action sits
        ' inside a modal ShowDialog loop, so the test can operate the dialog that blocks it.
        Dim timer As New Timer() With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                ' The list is copied first, because closing a form inside the loop changes
                ' Application.OpenForms.
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If Not f.Visible OrElse Not f.Modal OrElse handled.Contains(f) Then Continue For
                    ' Message boxes are recognised by type name. Setting DialogResult closes the
                    ' modal box with the chosen answer. Each box is answered the same way, and
                    ' nothing is passed to the dialog callback.
                    If f.GetType().Name = "MessageBoxForm" Then
                        handled.Add(f)
                        captions.Add(f.Text)
                        f.DialogResult = answer
                    ElseIf dialog IsNot Nothing AndAlso TypeOf f IsNot PrintPreviewForm Then
                        handled.Add(f)
                        Try
                            ' A callback returning False puts the form back, so a later tick
                            ' offers it again.
                            If Not dialog(f) Then handled.Remove(f)
                        Catch ex As Exception
                            ' An exception thrown inside Tick cannot reach the test. It is kept,
                            ' and the form is closed so the blocked action can return. The
                            ' exception is then thrown again after the action.
                            failure = ex
                            f.Close()
                        End Try
                    End If
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            ' The timer is stopped even when the action throws, so no later tick touches forms
            ' belonging to another test.
            timer.Stop()
            timer.Dispose()
        End Try
        If failure IsNot Nothing Then Throw New Exception("画面の操作に失敗", failure)
        Return captions
    End Function

    ''' <summary>
    ''' メニュー（MenuForm.OpenSeven）と同じく種類を決めて一覧画面を開き、リセット → 提供年月 → 設定 → 新規作成 と進める。
    ''' </summary>
    Private Shared Function Open(ByVal kind As String, ByVal month As String, Optional ByVal observer As Observer = Nothing) As InvoiceSevenUserListControl
        ' The kind code is set before Show, so the screen opens for that kind. A screen opened
        ' without an observer still gets one.
        Dim screen As New InvoiceSevenUserListControl()
        screen.serviceKindCode = kind
        screen.Show(If(observer, New Observer()))
        Application.DoEvents()
        ' The steps run in a fixed order. Reset first, then the month is written into the date
        ' control and confirmed, and only then does New start the creation work for that month.
        Handler(screen, "btn_Reset_Click")
        CType(Member(screen, "idt_ServiceMonth"), CustomControl.CustomDateTime).DominicalDate = month
        Handler(screen, "btn_SetServiceMonth_Click")
        ToolBar(screen, "tlb_btn_New")
        Return screen
    End Function

    ''' <summary>事業所条件設定 → 利用者条件設定</summary>
    Private Shared Sub SetConditions(ByVal screen As Form)
        Handler(screen, "btn_SetOffice_Click")
        Handler(screen, "btn_SetUser_Click")
    End Sub

    ''' <summary>
    ''' Returns the first row whose cell in the given column equals the number, or -1 when no row
    ''' matches. An empty cell compares as not equal instead of throwing.
    ''' </summary>
    Private Shared Function RowOf(ByVal view As DataGridView, ByVal column As Integer, ByVal insuredNo As String) As Integer
        For i As Integer = 0 To view.RowCount - 1
            If insuredNo.Equals(CStr(view.Rows(i).Cells(column).Value)) Then Return i
        Next
        Return -1
    End Function

    Private Shared Sub SelectRow(ByVal view As DataGridView, ByVal row As Integer)
        ' Only the given row stays selected. The current cell is moved to column 1 of that row. A
        ' row of -1 throws, so a missing user stops the test here.
        view.ClearSelection()
        view.Rows(row).Selected = True
        view.CurrentCell = view.Rows(row).Cells(1)
    End Sub

    ''' <summary>コードの項目を選ぶ</summary>
    Private Shared Sub Choose(ByVal target As Form, ByVal name As String, ByVal code As String)
        ' Every item is checked, so the last item whose code matches stays selected. An unknown
        ' code leaves the selection as it was.
        Dim box As CustomControl.CustomComboBox = CType(Member(target, name), CustomControl.CustomComboBox)
        For i As Integer = 0 To box.Items.Count - 1
            If code.Equals(box.SubItems(i)) Then box.SelectedIndex = i
        Next
    End Sub

    ''' <summary>詳細設定で介護支援専門員（と要介護度区分）を選ぶ（InvoiceSevenDetailInputForm の 設定）</summary>
    Private Shared Sub InputCareManager(ByVal screen As Form, ByVal insuredNo As String, ByVal careManagerNo As String, Optional ByVal careStateKaind As String = Nothing)
        ' In the target list the insured number sits in column 2. The row must be selected before
        ' btn_Input opens the detail form for it.
        Dim before As DataGridView = Grid(screen, "spr_BeforeInvoiceSeven")
        SelectRow(before, RowOf(before, 2, insuredNo))
        WithDialogs(Sub() Handler(screen, "btn_Input_Click"),
                    Function(f)
                        ' The care state is chosen only when given. Otherwise the value the detail
                        ' form shows is kept.
                        If careStateKaind IsNot Nothing Then Choose(f, "icmb_CareStateKaind", careStateKaind)
                        Choose(f, "icmb_CareManager", careManagerNo)
                        Handler(f, "btn_Set_Click")
                        Return True
                    End Function)
    End Sub

    ''' <summary>作成対象一覧で利用者にチェックを付けて作成する</summary>
    Private Shared Function Create(ByVal screen As Form, ByVal ParamArray insuredNos() As String) As List(Of String)
        ' Column 0 is the check box. A number missing from the list gives row -1 and throws. With
        ' no numbers passed, nothing is checked, which is how the warning test reaches the
        ' no-selection case.
        Dim before As DataGridView = Grid(screen, "spr_BeforeInvoiceSeven")
        For Each no As String In insuredNos
            before.Rows(RowOf(before, 2, no)).Cells(0).Value = True
        Next
        ' The result is the list of message-box captions raised while creating. An empty list
        ' means creation ran without any warning.
        Return WithDialogs(Sub() Handler(screen, "btn_Commit_Click"))
    End Function

    ''' <summary>作成結果一覧で利用者の行を選ぶ</summary>
    Private Shared Sub SelectResult(ByVal screen As Form, ByVal insuredNo As String)
        ' In the result list the insured number is in column 1, not column 2 as in the target
        ' list.
        Dim after As DataGridView = Grid(screen, "spr_AfterInvoiceSeven")
        SelectRow(after, RowOf(after, 1, insuredNo))
    End Sub

    Private Shared Function CountForms(ByVal table As String, ByVal month As String, Optional ByVal insuredNo As String = "%") As Integer
        Return TestDb.Count("SELECT COUNT(*) FROM " & table & " WHERE DB_SVSTKY_YMM = ? AND DB_HHS_BAN LIKE ? AND DB_YSK_BAN IN ('12', '24')", month, insuredNo)
    End Function

    Private Shared Function CountClaimYears(ByVal month As String) As Integer
        ' Counts the rows of the month in T3INF01 whose code column holds '7111'.
        Return TestDb.Count("SELECT COUNT(*) FROM T3INF01 WHERE DB_TSY_YMM = ? AND DB_KKNJHOSKB_BAN = '7111'", month)
    End Function

    Private Shared Function PrintFolder() As String
        ' A new GUID gives each print test its own empty folder name. The folder is not created
        ' here, and tests read their printed files from it afterwards.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "seven-print-" & Guid.NewGuid().ToString("N"))
        ' This is a process-wide variable. Each test that sets it clears it again and deletes the
        ' folder in its Finally block.
        Environment.SetEnvironmentVariable("CAREBILLING_PRINT", folder)
        Return folder
    End Function

#End Region

    <Fact>
    Public Sub SetServiceMonthLoadsConditionListsForTheKind()
        Dim screen As InvoiceSevenUserListControl = Open("46", "202604")
        Try
            ' The private offerService field holds what the month setting stored. Kind "46" yields
            ' style number "24".
            Dim offer As Business.Benefit.TO.InvoiceSevenOfferService = CType(Member(screen, "offerService"), Business.Benefit.TO.InvoiceSevenOfferService)
            Assert.Equal("202604", offer.GetServiceMonth())
            Assert.Equal("46", offer.GetServiceKindCode())
            Assert.Equal("24", offer.GetInvoiceSevenStyleNo())
            Assert.StartsWith("簡易入力ソフト　様式第七の二", screen.Text)
            ' Both condition lists must have been filled for this kind once the month was set.
            Assert.True(Combo(screen, "icmb_NursingPreventionSupportExpense").Items.Count > 0)
            Assert.True(Combo(screen, "icmb_FirstTime").Items.Count > 0)
            Assert.True(CType(Member(screen, "btn_SetOffice"), Button).Enabled)
        Finally
            screen.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub TargetUsersFollowTheKindsPlanDivision()
        ' Both kinds are opened for the same month, so the two target lists differ only by kind.
        Dim nursing As InvoiceSevenUserListControl = Open("43", "202605")
        Dim prevention As InvoiceSevenUserListControl = Open("46", "202605")
        Try
            ' Reads the insured number from column 2 of every row in the target list.
            Dim users = Function(screen As Form) Grid(screen, "spr_BeforeInvoiceSeven").Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(2).Value)).ToList()
            ' The nursing list is sorted before comparing, so only its members are checked. The
            ' prevention list is compared in the order shown.
            Assert.Equal(New String() {"0000000001", "0000000002", "0000000005"}, users(nursing).OrderBy(Function(s) s).ToArray())
            Assert.Equal(New String() {"0000000003", "0000000006"}, users(prevention).ToArray())
            ' Before anything is created, the result list of a fresh month is empty.
            Assert.Equal(0, Grid(nursing, "spr_AfterInvoiceSeven").RowCount)
        Finally
            nursing.Dispose()
            prevention.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub OfficeAndUserConditionsOpenTheTargetList()
        Dim screen As InvoiceSevenUserListControl = Open("43", "202606")
        Try
            ' The target list stays disabled until both office and user conditions are set.
            Assert.False(Grid(screen, "spr_BeforeInvoiceSeven").Enabled)
            SetConditions(screen)
            Assert.True(Grid(screen, "spr_BeforeInvoiceSeven").Enabled)
            Assert.True(CType(Member(screen, "btn_Commit"), Button).Enabled)
            ' After the office condition is set, its button can no longer be pressed.
            Assert.False(CType(Member(screen, "btn_SetOffice"), Button).Enabled)
            Assert.Equal(1, Grid(screen, "spr_BeforeInvoiceSeven").SelectedRows.Count)
        Finally
            screen.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub DetailInputSetsTheCareManagerOfTheRow()
        Dim screen As InvoiceSevenUserListControl = Open("43", "202607")
        Try
            SetConditions(screen)
            ' Care state code "2" is passed. The row then shows its label in column 4 and the care
            ' manager number in column 5.
            InputCareManager(screen, "0000000001", "23456789", "2")
            Dim before As DataGridView = Grid(screen, "spr_BeforeInvoiceSeven")
            Dim row As DataGridViewRow = before.Rows(RowOf(before, 2, "0000000001"))
            Assert.Equal("要介護３・４・５", CStr(row.Cells(4).Value))
            Assert.Equal("23456789", CStr(row.Cells(5).Value))
            ' Column 7 holds the creation-user object behind the row. The detail form must update
            ' this object as well as the visible cells.
            Dim user As Business.Benefit.TO.InvoiceSevenCreationUser = CType(row.Cells(7).Value, Business.Benefit.TO.InvoiceSevenCreationUser)
            Assert.Equal("2", user.GetCareStateKaindCode())
            Assert.Equal("23456789", user.GetChargeCareManagerNumber())
        Finally
            screen.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CreateWritesTheFormWithTheChosenAddition()
        Dim screen As InvoiceSevenUserListControl = Open("43", "202608")
        Try
            SetConditions(screen)
            ' The first-time addition code "1" is chosen on the list screen before creating.
            Choose(screen, "icmb_FirstTime", "1")
            InputCareManager(screen, "0000000001", "12345678")
            Assert.Empty(Create(screen, "0000000001"))

            Assert.Equal(1, CountClaimYears("202608"))
            Assert.Equal(1, CountForms("T3KHN01", "202608"))
            ' Two detail rows are expected across item codes '1111' and '4001' for kind '43'.
            Assert.Equal(2, TestDb.Count("SELECT COUNT(*) FROM T3MEI01 WHERE DB_SVSTKY_YMM = ? AND DB_SVSSYU_COD = '43' AND DB_SVSKMK_COD IN ('1111', '4001')", "202608"))
            ' Count returns the single value the query selects, so here it reads the stored amount
            ' instead of a row count.
            Assert.Equal(1386, TestDb.Count("SELECT DB_HKNTNIGKI_SUU FROM T3SYU01 WHERE DB_SVSTKY_YMM = ? AND DB_HHS_BAN = ?", "202608", "0000000001"))
            ' A created user leaves the target list and appears in the result list.
            Assert.Equal(-1, RowOf(Grid(screen, "spr_BeforeInvoiceSeven"), 2, "0000000001"))
            Assert.True(RowOf(Grid(screen, "spr_AfterInvoiceSeven"), 1, "0000000001") >= 0)
        Finally
            screen.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CreatePreventionFormNeedsNoCareManager()
        Dim screen As InvoiceSevenUserListControl = Open("46", "202609")
        Try
            SetConditions(screen)
            Assert.Empty(Create(screen, "0000000003"))
            ' A style '24' form is written with an empty value in DB_KYTCASJGS_BAN, even though no
            ' care manager was entered.
            Assert.Equal(1, TestDb.Count("SELECT COUNT(*) FROM T3KHN01 WHERE DB_SVSTKY_YMM = ? AND DB_YSK_BAN = '24' AND DB_KYTCASJGS_BAN = ''", "202609"))
            Assert.Equal(442, TestDb.Count("SELECT DB_SVS_TNI FROM T3MEI01 WHERE DB_SVSTKY_YMM = ? AND DB_SVSSYU_COD = '46' AND DB_SVSKMK_COD = '1111'", "202609"))
        Finally
            screen.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CreateWithNoUserCheckedWarnsAndWritesNothing()
        Dim screen As InvoiceSevenUserListControl = Open("43", "202610")
        Try
            SetConditions(screen)
            ' Nothing is checked, so the only outcome is one message box with this caption, and no
            ' claim-year or form row is written.
            Assert.Equal(New String() {"簡易入力ソフト（WKN105）"}, Create(screen).ToArray())
            Assert.Equal(0, CountClaimYears("202610"))
            Assert.Equal(0, CountForms("T3KHN01", "202610"))
        Finally
            screen.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub NursingFormWithoutCareManagerIsRefused()
        Dim screen As InvoiceSevenUserListControl = Open("43", "202604")
        Try
            SetConditions(screen)
            ' User 2 has no care manager entered, so creation is refused with this caption and no
            ' form row exists for that user.
            Assert.Equal(New String() {"簡易入力ソフト（WKN100）"}, Create(screen, "0000000002").ToArray())
            Assert.Equal(0, CountForms("T3KHN01", "202604", "0000000002"))
        Finally
            screen.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub DetailReferenceSavesTheEditedRemark()
        Dim screen As InvoiceSevenUserListControl = Open("46", "202603")
        Try
            SetConditions(screen)
            Create(screen, "0000000003")
            SelectResult(screen, "0000000003")
            WithDialogs(Sub() Handler(screen, "btn_Reference_Click"),
                        Function(f)
                            ' 消した回数（DBNull）は元の回数に戻る
                            Grid(f, "spr_Kinkyu").Rows(0).Cells(3).Value = DBNull.Value
                            Assert.Equal(1, CInt(Grid(f, "spr_Kinkyu").Rows(0).Cells(3).Value))
                            ' Column 5 of the first row is the remark. The detail form's own
                            ' commit saves it, and the test then finds it in T3MEI01.
                            Grid(f, "spr_Kinkyu").Rows(0).Cells(5).Value = "AB12"
                            Handler(f, "btn_Commit_Click")
                            Return True
                        End Function)
            Assert.Equal(1, TestDb.Count("SELECT COUNT(*) FROM T3MEI01 WHERE DB_SVSTKY_YMM = ? AND DB_HHS_BAN = ? AND DB_SUM_MEM = 'AB12'", "202603", "0000000003"))
            Assert.Equal(1, CountForms("T3KHN01", "202603", "0000000003"))
        Finally
            screen.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheCreatedForm()
        Dim screen As InvoiceSevenUserListControl = Open("43", "202602")
        Try
            SetConditions(screen)
            InputCareManager(screen, "0000000005", "12345678")
            Create(screen, "0000000005")
            SelectResult(screen, "0000000005")
            ' Deleting asks for confirmation. The default answer Yes lets it go ahead.
            Assert.Equal(New String() {"簡易入力ソフト（QKC066）"}, WithDialogs(Sub() ToolBar(screen, "tlb_btn_Delete")).ToArray())
            ' The form, detail and summary rows of the month are all gone.
            Assert.Equal(0, CountForms("T3KHN01", "202602"))
            Assert.Equal(0, CountForms("T3MEI01", "202602"))
            Assert.Equal(0, CountForms("T3SYU01", "202602"))
            Assert.Equal(0, Grid(screen, "spr_AfterInvoiceSeven").RowCount)
        Finally
            screen.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub PrintWritesTheSelectedForm()
        Dim folder As String = PrintFolder()
        Dim screen As InvoiceSevenUserListControl = Open("46", "202601")
        Try
            SetConditions(screen)
            Create(screen, "0000000003")
            SelectResult(screen, "0000000003")
            ' The first print goes through the toolbar. The preview form is left to the screen,
            ' because WithDialogs never hands it to a callback.
            WithDialogs(Sub() ToolBar(screen, "tlb_btn_Print"))
            ' Exactly one file is expected, so the first print must write only the selected form.
            Dim printed As String() = Directory.GetFiles(folder)
            Assert.Single(printed)
            Dim text As String = File.ReadAllText(printed(0))
            Assert.Contains("介護予防支援介護給付費明細書（様式第七の二）", text)
            Assert.Contains("46-1111", text)
            ' 二度目は印刷が印刷中画面の表示より先に終わる：一度窓を持った画面でも、表示した所で一度だけ閉じる
            Dim failure As Exception = Nothing
            ' DoPrint2 runs on a separate thread. Its exception is caught there and checked after
            ' Join, because an exception on another thread never reaches the test.
            Dim worker As New Threading.Thread(
                Sub()
                    Try
                        screen.GetType().GetMethod("DoPrint2", Flags).Invoke(screen, Nothing)
                    Catch ex As Exception
                        failure = ex
                    End Try
                End Sub)
            worker.Start()
            worker.Join()
            Assert.Null(failure)
            ' The preview form the screen keeps in its PrintPreviewForm member is shown modally
            ' here. It is expected to close by itself.
            Dim preview As PrintPreviewForm = CType(Member(screen, "PrintPreviewForm"), PrintPreviewForm)
            Dim leftOpen As Boolean = False
            ' If the preview is still open after five seconds, the guard closes it and sets
            ' leftOpen, so the test fails instead of hanging.
            Dim guard As New Timer() With {.Interval = 5000}
            AddHandler guard.Tick, Sub()
                                       guard.Stop()
                                       leftOpen = True
                                       preview.DialogResult = DialogResult.Cancel
                                   End Sub
            guard.Start()
            preview.ShowDialog()
            guard.Dispose()
            Assert.False(leftOpen)
            ' The two print runs together leave two files.
            Assert.Equal(2, Directory.GetFiles(folder).Length)
        Finally
            screen.Dispose()
            Environment.SetEnvironmentVariable("CAREBILLING_PRINT", Nothing)
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub BatchPrintWritesEveryListedForm()
        Dim folder As String = PrintFolder()
        Dim screen As InvoiceSevenUserListControl = Open("43", "202512")
        Try
            SetConditions(screen)
            InputCareManager(screen, "0000000001", "12345678")
            InputCareManager(screen, "0000000002", "23456789")
            ' Both users need a care manager first, because kind 43 refuses creation without one.
            Create(screen, "0000000001", "0000000002")
            WithDialogs(Sub() ToolBar(screen, "tlb_btn_BatchPrint"),
                        Function(f)
                            ' In the batch print dialog, the selection print is pressed.
                            Handler(f, "btn_Print_Select_Click")
                            Return True
                        End Function)
            Dim printed As String() = Directory.GetFiles(folder)
            Assert.Equal(2, printed.Length)
            ' Every file written by the batch print must contain the print-output marker.
            Assert.All(printed, Sub(p) Assert.Contains("出力: 印刷", File.ReadAllText(p)))
        Finally
            screen.Dispose()
            Environment.SetEnvironmentVariable("CAREBILLING_PRINT", Nothing)
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub BatchPrintByReadingKeepsFormsOfUsersWithoutAReading()
        ' 読みの無い利用者（鈴木、保険者 131029）だけの請求も、読みの順の一括印刷に出る
        Dim folder As String = PrintFolder()
        ' Only the reading of the user with sequence 3 is blanked. The Finally block writes back
        ' the fixed value, so later tests see the usual reading.
        TestDb.Execute("UPDATE T2RYS01 SET DB_FGN_KNA = '' WHERE DB_SEQ_BAN = 3")
        Dim screen As InvoiceSevenUserListControl = Open("46", "202506")
        Try
            SetConditions(screen)
            Create(screen, "0000000003", "0000000006")
            WithDialogs(Sub() ToolBar(screen, "tlb_btn_BatchPrint"),
                        Function(f)
                            Handler(f, "btn_Print_Select_Click")
                            Return True
                        End Function)
            Assert.Equal(2, Directory.GetFiles(folder).Length)
        Finally
            screen.Dispose()
            TestDb.Execute("UPDATE T2RYS01 SET DB_FGN_KNA = 'ｽｽﾞｷ ｲﾁﾛｳ' WHERE DB_SEQ_BAN = 3")
            Environment.SetEnvironmentVariable("CAREBILLING_PRINT", Nothing)
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub HistoryReopensTheCreatedFormsOfItsOwnKind()
        ' 同じ月に様式第七（43）も作成しておく：様式第七の二の参照には出ない
        Dim nursing As InvoiceSevenUserListControl = Open("43", "202511")
        ' These setup screens are outside the Try block. They are disposed once their forms exist,
        ' so only the screen opened afterwards is used for history.
        SetConditions(nursing)
        InputCareManager(nursing, "0000000001", "12345678")
        Create(nursing, "0000000001")
        nursing.Dispose()
        Dim prevention As InvoiceSevenUserListControl = Open("46", "202511")
        SetConditions(prevention)
        Create(prevention, "0000000003")
        prevention.Dispose()
        ' 同じ月に送信済みの給付管理票（8121）があっても、様式第七の送信済には数えない
        TestDb.Execute("INSERT INTO T3INF01 (DB_JGS_BAN, DB_KKNJHOSKB_BAN, DB_TSY_YMM, DB_SKYYMMJUN_BAN, DB_SKY_YMM, DB_SNDDATTIM_DAT) VALUES (?, '8121', '202511', 99, '202512', '20251210100000')", TestDb.OfficeNo)
        ' 開き直した画面で参照する
        Dim screen As InvoiceSevenUserListControl = Open("46", "202511")
        Try
            Dim after As DataGridView = Grid(screen, "spr_AfterInvoiceSeven")
            ' The result list is emptied, so each row checked afterwards comes from the history
            ' selection and not from earlier state.
            after.RowCount = 0
            Dim sentEnabled As Boolean = True
            WithDialogs(Sub() ToolBar(screen, "tlb_btn_Open"),
                        Function(f)
                            ' Only a sent '8121' row exists for the month, so the sent choice must
                            ' stay disabled.
                            sentEnabled = CType(Member(f, "rdo_Transmission"), RadioButton).Enabled
                            Handler(f, "btn_Select_Click")
                            Return True
                        End Function)
            Assert.False(sentEnabled)
            ' Only the kind-46 form is reopened, though a kind-43 form was created in the same
            ' month.
            Assert.Equal(1, after.RowCount)
            Assert.Equal("0000000003", CStr(after.Rows(0).Cells(1).Value))
            ' After reopening unsent forms this field is True. The next test shows it False for
            ' sent ones.
            Assert.True(CBool(Member(screen, "resultInvoiceSeven")))
            Assert.True(CType(Member(screen, "btn_Reference"), Button).Enabled)
        Finally
            screen.Dispose()
            ' Only the inserted row is deleted, matched by its code, month and sequence 99.
            TestDb.Execute("DELETE FROM T3INF01 WHERE DB_KKNJHOSKB_BAN = '8121' AND DB_TSY_YMM = '202511' AND DB_SKYYMMJUN_BAN = 99")
        End Try
    End Sub

    <Fact>
    Public Sub HistoryShowsSentFormsReadOnly()
        Dim screen As InvoiceSevenUserListControl = Open("46", "202505")
        Try
            SetConditions(screen)
            Create(screen, "0000000003")
            ' Giving the month's '7111' row a claim month and a send timestamp makes the created
            ' form count as sent.
            TestDb.Execute("UPDATE T3INF01 SET DB_SKY_YMM = '202506', DB_SNDDATTIM_DAT = '20250610120000' WHERE DB_TSY_YMM = ? AND DB_KKNJHOSKB_BAN = '7111'", "202505")
            Dim sentChosen As Boolean = False
            Dim historyRows As Integer = -1
            WithDialogs(Sub() ToolBar(screen, "tlb_btn_Open"),
                        Function(f)
                            ' The dialog is expected to preselect the sent choice and list one
                            ' history entry.
                            sentChosen = CType(Member(f, "rdo_Transmission"), RadioButton).Checked
                            historyRows = Grid(f, "spr_HistoryList").RowCount
                            Handler(f, "btn_Select_Click")
                            Return True
                        End Function)
            Assert.True(sentChosen)
            Assert.Equal(1, historyRows)
            Assert.Equal("0000000003", CStr(Grid(screen, "spr_AfterInvoiceSeven").Rows(0).Cells(1).Value))
            Assert.False(CBool(Member(screen, "resultInvoiceSeven")))

            Dim saveShown As Boolean = True
            Dim remarkReadOnly As Boolean = False
            SelectResult(screen, "0000000003")
            ' A form reopened from sent history opens its detail without a save button and with
            ' the remark column read-only. The callback closes it itself.
            WithDialogs(Sub() Handler(screen, "btn_Reference_Click"),
                        Function(f)
                            saveShown = CType(Member(f, "btn_Commit"), Button).Visible
                            remarkReadOnly = Grid(f, "spr_Kinkyu").Columns(5).ReadOnly
                            f.Close()
                            Return True
                        End Function)
            Assert.False(saveShown)
            Assert.True(remarkReadOnly)
        Finally
            screen.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SortOrdersTheResultsAndResetClearsTheScreen()
        Dim screen As InvoiceSevenUserListControl = Open("43", "202510")
        Try
            SetConditions(screen)
            ' 作成対象一覧を氏名で並べ替えても、選んでいた利用者が選ばれたまま
            Dim before As DataGridView = Grid(screen, "spr_BeforeInvoiceSeven")
            SelectRow(before, RowOf(before, 2, "0000000005"))
            ' A header click on column 1 (row -1 is the header) sorts the target list. The
            ' selected user must stay selected after the sort.
            screen.GetType().GetMethod("spr_BeforeInvoiceSeven_ColumnHeaderMouseClick", Flags).Invoke(screen, New Object() {Nothing, New DataGridViewCellMouseEventArgs(1, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))})
            Assert.Equal("0000000005", CStr(before.SelectedRows(0).Cells(2).Value))
            InputCareManager(screen, "0000000001", "12345678")
            InputCareManager(screen, "0000000005", "12345678")
            Create(screen, "0000000001", "0000000005")
            Dim after As DataGridView = Grid(screen, "spr_AfterInvoiceSeven")
            Dim order = Function() after.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)).ToArray()
            ' In the default display order user 5 comes before user 1. Picking index 1 of the
            ' display list reverses them.
            Assert.Equal(New String() {"0000000005", "0000000001"}, order())
            Combo(screen, "icmb_Hyoji").SelectedIndex = 1
            Application.DoEvents()
            Assert.Equal(New String() {"0000000001", "0000000005"}, order())

            ' Reset empties both lists and disables the New toolbar button until a month is set
            ' again.
            Handler(screen, "btn_Reset_Click")
            Assert.Equal(0, after.RowCount)
            Assert.Equal(0, Grid(screen, "spr_BeforeInvoiceSeven").RowCount)
            Assert.False(CType(Member(screen, "tlb_btn_New"), ToolBarButton).Enabled)
        Finally
            screen.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub LedgersAndServiceMasterOpenFromTheMenu()
        Dim screen As InvoiceSevenUserListControl = Open("43", "202509")
        Try
            Handler(screen, "mnu_OfficeLedgerControl_Click")
            Dim office As Form = CType(Member(screen, "officeLedgerControl"), Form)
            Assert.True(office.Visible)
            ' Opening the service master disposes the open office ledger, so only one of the two
            ' stays open.
            Handler(screen, "mnu_ServiceMasterControl_Click")
            Assert.True(office.IsDisposed)
            Assert.True(CType(Member(screen, "serviceMasterControl"), Form).Visible)
            SetConditions(screen)
            Handler(screen, "mnu_UserLedgerForm_Click")
            Dim ledger As Form = CType(Member(screen, "userLedgerControl"), Form)
            Assert.True(ledger.Visible)
            ' After the conditions are set, the user ledger grid lists user 1 in column 1.
            Assert.Contains(Grid(ledger, "grid").Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells(1).Value).Contains("0000000001"))
        Finally
            ' ReferenceModeClose runs before Dispose, so the ledger forms opened from the menu are
            ' handled before the screen goes.
            screen.GetType().GetMethod("ReferenceModeClose", Flags).Invoke(screen, Nothing)
            screen.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CloseDropsEmptyClaimYearsAndReturnsToTheMenu()
        Dim observer As New Observer()
        Dim screen As InvoiceSevenUserListControl = Open("46", "202508", observer)
        SetConditions(screen)
        Create(screen, "0000000003")
        SelectResult(screen, "0000000003")
        ' After the delete, the claim-year row of the month remains until the screen is closed.
        WithDialogs(Sub() ToolBar(screen, "tlb_btn_Delete"))
        Assert.Equal(1, CountClaimYears("202508"))
        ' Return drops the empty claim-year row, reports Done to the observer and disposes the
        ' screen.
        ToolBar(screen, "tlb_btn_Return")
        Assert.Equal(0, CountClaimYears("202508"))
        Assert.Equal(1, observer.DoneCount)
        Assert.True(screen.IsDisposed)

        ' 閉じるボタン（×）でもメニューに戻る
        Dim other As InvoiceSevenUserListControl = Open("43", "202508", observer)
        other.Close()
        Application.DoEvents()
        Assert.Equal(2, observer.DoneCount)
        Assert.True(other.IsDisposed)
    End Sub

    <Fact>
    Public Sub MenuClosingIsCancelledWhileEditingWhenTheUserSaysNo()
        Dim screen As InvoiceSevenUserListControl = Open("43", "202507")
        Try
            SetConditions(screen)
            InputCareManager(screen, "0000000002", "12345678")
            Create(screen, "0000000002")
            SelectResult(screen, "0000000002")
            WithDialogs(Sub() ToolBar(screen, "tlb_btn_Delete"))
            ' The arguments are built as a user close that is not yet cancelled. DoHandle sets
            ' Cancel when the answer to its question is No.
            Dim closing As New FormClosingEventArgs(CloseReason.UserClosing, False)
            ' Answering No to this one question cancels the close. Because the screen stays open,
            ' the claim-year row of the month is not dropped.
            Assert.Equal(New String() {"簡易入力ソフト（QKC004）"}, WithDialogs(Sub() screen.DoHandle(closing), answer:=DialogResult.No).ToArray())
            Assert.True(closing.Cancel)
            Assert.Equal(1, CountClaimYears("202507"))
        Finally
            screen.Dispose()
        End Try
    End Sub

End Class
