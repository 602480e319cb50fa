Imports Business.Master
Imports Business.Master.TO
Imports CustomControl

Namespace UI.SCR

    ''' <summary>
    ''' 単位数マスタ（参照）。サービス種類コード・サービス項目コード・提供年月でサービスコードを引き、
    ''' 名称と単位数を表示する。
    ''' </summary>
    Public Class ServiceMasterControl
        Inherits UI.Ledger.LedgerViewForm

        ''' <summary>
        ''' The kind code takes at most 2 characters and the item code at most 4.
        ''' </summary>
        Private ReadOnly txtKind As New TextBox()
        Private ReadOnly txtItem As New TextBox()
        Private ReadOnly dtMonth As New CustomDateTime()

        Public Sub New()
            MyBase.New("単位数マスタ（参照）")
            Dim panel As New FlowLayoutPanel()
            panel.Dock = DockStyle.Top
            panel.Height = 34
            txtKind.MaxLength = 2
            txtKind.Width = 30
            txtItem.MaxLength = 4
            txtItem.Width = 50
            dtMonth.Size = New Size(193, 21)
            Dim btnSearch As New Button()
            btnSearch.Text = "検索"
            AddHandler btnSearch.Click, Sub(sender As Object, e As EventArgs) Display(AddressOf Search)
            panel.Controls.AddRange(New Control() {New Label() With {.Text = "サービス種類", .AutoSize = True}, txtKind,
                                                   New Label() With {.Text = "項目", .AutoSize = True}, txtItem,
                                                   New Label() With {.Text = "提供年月", .AutoSize = True}, dtMonth, btnSearch})
            Controls.Add(panel)
            ' Pressing Enter runs the same search as the button.
            AcceptButton = btnSearch
        End Sub

        ''' <summary>提供年月に請求対象の月を出して、検索を待つ。</summary>
        Protected Overrides Sub Fill(ByVal info As CommonInfo)
            ' Only the month is filled in. Results appear after the first search.
            UIDateUtil.SetOfferMonth(dtMonth)
        End Sub

        ''' <summary>サービスコードを引いて表示する（無ければ第4引数を True にしてもう一度引き、それでも無ければ総合事業のサービスコードを引く）。</summary>
        Private Sub Search()
            ' The kind code is trimmed and upper-cased, and the item code is only trimmed. For
            ' example, " a1 " gives "A1".
            Dim kind As String = txtKind.Text.Trim().ToUpperInvariant()
            Dim item As String = txtItem.Text.Trim()
            Dim month As String = dtMonth.DominicalDate
            ' Tried first with the fourth argument False, then again with True when nothing is
            ' found.
            Dim careService As CareService = ServiceMaster.GetInstance().GetCareService(kind, item, month, False, True)
            If careService Is Nothing Then
                careService = ServiceMaster.GetInstance().GetCareService(kind, item, month, True, True)
            End If
            If careService Is Nothing Then
                ' 介護サービスに無ければ総合事業（標準 000000）のサービスコードを引く
                Dim enterpriseService As EnterpriseService = ServiceMaster.GetInstance().GetEnterpriseService(kind, item, month, "000000")
                If enterpriseService Is Nothing Then
                    ' Shown when none of the three lookups finds a code.
                    AddRow("", "該当するサービスコードはありません。")
                    Return
                End If
                ' The code shown is built from the typed inputs, not read from the master.
                AddRow("サービスコード", kind & item)
                AddRow("サービス名称", enterpriseService.GetServiceName())
                ' "#,0" groups thousands. For example, 1234 shows as "1,234".
                AddRow("単位数", enterpriseService.GetUnitage().ToString("#,0"))
                Return
            End If
            AddRow("サービスコード", careService.GetServiceKindCode() & careService.GetServiceItemCode())
            AddRow("サービス名称", careService.GetServiceName())
            AddRow("単位数", careService.GetUnitage().ToString("#,0"))
            ' Only care service codes have a unitage calculation type; enterprise codes show no
            ' such row.
            AddRow("単位数算定区分", careService.GetUnitageType())
        End Sub

    End Class

End Namespace
