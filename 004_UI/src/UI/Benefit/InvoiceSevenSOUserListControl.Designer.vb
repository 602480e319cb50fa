Namespace UI.Benefit
Partial Class InvoiceSevenSOUserListControl
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InvoiceSevenSOUserListControl))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tlb_Sep1 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_Return = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Menu = New System.Windows.Forms.ToolBar()
        Me.tlb_btn_New = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep2 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_Delete = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep3 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_Open = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_Print = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep5 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_BatchPrint = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep6 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Maryuau = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep7 = New System.Windows.Forms.ToolBarButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btn_SetServiceCode = New System.Windows.Forms.Button()
        Me.btn_SetServiceMonth = New System.Windows.Forms.Button()
        Me.btn_Reset = New System.Windows.Forms.Button()
        Me.lbl_Teikyo = New System.Windows.Forms.Label()
        Me.lbl_AfterUserCount = New System.Windows.Forms.Label()
        Me.lbl_Kensu = New System.Windows.Forms.Label()
        Me.btn_Reference = New System.Windows.Forms.Button()
        Me.lbl_BeforeUserCount = New System.Windows.Forms.Label()
        Me.lbl_Ninzu = New System.Windows.Forms.Label()
        Me.btn_Commit = New System.Windows.Forms.Button()
        Me.btn_Input = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Manual = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ServiceMasterControl = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_UserLedgerForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_InsuranceLedgerForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_OfficeLedgerControl = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.grp_ServiceInfo = New System.Windows.Forms.GroupBox()
        Me.idt_ServiceMonth = New CustomControl.CustomDateTime()
        Me.tab_InvoiceSevenSO = New System.Windows.Forms.TabControl()
        Me.tab_Before = New System.Windows.Forms.TabPage()
        Me.spr_BeforeInvoiceSevenSO = New System.Windows.Forms.DataGridView()
        Me.tab_After = New System.Windows.Forms.TabPage()
        Me.spr_AfterInvoiceSevenSO = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.icmb_Hyoji = New CustomControl.CustomComboBox()
        Me.spr_ConditionInvoiceSevenSO = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MenuStrip1.SuspendLayout()
        Me.grp_ServiceInfo.SuspendLayout()
        Me.tab_InvoiceSevenSO.SuspendLayout()
        Me.tab_Before.SuspendLayout()
        CType(Me.spr_BeforeInvoiceSevenSO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_After.SuspendLayout()
        CType(Me.spr_AfterInvoiceSevenSO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_ConditionInvoiceSevenSO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlb_Sep1
        '
        Me.tlb_Sep1.Name = "tlb_Sep1"
        Me.tlb_Sep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tlb_btn_Return
        '
        Me.tlb_btn_Return.ImageIndex = 11
        Me.tlb_btn_Return.Name = "tlb_btn_Return"
        Me.tlb_btn_Return.Text = "   閉じる   "
        '
        'tlb_Menu
        '
        Me.tlb_Menu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlb_Menu.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tlb_Menu.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tlb_btn_Return, Me.tlb_Sep1, Me.tlb_btn_New, Me.tlb_Sep2, Me.tlb_btn_Delete, Me.tlb_Sep3, Me.tlb_btn_Open, Me.tlb_Sep, Me.tlb_btn_Print, Me.tlb_Sep5, Me.tlb_btn_BatchPrint, Me.tlb_Sep6, Me.tlb_Maryuau, Me.tlb_Sep7})
        Me.tlb_Menu.ButtonSize = New System.Drawing.Size(100, 50)
        Me.tlb_Menu.Divider = False
        Me.tlb_Menu.Dock = System.Windows.Forms.DockStyle.None
        Me.tlb_Menu.DropDownArrows = True
        Me.tlb_Menu.ImageList = Me.ImageList1
        Me.tlb_Menu.Location = New System.Drawing.Point(266, 22)
        Me.tlb_Menu.Name = "tlb_Menu"
        Me.tlb_Menu.ShowToolTips = True
        Me.tlb_Menu.Size = New System.Drawing.Size(798, 55)
        Me.tlb_Menu.TabIndex = 1
        Me.tlb_Menu.TabStop = True
        '
        'tlb_btn_New
        '
        Me.tlb_btn_New.ImageIndex = 12
        Me.tlb_btn_New.Name = "tlb_btn_New"
        Me.tlb_btn_New.Text = "新規作成"
        '
        'tlb_Sep2
        '
        Me.tlb_Sep2.Name = "tlb_Sep2"
        Me.tlb_Sep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tlb_btn_Delete
        '
        Me.tlb_btn_Delete.ImageIndex = 14
        Me.tlb_btn_Delete.Name = "tlb_btn_Delete"
        Me.tlb_btn_Delete.Text = "削除"
        '
        'tlb_Sep3
        '
        Me.tlb_Sep3.Name = "tlb_Sep3"
        Me.tlb_Sep3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tlb_btn_Open
        '
        Me.tlb_btn_Open.ImageIndex = 13
        Me.tlb_btn_Open.Name = "tlb_btn_Open"
        Me.tlb_btn_Open.Text = "参照"
        '
        'tlb_Sep
        '
        Me.tlb_Sep.Name = "tlb_Sep"
        Me.tlb_Sep.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tlb_btn_Print
        '
        Me.tlb_btn_Print.ImageIndex = 15
        Me.tlb_btn_Print.Name = "tlb_btn_Print"
        Me.tlb_btn_Print.Text = "印刷"
        '
        'tlb_Sep5
        '
        Me.tlb_Sep5.Name = "tlb_Sep5"
        Me.tlb_Sep5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tlb_btn_BatchPrint
        '
        Me.tlb_btn_BatchPrint.ImageIndex = 15
        Me.tlb_btn_BatchPrint.Name = "tlb_btn_BatchPrint"
        Me.tlb_btn_BatchPrint.Text = "一括印刷"
        '
        'tlb_Sep6
        '
        Me.tlb_Sep6.Name = "tlb_Sep6"
        Me.tlb_Sep6.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tlb_Maryuau
        '
        Me.tlb_Maryuau.ImageIndex = 16
        Me.tlb_Maryuau.Name = "tlb_Maryuau"
        Me.tlb_Maryuau.Text = "マニュアル"
        '
        'tlb_Sep7
        '
        Me.tlb_Sep7.Name = "tlb_Sep7"
        Me.tlb_Sep7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        Me.ImageList1.Images.SetKeyName(8, "")
        Me.ImageList1.Images.SetKeyName(9, "")
        Me.ImageList1.Images.SetKeyName(10, "")
        Me.ImageList1.Images.SetKeyName(11, "Meu1")
        Me.ImageList1.Images.SetKeyName(12, "Meu2")
        Me.ImageList1.Images.SetKeyName(13, "Meu3")
        Me.ImageList1.Images.SetKeyName(14, "Meu4")
        Me.ImageList1.Images.SetKeyName(15, "Meu5")
        Me.ImageList1.Images.SetKeyName(16, "manyuaru.png")
        '
        'btn_SetServiceCode
        '
        Me.btn_SetServiceCode.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_SetServiceCode.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.btn_SetServiceCode.Location = New System.Drawing.Point(172, 508)
        Me.btn_SetServiceCode.Name = "btn_SetServiceCode"
        Me.btn_SetServiceCode.Size = New System.Drawing.Size(146, DETAILCNT)
        Me.btn_SetServiceCode.TabIndex = 8
        Me.btn_SetServiceCode.Text = "サービスコード確定"
        '
        'btn_SetServiceMonth
        '
        Me.btn_SetServiceMonth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_SetServiceMonth.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.btn_SetServiceMonth.Location = New System.Drawing.Point(201, 45)
        Me.btn_SetServiceMonth.Name = "btn_SetServiceMonth"
        Me.btn_SetServiceMonth.Size = New System.Drawing.Size(100, DETAILCNT)
        Me.btn_SetServiceMonth.TabIndex = 5
        Me.btn_SetServiceMonth.Text = "設定"
        '
        'btn_Reset
        '
        Me.btn_Reset.Enabled = False
        Me.btn_Reset.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Reset.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.btn_Reset.Location = New System.Drawing.Point(201, 45)
        Me.btn_Reset.Name = "btn_Reset"
        Me.btn_Reset.Size = New System.Drawing.Size(100, DETAILCNT)
        Me.btn_Reset.TabIndex = 6
        Me.btn_Reset.Text = "リセット"
        Me.btn_Reset.Visible = False
        '
        'lbl_Teikyo
        '
        Me.lbl_Teikyo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Teikyo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Teikyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lbl_Teikyo.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Teikyo.Location = New System.Drawing.Point(13, 19)
        Me.lbl_Teikyo.Name = "lbl_Teikyo"
        Me.lbl_Teikyo.Size = New System.Drawing.Size(95, 20)
        Me.lbl_Teikyo.TabIndex = 0
        Me.lbl_Teikyo.Text = "提供年月"
        Me.lbl_Teikyo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_AfterUserCount
        '
        Me.lbl_AfterUserCount.Location = New System.Drawing.Point(599, 10)
        Me.lbl_AfterUserCount.Name = "lbl_AfterUserCount"
        Me.lbl_AfterUserCount.Size = New System.Drawing.Size(76, 16)
        Me.lbl_AfterUserCount.TabIndex = 2
        Me.lbl_AfterUserCount.Text = "9999 件"
        Me.lbl_AfterUserCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Kensu
        '
        Me.lbl_Kensu.Location = New System.Drawing.Point(356, 10)
        Me.lbl_Kensu.Name = "lbl_Kensu"
        Me.lbl_Kensu.Size = New System.Drawing.Size(237, 16)
        Me.lbl_Kensu.TabIndex = 3
        Me.lbl_Kensu.Text = "作成済件数："
        Me.lbl_Kensu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_Reference
        '
        Me.btn_Reference.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Reference.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.btn_Reference.Location = New System.Drawing.Point(575, 485)
        Me.btn_Reference.Name = "btn_Reference"
        Me.btn_Reference.Size = New System.Drawing.Size(100, DETAILCNT)
        Me.btn_Reference.TabIndex = 14
        Me.btn_Reference.Text = "詳細情報確認"
        '
        'lbl_BeforeUserCount
        '
        Me.lbl_BeforeUserCount.AutoSize = True
        Me.lbl_BeforeUserCount.Location = New System.Drawing.Point(572, 9)
        Me.lbl_BeforeUserCount.Name = "lbl_BeforeUserCount"
        Me.lbl_BeforeUserCount.Size = New System.Drawing.Size(98, 13)
        Me.lbl_BeforeUserCount.TabIndex = 0
        Me.lbl_BeforeUserCount.Text = "9999／9999 名"
        Me.lbl_BeforeUserCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Ninzu
        '
        Me.lbl_Ninzu.Location = New System.Drawing.Point(454, 9)
        Me.lbl_Ninzu.Name = "lbl_Ninzu"
        Me.lbl_Ninzu.Size = New System.Drawing.Size(118, 16)
        Me.lbl_Ninzu.TabIndex = 5
        Me.lbl_Ninzu.Text = "作成対象人数："
        Me.lbl_Ninzu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Commit
        '
        Me.btn_Commit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Commit.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.btn_Commit.Location = New System.Drawing.Point(570, 485)
        Me.btn_Commit.Name = "btn_Commit"
        Me.btn_Commit.Size = New System.Drawing.Size(100, DETAILCNT)
        Me.btn_Commit.TabIndex = 11
        Me.btn_Commit.Text = "作成"
        '
        'btn_Input
        '
        Me.btn_Input.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Input.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.btn_Input.Location = New System.Drawing.Point(448, 485)
        Me.btn_Input.Name = "btn_Input"
        Me.btn_Input.Size = New System.Drawing.Size(100, DETAILCNT)
        Me.btn_Input.TabIndex = 10
        Me.btn_Input.Text = "詳細設定"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackgroundImage = CType(resources.GetObject("MenuStrip1.BackgroundImage"), System.Drawing.Image)
        Me.MenuStrip1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem, Me.mnu_ServiceMasterControl, Me.mnu_UserLedgerForm, Me.mnu_InsuranceLedgerForm, Me.mnu_OfficeLedgerControl})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1064, 22)
        Me.MenuStrip1.TabIndex = 31
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem
        '
        Me.ToolStripMenuItem.AutoSize = False
        Me.ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_Manual})
        Me.ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, -2, 0, 0)
        Me.ToolStripMenuItem.Name = "ToolStripMenuItem"
        Me.ToolStripMenuItem.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem.Size = New System.Drawing.Size(64, 20)
        Me.ToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        'mnu_Manual
        '
        Me.mnu_Manual.Name = "mnu_Manual"
        Me.mnu_Manual.Size = New System.Drawing.Size(156, 22)
        Me.mnu_Manual.Text = "マニュアル(&M)"
        '
        'mnu_ServiceMasterControl
        '
        Me.mnu_ServiceMasterControl.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnu_ServiceMasterControl.Name = "mnu_ServiceMasterControl"
        Me.mnu_ServiceMasterControl.Size = New System.Drawing.Size(152, BASICRESIDENCECNT)
        Me.mnu_ServiceMasterControl.Text = "単位数マスタ登録を参照"
        '
        'mnu_UserLedgerForm
        '
        Me.mnu_UserLedgerForm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnu_UserLedgerForm.Name = "mnu_UserLedgerForm"
        Me.mnu_UserLedgerForm.Size = New System.Drawing.Size(116, BASICRESIDENCECNT)
        Me.mnu_UserLedgerForm.Text = "利用者台帳を参照"
        '
        'mnu_InsuranceLedgerForm
        '
        Me.mnu_InsuranceLedgerForm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnu_InsuranceLedgerForm.Name = "mnu_InsuranceLedgerForm"
        Me.mnu_InsuranceLedgerForm.Size = New System.Drawing.Size(116, BASICRESIDENCECNT)
        Me.mnu_InsuranceLedgerForm.Text = "保険者台帳を参照"
        '
        'mnu_OfficeLedgerControl
        '
        Me.mnu_OfficeLedgerControl.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnu_OfficeLedgerControl.Name = "mnu_OfficeLedgerControl"
        Me.mnu_OfficeLedgerControl.Size = New System.Drawing.Size(116, BASICRESIDENCECNT)
        Me.mnu_OfficeLedgerControl.Text = "事業所台帳を参照"
        '
        'lbl_Title
        '
        Me.lbl_Title.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.Color.White
        Me.lbl_Title.Location = New System.Drawing.Point(10, 36)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(248, 34)
        Me.lbl_Title.TabIndex = 33
        Me.lbl_Title.Text = "様式第七の三"
        Me.lbl_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp_ServiceInfo
        '
        Me.grp_ServiceInfo.Controls.Add(Me.btn_SetServiceMonth)
        Me.grp_ServiceInfo.Controls.Add(Me.btn_SetServiceCode)
        Me.grp_ServiceInfo.Controls.Add(Me.idt_ServiceMonth)
        Me.grp_ServiceInfo.Controls.Add(Me.lbl_Teikyo)
        Me.grp_ServiceInfo.Controls.Add(Me.btn_Reset)
        Me.grp_ServiceInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_ServiceInfo.Location = New System.Drawing.Point(13, 85)
        Me.grp_ServiceInfo.Name = "grp_ServiceInfo"
        Me.grp_ServiceInfo.Size = New System.Drawing.Size(333, 545)
        Me.grp_ServiceInfo.TabIndex = 2
        Me.grp_ServiceInfo.TabStop = False
        Me.grp_ServiceInfo.Text = "作成情報"
        '
        'idt_ServiceMonth
        '
        Me.idt_ServiceMonth.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.idt_ServiceMonth.CalendarType = CustomControl.JapaneseCalendarInfo.JapaneseCalendarGetType.AD
        Me.idt_ServiceMonth.ComboColor = System.Drawing.Color.White
        Me.idt_ServiceMonth.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.idt_ServiceMonth.Format = CustomControl.CustomDateTime.FormatType.YearMonth
        Me.idt_ServiceMonth.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.idt_ServiceMonth.InitialDate = ""
        Me.idt_ServiceMonth.Location = New System.Drawing.Point(108, 19)
        Me.idt_ServiceMonth.Name = "idt_ServiceMonth"
        Me.idt_ServiceMonth.Size = New System.Drawing.Size(193, 21)
        Me.idt_ServiceMonth.TabIndex = 2
        '
        'tab_InvoiceSevenSO
        '
        Me.tab_InvoiceSevenSO.Controls.Add(Me.tab_Before)
        Me.tab_InvoiceSevenSO.Controls.Add(Me.tab_After)
        Me.tab_InvoiceSevenSO.ItemSize = New System.Drawing.Size(337, 19)
        Me.tab_InvoiceSevenSO.Location = New System.Drawing.Point(363, 85)
        Me.tab_InvoiceSevenSO.Name = "tab_InvoiceSevenSO"
        Me.tab_InvoiceSevenSO.SelectedIndex = 0
        Me.tab_InvoiceSevenSO.Size = New System.Drawing.Size(692, 545)
        Me.tab_InvoiceSevenSO.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tab_InvoiceSevenSO.TabIndex = 3
        '
        'tab_Before
        '
        Me.tab_Before.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.tab_Before.Controls.Add(Me.lbl_BeforeUserCount)
        Me.tab_Before.Controls.Add(Me.spr_BeforeInvoiceSevenSO)
        Me.tab_Before.Controls.Add(Me.lbl_Ninzu)
        Me.tab_Before.Controls.Add(Me.btn_Commit)
        Me.tab_Before.Controls.Add(Me.btn_Input)
        Me.tab_Before.Location = New System.Drawing.Point(4, 23)
        Me.tab_Before.Name = "tab_Before"
        Me.tab_Before.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_Before.Size = New System.Drawing.Size(684, 518)
        Me.tab_Before.TabIndex = 0
        Me.tab_Before.Text = "作成対象一覧"
        '
        'spr_BeforeInvoiceSevenSO
        '
        Me.spr_BeforeInvoiceSevenSO.AllowUserToAddRows = False
        Me.spr_BeforeInvoiceSevenSO.AllowUserToDeleteRows = False
        Me.spr_BeforeInvoiceSevenSO.AllowUserToResizeColumns = False
        Me.spr_BeforeInvoiceSevenSO.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_BeforeInvoiceSevenSO.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.spr_BeforeInvoiceSevenSO.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.spr_BeforeInvoiceSevenSO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.spr_BeforeInvoiceSevenSO.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spr_BeforeInvoiceSevenSO.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.spr_BeforeInvoiceSevenSO.ColumnHeadersHeight = DETAILCNT
        Me.spr_BeforeInvoiceSevenSO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.spr_BeforeInvoiceSevenSO.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.Column6, Me.Column7, Me.Column8, Me.Column9})
        Me.spr_BeforeInvoiceSevenSO.EnableHeadersVisualStyles = False
        Me.spr_BeforeInvoiceSevenSO.Location = New System.Drawing.Point(17, 28)
        Me.spr_BeforeInvoiceSevenSO.MultiSelect = False
        Me.spr_BeforeInvoiceSevenSO.Name = "spr_BeforeInvoiceSevenSO"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(40)
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(141, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spr_BeforeInvoiceSevenSO.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.spr_BeforeInvoiceSevenSO.RowHeadersWidth = 40
        Me.spr_BeforeInvoiceSevenSO.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.spr_BeforeInvoiceSevenSO.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.spr_BeforeInvoiceSevenSO.RowTemplate.Height = 21
        Me.spr_BeforeInvoiceSevenSO.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.spr_BeforeInvoiceSevenSO.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.spr_BeforeInvoiceSevenSO.Size = New System.Drawing.Size(653, 452)
        Me.spr_BeforeInvoiceSevenSO.StandardTab = True
        Me.spr_BeforeInvoiceSevenSO.TabIndex = 9
        '
        'tab_After
        '
        Me.tab_After.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.tab_After.Controls.Add(Me.btn_Reference)
        Me.tab_After.Controls.Add(Me.spr_AfterInvoiceSevenSO)
        Me.tab_After.Controls.Add(Me.lbl_AfterUserCount)
        Me.tab_After.Controls.Add(Me.lbl_Kensu)
        Me.tab_After.Controls.Add(Me.icmb_Hyoji)
        Me.tab_After.Location = New System.Drawing.Point(4, 23)
        Me.tab_After.Name = "tab_After"
        Me.tab_After.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_After.Size = New System.Drawing.Size(684, 518)
        Me.tab_After.TabIndex = 1
        Me.tab_After.Text = "作成結果一覧"
        '
        'spr_AfterInvoiceSevenSO
        '
        Me.spr_AfterInvoiceSevenSO.AllowUserToAddRows = False
        Me.spr_AfterInvoiceSevenSO.AllowUserToDeleteRows = False
        Me.spr_AfterInvoiceSevenSO.AllowUserToResizeColumns = False
        Me.spr_AfterInvoiceSevenSO.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_AfterInvoiceSevenSO.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.spr_AfterInvoiceSevenSO.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.spr_AfterInvoiceSevenSO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.spr_AfterInvoiceSevenSO.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spr_AfterInvoiceSevenSO.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.spr_AfterInvoiceSevenSO.ColumnHeadersHeight = DETAILCNT
        Me.spr_AfterInvoiceSevenSO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.spr_AfterInvoiceSevenSO.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn11})
        Me.spr_AfterInvoiceSevenSO.EnableHeadersVisualStyles = False
        Me.spr_AfterInvoiceSevenSO.Location = New System.Drawing.Point(23, 28)
        Me.spr_AfterInvoiceSevenSO.MultiSelect = False
        Me.spr_AfterInvoiceSevenSO.Name = "spr_AfterInvoiceSevenSO"
        Me.spr_AfterInvoiceSevenSO.ReadOnly = True
        Me.spr_AfterInvoiceSevenSO.RowHeadersVisible = False
        DataGridViewCellStyle7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.spr_AfterInvoiceSevenSO.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.spr_AfterInvoiceSevenSO.RowTemplate.Height = 21
        Me.spr_AfterInvoiceSevenSO.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.spr_AfterInvoiceSevenSO.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.spr_AfterInvoiceSevenSO.Size = New System.Drawing.Size(652, 452)
        Me.spr_AfterInvoiceSevenSO.StandardTab = True
        Me.spr_AfterInvoiceSevenSO.TabIndex = 13
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn5.HeaderText = "氏名"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 305
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.NullValue = Nothing
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn6.HeaderText = "被保険者番号"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 98
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn7.HeaderText = "証記載" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "保険者"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Width = 60
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn8.HeaderText = "サービスコード"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Width = 110
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "#,##0"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn9.HeaderText = "単位数"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn9.Width = 60
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Column9"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Visible = False
        Me.DataGridViewTextBoxColumn11.Width = 5
        '
        'icmb_Hyoji
        '
        Me.icmb_Hyoji.AllowSpace = CustomControl.CustomComboBox.DataType.AllType
        Me.icmb_Hyoji.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_Hyoji.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_Hyoji.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_Hyoji.FormattingEnabled = True
        Me.icmb_Hyoji.IntegralHeight = False
        Me.icmb_Hyoji.Location = New System.Drawing.Point(23, 6)
        Me.icmb_Hyoji.Name = "icmb_Hyoji"
        Me.icmb_Hyoji.Size = New System.Drawing.Size(202, 21)
        Me.icmb_Hyoji.SubItems = CType(resources.GetObject("icmb_Hyoji.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_Hyoji.TabIndex = 12
        '
        'spr_ConditionInvoiceSevenSO
        '
        Me.spr_ConditionInvoiceSevenSO.AllowUserToAddRows = False
        Me.spr_ConditionInvoiceSevenSO.AllowUserToDeleteRows = False
        Me.spr_ConditionInvoiceSevenSO.AllowUserToResizeColumns = False
        Me.spr_ConditionInvoiceSevenSO.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_ConditionInvoiceSevenSO.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.spr_ConditionInvoiceSevenSO.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.spr_ConditionInvoiceSevenSO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.spr_ConditionInvoiceSevenSO.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spr_ConditionInvoiceSevenSO.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.spr_ConditionInvoiceSevenSO.ColumnHeadersHeight = DETAILCNT
        Me.spr_ConditionInvoiceSevenSO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.spr_ConditionInvoiceSevenSO.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn12, Me.Column2})
        Me.spr_ConditionInvoiceSevenSO.EnableHeadersVisualStyles = False
        Me.spr_ConditionInvoiceSevenSO.Location = New System.Drawing.Point(23, 168)
        Me.spr_ConditionInvoiceSevenSO.MultiSelect = False
        Me.spr_ConditionInvoiceSevenSO.Name = "spr_ConditionInvoiceSevenSO"
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        DataGridViewCellStyle15.Padding = New System.Windows.Forms.Padding(41)
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spr_ConditionInvoiceSevenSO.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.spr_ConditionInvoiceSevenSO.RowHeadersVisible = False
        DataGridViewCellStyle16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        Me.spr_ConditionInvoiceSevenSO.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.spr_ConditionInvoiceSevenSO.RowTemplate.Height = 21
        Me.spr_ConditionInvoiceSevenSO.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.spr_ConditionInvoiceSevenSO.Size = New System.Drawing.Size(308, 421)
        Me.spr_ConditionInvoiceSevenSO.StandardTab = True
        Me.spr_ConditionInvoiceSevenSO.TabIndex = 7
        '
        'Column1
        '
        Me.Column1.HeaderText = ""
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 25
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn4.HeaderText = "証記載" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "保険者"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 65
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn10.HeaderText = "コード"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn10.Width = 70
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn12.HeaderText = "サービス名称"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn12.Width = 310
        '
        'Column2
        '
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        Me.Column2.Visible = False
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.Frozen = True
        Me.DataGridViewCheckBoxColumn1.HeaderText = ""
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn1.Width = 20
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "氏名"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 220
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn2.Frozen = True
        Me.DataGridViewTextBoxColumn2.HeaderText = "被保険者番号"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 98
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn3.Frozen = True
        Me.DataGridViewTextBoxColumn3.HeaderText = "証記載" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "保険者"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 70
        '
        'Column6
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle23
        Me.Column6.Frozen = True
        Me.Column6.HeaderText = "要支援" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "状態区分等"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column7
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle24
        Me.Column7.Frozen = True
        Me.Column7.HeaderText = "施設所在" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "保険者番号"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 90
        '
        'Column8
        '
        Me.Column8.Frozen = True
        Me.Column8.HeaderText = "Column8"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Visible = False
        '
        'Column9
        '
        Me.Column9.Frozen = True
        Me.Column9.HeaderText = "（フリガナ）"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column9.Visible = False
        '
        'InvoiceSevenSOUserListControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1064, 642)
        Me.Controls.Add(Me.spr_ConditionInvoiceSevenSO)
        Me.Controls.Add(Me.tab_InvoiceSevenSO)
        Me.Controls.Add(Me.grp_ServiceInfo)
        Me.Controls.Add(Me.lbl_Title)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.tlb_Menu)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "InvoiceSevenSOUserListControl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "簡易入力ソフト　　<事業所が設定されていません>"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.grp_ServiceInfo.ResumeLayout(False)
        Me.tab_InvoiceSevenSO.ResumeLayout(False)
        Me.tab_Before.ResumeLayout(False)
        Me.tab_Before.PerformLayout()
        CType(Me.spr_BeforeInvoiceSevenSO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_After.ResumeLayout(False)
        CType(Me.spr_AfterInvoiceSevenSO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_ConditionInvoiceSevenSO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
