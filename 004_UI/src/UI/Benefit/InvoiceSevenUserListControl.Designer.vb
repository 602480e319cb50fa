Namespace UI.Benefit
Partial Class InvoiceSevenUserListControl
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InvoiceSevenUserListControl))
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
        Me.lbl_Kensu = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lbl_AfterUserCount = New System.Windows.Forms.Label()
        Me.lbl_BeforeUserCount = New System.Windows.Forms.Label()
        Me.lbl_Ninzu = New System.Windows.Forms.Label()
        Me.btn_Commit = New System.Windows.Forms.Button()
        Me.btn_Input = New System.Windows.Forms.Button()
        Me.grp_Office = New System.Windows.Forms.GroupBox()
        Me.icmb_WorkNotPlan = New CustomControl.CustomComboBox()
        Me.lbl_WorkNotPlan = New System.Windows.Forms.Label()
        Me.icmb_NursingPreventionSupportExpense = New CustomControl.CustomComboBox()
        Me.lbl_NursingPreventionSupportExpense = New System.Windows.Forms.Label()
        Me.icmb_EldabuNotadmini = New CustomControl.CustomComboBox()
        Me.icmb_TtjgskytType123 = New CustomControl.CustomComboBox()
        Me.lbl_EldabuNotadmini = New System.Windows.Forms.Label()
        Me.lbl_TtjgskytType123 = New System.Windows.Forms.Label()
        Me.icmb_TtjgskytType = New CustomControl.CustomComboBox()
        Me.lbl_TtjgskytType = New System.Windows.Forms.Label()
        Me.icmb_SyokiboOfficeType = New CustomControl.CustomComboBox()
        Me.icmb_SpecialRegionValue = New CustomControl.CustomComboBox()
        Me.icmb_HomeNursingSupportExpense = New CustomControl.CustomComboBox()
        Me.lbl_SyokiboOffice = New System.Windows.Forms.Label()
        Me.btn_SetOffice = New System.Windows.Forms.Button()
        Me.lbl_HomeNursingSupportExpense = New System.Windows.Forms.Label()
        Me.lbl_SpecialRegion = New System.Windows.Forms.Label()
        Me.grp_User = New System.Windows.Forms.GroupBox()
        Me.check_TaiinKasan4 = New System.Windows.Forms.CheckBox()
        Me.check_TaiinKasan3 = New System.Windows.Forms.CheckBox()
        Me.check_TaiinKasan2 = New System.Windows.Forms.CheckBox()
        Me.check_TaiinKasan5 = New System.Windows.Forms.CheckBox()
        Me.check_TaiinKasan1 = New System.Windows.Forms.CheckBox()
        Me.lbl_TaiinKasanHints = New System.Windows.Forms.Label()
        Me.btn_SetUser = New System.Windows.Forms.Button()
        Me.icmb_TaiinKasan = New CustomControl.CustomComboBox()
        Me.icmb_Smbuild = New CustomControl.CustomComboBox()
        Me.lbl_TaiinKasan = New System.Windows.Forms.Label()
        Me.lbl_Smbuild = New System.Windows.Forms.Label()
        Me.icmb_ItakuRen = New CustomControl.CustomComboBox()
        Me.lbl_TuuinRen = New System.Windows.Forms.Label()
        Me.lbl_ItakuRen = New System.Windows.Forms.Label()
        Me.icmb_TuuinRen = New CustomControl.CustomComboBox()
        Me.icmb_Tercare = New CustomControl.CustomComboBox()
        Me.lbl_Tercare = New System.Windows.Forms.Label()
        Me.icmb_Fukugo = New CustomControl.CustomComboBox()
        Me.icmb_Zaitaku = New CustomControl.CustomComboBox()
        Me.icmb_Nakayama = New CustomControl.CustomComboBox()
        Me.icmb_Shyokibo = New CustomControl.CustomComboBox()
        Me.icmb_ILyouKasan = New CustomControl.CustomComboBox()
        Me.icmb_Concentration = New CustomControl.CustomComboBox()
        Me.icmb_FirstTime = New CustomControl.CustomComboBox()
        Me.icmb_ManagementStandard = New CustomControl.CustomComboBox()
        Me.lbl__Fukugo = New System.Windows.Forms.Label()
        Me.lbl__Zaitaku = New System.Windows.Forms.Label()
        Me.lbl_Nakayama = New System.Windows.Forms.Label()
        Me.lbl_Shyokibo = New System.Windows.Forms.Label()
        Me.lbl_ILyouKasan = New System.Windows.Forms.Label()
        Me.lbl_Concentration = New System.Windows.Forms.Label()
        Me.lbl_ManagementStandard = New System.Windows.Forms.Label()
        Me.lbl_FirstTime = New System.Windows.Forms.Label()
        Me.lbl_KoreishaKasan = New System.Windows.Forms.Label()
        Me.lbl_NintiKasan = New System.Windows.Forms.Label()
        Me.lbl_EachKind = New System.Windows.Forms.Label()
        Me.grp_ServiceMonth = New System.Windows.Forms.GroupBox()
        Me.idt_ServiceMonth = New CustomControl.CustomDateTime()
        Me.btn_SetServiceMonth = New System.Windows.Forms.Button()
        Me.lbl_Teikyo = New System.Windows.Forms.Label()
        Me.btn_Reset = New System.Windows.Forms.Button()
        Me.tlb_Menu = New System.Windows.Forms.ToolBar()
        Me.tlb_btn_Return = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep1 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_New = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep2 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_Delete = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep3 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_Open = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_Print = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep6 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_BatchPrint = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep7 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Maryuau = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep8 = New System.Windows.Forms.ToolBarButton()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.grp_SakuseiInfo = New System.Windows.Forms.GroupBox()
        Me.grp_Syogukaizen = New System.Windows.Forms.GroupBox()
        Me.lbl_Syogukaizen = New System.Windows.Forms.Label()
        Me.icmd_Syogukaizen = New CustomControl.CustomComboBox()
        Me.tab_InvoiceSeven = New System.Windows.Forms.TabControl()
        Me.tab_Before = New System.Windows.Forms.TabPage()
        Me.spr_BeforeInvoiceSeven = New System.Windows.Forms.DataGridView()
        Me.Column2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.icmb_NintiKasan = New CustomControl.CustomComboBox()
        Me.icmb_EachKind = New CustomControl.CustomComboBox()
        Me.icmb_KoreishaKasan = New CustomControl.CustomComboBox()
        Me.tab_After = New System.Windows.Forms.TabPage()
        Me.spr_AfterInvoiceSeven = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_Reference = New System.Windows.Forms.Button()
        Me.icmb_Hyoji = New CustomControl.CustomComboBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Manual = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ServiceMasterControl = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_UserLedgerForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_OfficeLedgerControl = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_TaiinKasanHints_Tip = New System.Windows.Forms.ToolTip(Me.components)
        Me.grp_Office.SuspendLayout()
        Me.grp_User.SuspendLayout()
        Me.grp_ServiceMonth.SuspendLayout()
        Me.grp_SakuseiInfo.SuspendLayout()
        Me.grp_Syogukaizen.SuspendLayout()
        Me.tab_InvoiceSeven.SuspendLayout()
        Me.tab_Before.SuspendLayout()
        CType(Me.spr_BeforeInvoiceSeven, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.tab_After.SuspendLayout()
        CType(Me.spr_AfterInvoiceSeven, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_Kensu
        '
        Me.lbl_Kensu.Location = New System.Drawing.Point(392, 6)
        Me.lbl_Kensu.Name = "lbl_Kensu"
        Me.lbl_Kensu.Size = New System.Drawing.Size(219, 19)
        Me.lbl_Kensu.TabIndex = 3
        Me.lbl_Kensu.Text = "作成済件数："
        Me.lbl_Kensu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'lbl_AfterUserCount
        '
        Me.lbl_AfterUserCount.Location = New System.Drawing.Point(617, 5)
        Me.lbl_AfterUserCount.Name = "lbl_AfterUserCount"
        Me.lbl_AfterUserCount.Size = New System.Drawing.Size(57, 20)
        Me.lbl_AfterUserCount.TabIndex = 2
        Me.lbl_AfterUserCount.Text = "999 件"
        Me.lbl_AfterUserCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_BeforeUserCount
        '
        Me.lbl_BeforeUserCount.AutoSize = True
        Me.lbl_BeforeUserCount.Location = New System.Drawing.Point(592, 9)
        Me.lbl_BeforeUserCount.Name = "lbl_BeforeUserCount"
        Me.lbl_BeforeUserCount.Size = New System.Drawing.Size(84, 13)
        Me.lbl_BeforeUserCount.TabIndex = 0
        Me.lbl_BeforeUserCount.Text = "999／999 名"
        Me.lbl_BeforeUserCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Ninzu
        '
        Me.lbl_Ninzu.Location = New System.Drawing.Point(477, 6)
        Me.lbl_Ninzu.Name = "lbl_Ninzu"
        Me.lbl_Ninzu.Size = New System.Drawing.Size(110, 19)
        Me.lbl_Ninzu.TabIndex = 5
        Me.lbl_Ninzu.Text = "作成対象人数："
        Me.lbl_Ninzu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Commit
        '
        Me.btn_Commit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Commit.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.btn_Commit.Location = New System.Drawing.Point(578, 535)
        Me.btn_Commit.Name = "btn_Commit"
        Me.btn_Commit.Size = New System.Drawing.Size(100, 30)
        Me.btn_Commit.TabIndex = 33
        Me.btn_Commit.Text = "作成"
        '
        'btn_Input
        '
        Me.btn_Input.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Input.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.btn_Input.Location = New System.Drawing.Point(472, 535)
        Me.btn_Input.Name = "btn_Input"
        Me.btn_Input.Size = New System.Drawing.Size(100, 30)
        Me.btn_Input.TabIndex = 32
        Me.btn_Input.Text = "詳細設定"
        '
        'grp_Office
        '
        Me.grp_Office.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_Office.Controls.Add(Me.icmb_WorkNotPlan)
        Me.grp_Office.Controls.Add(Me.lbl_WorkNotPlan)
        Me.grp_Office.Controls.Add(Me.icmb_NursingPreventionSupportExpense)
        Me.grp_Office.Controls.Add(Me.lbl_NursingPreventionSupportExpense)
        Me.grp_Office.Controls.Add(Me.icmb_EldabuNotadmini)
        Me.grp_Office.Controls.Add(Me.icmb_TtjgskytType123)
        Me.grp_Office.Controls.Add(Me.lbl_EldabuNotadmini)
        Me.grp_Office.Controls.Add(Me.lbl_TtjgskytType123)
        Me.grp_Office.Controls.Add(Me.icmb_TtjgskytType)
        Me.grp_Office.Controls.Add(Me.lbl_TtjgskytType)
        Me.grp_Office.Controls.Add(Me.icmb_SyokiboOfficeType)
        Me.grp_Office.Controls.Add(Me.icmb_SpecialRegionValue)
        Me.grp_Office.Controls.Add(Me.icmb_HomeNursingSupportExpense)
        Me.grp_Office.Controls.Add(Me.lbl_SyokiboOffice)
        Me.grp_Office.Controls.Add(Me.btn_SetOffice)
        Me.grp_Office.Controls.Add(Me.lbl_HomeNursingSupportExpense)
        Me.grp_Office.Controls.Add(Me.lbl_SpecialRegion)
        Me.grp_Office.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold)
        Me.grp_Office.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Office.Location = New System.Drawing.Point(6, 56)
        Me.grp_Office.Name = "grp_Office"
        Me.grp_Office.Size = New System.Drawing.Size(329, 195)
        Me.grp_Office.TabIndex = 2
        Me.grp_Office.TabStop = False
        Me.grp_Office.Text = "事業所条件"
        '
        'icmb_WorkNotPlan
        '
        Me.icmb_WorkNotPlan.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_WorkNotPlan.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_WorkNotPlan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_WorkNotPlan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_WorkNotPlan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_WorkNotPlan.FormattingEnabled = True
        Me.icmb_WorkNotPlan.IntegralHeight = False
        Me.icmb_WorkNotPlan.Location = New System.Drawing.Point(198, 58)
        Me.icmb_WorkNotPlan.Name = "icmb_WorkNotPlan"
        Me.icmb_WorkNotPlan.Size = New System.Drawing.Size(126, 21)
        Me.icmb_WorkNotPlan.SubItems = CType(resources.GetObject("icmb_WorkNotPlan.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_WorkNotPlan.TabIndex = 39
        '
        'lbl_WorkNotPlan
        '
        Me.lbl_WorkNotPlan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_WorkNotPlan.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_WorkNotPlan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.5!)
        Me.lbl_WorkNotPlan.ForeColor = System.Drawing.Color.Blue
        Me.lbl_WorkNotPlan.Location = New System.Drawing.Point(5, 58)
        Me.lbl_WorkNotPlan.Name = "lbl_WorkNotPlan"
        Me.lbl_WorkNotPlan.Size = New System.Drawing.Size(191, 20)
        Me.lbl_WorkNotPlan.TabIndex = 38
        Me.lbl_WorkNotPlan.Text = "業務継続計画未策定減算"
        Me.lbl_WorkNotPlan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'icmb_NursingPreventionSupportExpense
        '
        Me.icmb_NursingPreventionSupportExpense.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_NursingPreventionSupportExpense.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_NursingPreventionSupportExpense.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_NursingPreventionSupportExpense.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_NursingPreventionSupportExpense.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_NursingPreventionSupportExpense.FormattingEnabled = True
        Me.icmb_NursingPreventionSupportExpense.IntegralHeight = False
        Me.icmb_NursingPreventionSupportExpense.Location = New System.Drawing.Point(198, 13)
        Me.icmb_NursingPreventionSupportExpense.Name = "icmb_NursingPreventionSupportExpense"
        Me.icmb_NursingPreventionSupportExpense.Size = New System.Drawing.Size(126, 21)
        Me.icmb_NursingPreventionSupportExpense.SubItems = CType(resources.GetObject("icmb_NursingPreventionSupportExpense.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_NursingPreventionSupportExpense.TabIndex = 37
        '
        'lbl_NursingPreventionSupportExpense
        '
        Me.lbl_NursingPreventionSupportExpense.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_NursingPreventionSupportExpense.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_NursingPreventionSupportExpense.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.5!)
        Me.lbl_NursingPreventionSupportExpense.ForeColor = System.Drawing.Color.Blue
        Me.lbl_NursingPreventionSupportExpense.Location = New System.Drawing.Point(5, 14)
        Me.lbl_NursingPreventionSupportExpense.Name = "lbl_NursingPreventionSupportExpense"
        Me.lbl_NursingPreventionSupportExpense.Size = New System.Drawing.Size(191, 20)
        Me.lbl_NursingPreventionSupportExpense.TabIndex = 36
        Me.lbl_NursingPreventionSupportExpense.Text = "介護予防支援費"
        Me.lbl_NursingPreventionSupportExpense.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'icmb_EldabuNotadmini
        '
        Me.icmb_EldabuNotadmini.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_EldabuNotadmini.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_EldabuNotadmini.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_EldabuNotadmini.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_EldabuNotadmini.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_EldabuNotadmini.FormattingEnabled = True
        Me.icmb_EldabuNotadmini.IntegralHeight = False
        Me.icmb_EldabuNotadmini.Location = New System.Drawing.Point(198, 36)
        Me.icmb_EldabuNotadmini.Name = "icmb_EldabuNotadmini"
        Me.icmb_EldabuNotadmini.Size = New System.Drawing.Size(126, 21)
        Me.icmb_EldabuNotadmini.SubItems = CType(resources.GetObject("icmb_EldabuNotadmini.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_EldabuNotadmini.TabIndex = 35
        '
        'icmb_TtjgskytType123
        '
        Me.icmb_TtjgskytType123.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_TtjgskytType123.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_TtjgskytType123.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_TtjgskytType123.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_TtjgskytType123.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_TtjgskytType123.FormattingEnabled = True
        Me.icmb_TtjgskytType123.IntegralHeight = False
        Me.icmb_TtjgskytType123.Location = New System.Drawing.Point(198, 124)
        Me.icmb_TtjgskytType123.Name = "icmb_TtjgskytType123"
        Me.icmb_TtjgskytType123.Size = New System.Drawing.Size(126, 21)
        Me.icmb_TtjgskytType123.SubItems = CType(resources.GetObject("icmb_TtjgskytType123.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_TtjgskytType123.TabIndex = 10
        '
        'lbl_EldabuNotadmini
        '
        Me.lbl_EldabuNotadmini.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_EldabuNotadmini.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_EldabuNotadmini.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.5!)
        Me.lbl_EldabuNotadmini.ForeColor = System.Drawing.Color.Blue
        Me.lbl_EldabuNotadmini.Location = New System.Drawing.Point(5, 36)
        Me.lbl_EldabuNotadmini.Name = "lbl_EldabuNotadmini"
        Me.lbl_EldabuNotadmini.Size = New System.Drawing.Size(191, 20)
        Me.lbl_EldabuNotadmini.TabIndex = 34
        Me.lbl_EldabuNotadmini.Text = "高齢者虐待防止措置未実施減算"
        Me.lbl_EldabuNotadmini.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_TtjgskytType123
        '
        Me.lbl_TtjgskytType123.BackColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_TtjgskytType123.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TtjgskytType123.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.5!)
        Me.lbl_TtjgskytType123.ForeColor = System.Drawing.Color.Blue
        Me.lbl_TtjgskytType123.Location = New System.Drawing.Point(5, 123)
        Me.lbl_TtjgskytType123.Name = "lbl_TtjgskytType123"
        Me.lbl_TtjgskytType123.Size = New System.Drawing.Size(191, 20)
        Me.lbl_TtjgskytType123.TabIndex = 13
        Me.lbl_TtjgskytType123.Text = "特定事業所加算ⅠⅡⅢ"
        Me.lbl_TtjgskytType123.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'icmb_TtjgskytType
        '
        Me.icmb_TtjgskytType.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_TtjgskytType.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_TtjgskytType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_TtjgskytType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_TtjgskytType.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_TtjgskytType.FormattingEnabled = True
        Me.icmb_TtjgskytType.IntegralHeight = False
        Me.icmb_TtjgskytType.Location = New System.Drawing.Point(198, 146)
        Me.icmb_TtjgskytType.Name = "icmb_TtjgskytType"
        Me.icmb_TtjgskytType.Size = New System.Drawing.Size(126, 21)
        Me.icmb_TtjgskytType.SubItems = CType(resources.GetObject("icmb_TtjgskytType.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_TtjgskytType.TabIndex = 11
        '
        'lbl_TtjgskytType
        '
        Me.lbl_TtjgskytType.BackColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_TtjgskytType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TtjgskytType.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.5!)
        Me.lbl_TtjgskytType.ForeColor = System.Drawing.Color.Blue
        Me.lbl_TtjgskytType.Location = New System.Drawing.Point(5, 146)
        Me.lbl_TtjgskytType.Name = "lbl_TtjgskytType"
        Me.lbl_TtjgskytType.Size = New System.Drawing.Size(191, 20)
        Me.lbl_TtjgskytType.TabIndex = 11
        Me.lbl_TtjgskytType.Text = "特定事業所加算Ⅳ"
        Me.lbl_TtjgskytType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'icmb_SyokiboOfficeType
        '
        Me.icmb_SyokiboOfficeType.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_SyokiboOfficeType.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_SyokiboOfficeType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_SyokiboOfficeType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_SyokiboOfficeType.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_SyokiboOfficeType.FormattingEnabled = True
        Me.icmb_SyokiboOfficeType.IntegralHeight = False
        Me.icmb_SyokiboOfficeType.Location = New System.Drawing.Point(198, 102)
        Me.icmb_SyokiboOfficeType.Name = "icmb_SyokiboOfficeType"
        Me.icmb_SyokiboOfficeType.Size = New System.Drawing.Size(126, 21)
        Me.icmb_SyokiboOfficeType.SubItems = CType(resources.GetObject("icmb_SyokiboOfficeType.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_SyokiboOfficeType.TabIndex = 9
        '
        'icmb_SpecialRegionValue
        '
        Me.icmb_SpecialRegionValue.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_SpecialRegionValue.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_SpecialRegionValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_SpecialRegionValue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_SpecialRegionValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_SpecialRegionValue.FormattingEnabled = True
        Me.icmb_SpecialRegionValue.IntegralHeight = False
        Me.icmb_SpecialRegionValue.Location = New System.Drawing.Point(198, 36)
        Me.icmb_SpecialRegionValue.Name = "icmb_SpecialRegionValue"
        Me.icmb_SpecialRegionValue.Size = New System.Drawing.Size(126, 21)
        Me.icmb_SpecialRegionValue.SubItems = CType(resources.GetObject("icmb_SpecialRegionValue.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_SpecialRegionValue.TabIndex = 8
        '
        'icmb_HomeNursingSupportExpense
        '
        Me.icmb_HomeNursingSupportExpense.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_HomeNursingSupportExpense.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_HomeNursingSupportExpense.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_HomeNursingSupportExpense.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_HomeNursingSupportExpense.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_HomeNursingSupportExpense.FormattingEnabled = True
        Me.icmb_HomeNursingSupportExpense.IntegralHeight = False
        Me.icmb_HomeNursingSupportExpense.Location = New System.Drawing.Point(198, 14)
        Me.icmb_HomeNursingSupportExpense.Name = "icmb_HomeNursingSupportExpense"
        Me.icmb_HomeNursingSupportExpense.Size = New System.Drawing.Size(126, 21)
        Me.icmb_HomeNursingSupportExpense.SubItems = CType(resources.GetObject("icmb_HomeNursingSupportExpense.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_HomeNursingSupportExpense.TabIndex = 7
        '
        'lbl_SyokiboOffice
        '
        Me.lbl_SyokiboOffice.BackColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_SyokiboOffice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_SyokiboOffice.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.5!)
        Me.lbl_SyokiboOffice.ForeColor = System.Drawing.Color.Blue
        Me.lbl_SyokiboOffice.Location = New System.Drawing.Point(5, 101)
        Me.lbl_SyokiboOffice.Name = "lbl_SyokiboOffice"
        Me.lbl_SyokiboOffice.Size = New System.Drawing.Size(191, 20)
        Me.lbl_SyokiboOffice.TabIndex = 8
        Me.lbl_SyokiboOffice.Text = "小規模事業所加算"
        Me.lbl_SyokiboOffice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_SetOffice
        '
        Me.btn_SetOffice.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_SetOffice.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.btn_SetOffice.Location = New System.Drawing.Point(188, 167)
        Me.btn_SetOffice.Name = "btn_SetOffice"
        Me.btn_SetOffice.Size = New System.Drawing.Size(136, 25)
        Me.btn_SetOffice.TabIndex = 12
        Me.btn_SetOffice.Text = "事業所条件設定"
        '
        'lbl_HomeNursingSupportExpense
        '
        Me.lbl_HomeNursingSupportExpense.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_HomeNursingSupportExpense.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HomeNursingSupportExpense.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.5!)
        Me.lbl_HomeNursingSupportExpense.ForeColor = System.Drawing.Color.Blue
        Me.lbl_HomeNursingSupportExpense.Location = New System.Drawing.Point(5, 14)
        Me.lbl_HomeNursingSupportExpense.Name = "lbl_HomeNursingSupportExpense"
        Me.lbl_HomeNursingSupportExpense.Size = New System.Drawing.Size(191, 20)
        Me.lbl_HomeNursingSupportExpense.TabIndex = 0
        Me.lbl_HomeNursingSupportExpense.Text = "居宅介護支援費"
        Me.lbl_HomeNursingSupportExpense.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_SpecialRegion
        '
        Me.lbl_SpecialRegion.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_SpecialRegion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_SpecialRegion.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.5!)
        Me.lbl_SpecialRegion.ForeColor = System.Drawing.Color.Blue
        Me.lbl_SpecialRegion.Location = New System.Drawing.Point(5, 36)
        Me.lbl_SpecialRegion.Name = "lbl_SpecialRegion"
        Me.lbl_SpecialRegion.Size = New System.Drawing.Size(191, 20)
        Me.lbl_SpecialRegion.TabIndex = 2
        Me.lbl_SpecialRegion.Text = "特別地域加算"
        Me.lbl_SpecialRegion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grp_User
        '
        Me.grp_User.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_User.Controls.Add(Me.check_TaiinKasan4)
        Me.grp_User.Controls.Add(Me.check_TaiinKasan3)
        Me.grp_User.Controls.Add(Me.check_TaiinKasan2)
        Me.grp_User.Controls.Add(Me.check_TaiinKasan5)
        Me.grp_User.Controls.Add(Me.check_TaiinKasan1)
        Me.grp_User.Controls.Add(Me.lbl_TaiinKasanHints)
        Me.grp_User.Controls.Add(Me.btn_SetUser)
        Me.grp_User.Controls.Add(Me.icmb_TaiinKasan)
        Me.grp_User.Controls.Add(Me.icmb_Smbuild)
        Me.grp_User.Controls.Add(Me.lbl_TaiinKasan)
        Me.grp_User.Controls.Add(Me.lbl_Smbuild)
        Me.grp_User.Controls.Add(Me.icmb_ItakuRen)
        Me.grp_User.Controls.Add(Me.lbl_TuuinRen)
        Me.grp_User.Controls.Add(Me.lbl_ItakuRen)
        Me.grp_User.Controls.Add(Me.icmb_TuuinRen)
        Me.grp_User.Controls.Add(Me.icmb_Tercare)
        Me.grp_User.Controls.Add(Me.lbl_Tercare)
        Me.grp_User.Controls.Add(Me.icmb_Fukugo)
        Me.grp_User.Controls.Add(Me.icmb_Zaitaku)
        Me.grp_User.Controls.Add(Me.icmb_Nakayama)
        Me.grp_User.Controls.Add(Me.icmb_Shyokibo)
        Me.grp_User.Controls.Add(Me.icmb_ILyouKasan)
        Me.grp_User.Controls.Add(Me.icmb_Concentration)
        Me.grp_User.Controls.Add(Me.icmb_FirstTime)
        Me.grp_User.Controls.Add(Me.icmb_ManagementStandard)
        Me.grp_User.Controls.Add(Me.lbl__Fukugo)
        Me.grp_User.Controls.Add(Me.lbl__Zaitaku)
        Me.grp_User.Controls.Add(Me.lbl_Nakayama)
        Me.grp_User.Controls.Add(Me.lbl_Shyokibo)
        Me.grp_User.Controls.Add(Me.lbl_ILyouKasan)
        Me.grp_User.Controls.Add(Me.lbl_Concentration)
        Me.grp_User.Controls.Add(Me.lbl_ManagementStandard)
        Me.grp_User.Controls.Add(Me.lbl_FirstTime)
        Me.grp_User.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold)
        Me.grp_User.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_User.Location = New System.Drawing.Point(6, 251)
        Me.grp_User.Name = "grp_User"
        Me.grp_User.Size = New System.Drawing.Size(329, 298)
        Me.grp_User.TabIndex = 3
        Me.grp_User.TabStop = False
        Me.grp_User.Text = "利用者条件"
        '
        'check_TaiinKasan4
        '
        Me.check_TaiinKasan4.AutoSize = True
        Me.check_TaiinKasan4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.check_TaiinKasan4.Location = New System.Drawing.Point(245, 239)
        Me.check_TaiinKasan4.Name = "check_TaiinKasan4"
        Me.check_TaiinKasan4.Size = New System.Drawing.Size(82, 17)
        Me.check_TaiinKasan4.TabIndex = 38
        Me.check_TaiinKasan4.Text = "加算Ⅱ２"
        Me.check_TaiinKasan4.UseVisualStyleBackColor = True
        '
        'check_TaiinKasan3
        '
        Me.check_TaiinKasan3.AutoSize = True
        Me.check_TaiinKasan3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.check_TaiinKasan3.Location = New System.Drawing.Point(161, 239)
        Me.check_TaiinKasan3.Name = "check_TaiinKasan3"
        Me.check_TaiinKasan3.Size = New System.Drawing.Size(82, 17)
        Me.check_TaiinKasan3.TabIndex = 37
        Me.check_TaiinKasan3.Text = "加算Ⅱ１"
        Me.check_TaiinKasan3.UseVisualStyleBackColor = True
        '
        'check_TaiinKasan2
        '
        Me.check_TaiinKasan2.AutoSize = True
        Me.check_TaiinKasan2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.check_TaiinKasan2.Location = New System.Drawing.Point(84, 238)
        Me.check_TaiinKasan2.Name = "check_TaiinKasan2"
        Me.check_TaiinKasan2.Size = New System.Drawing.Size(82, 17)
        Me.check_TaiinKasan2.TabIndex = 36
        Me.check_TaiinKasan2.Text = "加算Ⅰ２"
        Me.check_TaiinKasan2.UseVisualStyleBackColor = True
        '
        'check_TaiinKasan5
        '
        Me.check_TaiinKasan5.AutoSize = True
        Me.check_TaiinKasan5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.check_TaiinKasan5.Location = New System.Drawing.Point(5, 255)
        Me.check_TaiinKasan5.Name = "check_TaiinKasan5"
        Me.check_TaiinKasan5.Size = New System.Drawing.Size(68, 17)
        Me.check_TaiinKasan5.TabIndex = 39
        Me.check_TaiinKasan5.Text = "加算Ⅲ"
        Me.check_TaiinKasan5.UseVisualStyleBackColor = True
        '
        'check_TaiinKasan1
        '
        Me.check_TaiinKasan1.AutoSize = True
        Me.check_TaiinKasan1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.check_TaiinKasan1.Location = New System.Drawing.Point(5, 238)
        Me.check_TaiinKasan1.Name = "check_TaiinKasan1"
        Me.check_TaiinKasan1.Size = New System.Drawing.Size(82, 17)
        Me.check_TaiinKasan1.TabIndex = 35
        Me.check_TaiinKasan1.Text = "加算Ⅰ１"
        Me.check_TaiinKasan1.UseVisualStyleBackColor = True
        '
        'lbl_TaiinKasanHints
        '
        Me.lbl_TaiinKasanHints.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_TaiinKasanHints.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl_TaiinKasanHints.ForeColor = System.Drawing.Color.Blue
        Me.lbl_TaiinKasanHints.Image = Global.My.Resources.Resources.hint
        Me.lbl_TaiinKasanHints.Location = New System.Drawing.Point(114, 213)
        Me.lbl_TaiinKasanHints.Name = "lbl_TaiinKasanHints"
        Me.lbl_TaiinKasanHints.Size = New System.Drawing.Size(18, 18)
        Me.lbl_TaiinKasanHints.TabIndex = 26
        Me.lbl_TaiinKasanHints.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_SetUser
        '
        Me.btn_SetUser.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_SetUser.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.btn_SetUser.Location = New System.Drawing.Point(188, 268)
        Me.btn_SetUser.Name = "btn_SetUser"
        Me.btn_SetUser.Size = New System.Drawing.Size(136, 25)
        Me.btn_SetUser.TabIndex = 30
        Me.btn_SetUser.Text = "利用者条件設定"
        '
        'icmb_TaiinKasan
        '
        Me.icmb_TaiinKasan.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_TaiinKasan.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_TaiinKasan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_TaiinKasan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_TaiinKasan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_TaiinKasan.FormattingEnabled = True
        Me.icmb_TaiinKasan.IntegralHeight = False
        Me.icmb_TaiinKasan.Location = New System.Drawing.Point(198, 213)
        Me.icmb_TaiinKasan.Name = "icmb_TaiinKasan"
        Me.icmb_TaiinKasan.Size = New System.Drawing.Size(126, 21)
        Me.icmb_TaiinKasan.SubItems = CType(resources.GetObject("icmb_TaiinKasan.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_TaiinKasan.TabIndex = 23
        '
        'icmb_Smbuild
        '
        Me.icmb_Smbuild.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_Smbuild.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_Smbuild.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_Smbuild.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_Smbuild.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_Smbuild.FormattingEnabled = True
        Me.icmb_Smbuild.IntegralHeight = False
        Me.icmb_Smbuild.Location = New System.Drawing.Point(198, 14)
        Me.icmb_Smbuild.Name = "icmb_Smbuild"
        Me.icmb_Smbuild.Size = New System.Drawing.Size(126, 21)
        Me.icmb_Smbuild.SubItems = CType(resources.GetObject("icmb_Smbuild.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_Smbuild.TabIndex = 34
        '
        'lbl_TaiinKasan
        '
        Me.lbl_TaiinKasan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_TaiinKasan.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TaiinKasan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lbl_TaiinKasan.ForeColor = System.Drawing.Color.Blue
        Me.lbl_TaiinKasan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_TaiinKasan.Location = New System.Drawing.Point(5, 212)
        Me.lbl_TaiinKasan.Name = "lbl_TaiinKasan"
        Me.lbl_TaiinKasan.Padding = New System.Windows.Forms.Padding(1, 2, 0, 0)
        Me.lbl_TaiinKasan.Size = New System.Drawing.Size(191, 20)
        Me.lbl_TaiinKasan.TabIndex = 10
        Me.lbl_TaiinKasan.Text = "退院・退所加算"
        Me.lbl_TaiinKasan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Smbuild
        '
        Me.lbl_Smbuild.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Smbuild.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Smbuild.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.5!)
        Me.lbl_Smbuild.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Smbuild.Location = New System.Drawing.Point(5, 14)
        Me.lbl_Smbuild.Name = "lbl_Smbuild"
        Me.lbl_Smbuild.Size = New System.Drawing.Size(191, 20)
        Me.lbl_Smbuild.TabIndex = 33
        Me.lbl_Smbuild.Text = "同一建物減算"
        Me.lbl_Smbuild.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'icmb_ItakuRen
        '
        Me.icmb_ItakuRen.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_ItakuRen.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_ItakuRen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_ItakuRen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_ItakuRen.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_ItakuRen.FormattingEnabled = True
        Me.icmb_ItakuRen.IntegralHeight = False
        Me.icmb_ItakuRen.Location = New System.Drawing.Point(198, 213)
        Me.icmb_ItakuRen.Name = "icmb_ItakuRen"
        Me.icmb_ItakuRen.Size = New System.Drawing.Size(126, 21)
        Me.icmb_ItakuRen.SubItems = CType(resources.GetObject("icmb_ItakuRen.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_ItakuRen.TabIndex = 29
        '
        'lbl_TuuinRen
        '
        Me.lbl_TuuinRen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_TuuinRen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TuuinRen.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.5!)
        Me.lbl_TuuinRen.ForeColor = System.Drawing.Color.Blue
        Me.lbl_TuuinRen.Location = New System.Drawing.Point(5, 190)
        Me.lbl_TuuinRen.Name = "lbl_TuuinRen"
        Me.lbl_TuuinRen.Size = New System.Drawing.Size(191, 20)
        Me.lbl_TuuinRen.TabIndex = 29
        Me.lbl_TuuinRen.Text = "通院時情報連携加算"
        Me.lbl_TuuinRen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ItakuRen
        '
        Me.lbl_ItakuRen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_ItakuRen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ItakuRen.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.5!)
        Me.lbl_ItakuRen.ForeColor = System.Drawing.Color.Blue
        Me.lbl_ItakuRen.Location = New System.Drawing.Point(5, 213)
        Me.lbl_ItakuRen.Name = "lbl_ItakuRen"
        Me.lbl_ItakuRen.Size = New System.Drawing.Size(191, 20)
        Me.lbl_ItakuRen.TabIndex = 32
        Me.lbl_ItakuRen.Text = "委託連携加算"
        Me.lbl_ItakuRen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'icmb_TuuinRen
        '
        Me.icmb_TuuinRen.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_TuuinRen.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_TuuinRen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_TuuinRen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_TuuinRen.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_TuuinRen.FormattingEnabled = True
        Me.icmb_TuuinRen.IntegralHeight = False
        Me.icmb_TuuinRen.Location = New System.Drawing.Point(198, 190)
        Me.icmb_TuuinRen.Name = "icmb_TuuinRen"
        Me.icmb_TuuinRen.Size = New System.Drawing.Size(126, 21)
        Me.icmb_TuuinRen.SubItems = CType(resources.GetObject("icmb_TuuinRen.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_TuuinRen.TabIndex = 21
        '
        'icmb_Tercare
        '
        Me.icmb_Tercare.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_Tercare.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_Tercare.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_Tercare.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_Tercare.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_Tercare.FormattingEnabled = True
        Me.icmb_Tercare.IntegralHeight = False
        Me.icmb_Tercare.Location = New System.Drawing.Point(198, 212)
        Me.icmb_Tercare.Name = "icmb_Tercare"
        Me.icmb_Tercare.Size = New System.Drawing.Size(126, 21)
        Me.icmb_Tercare.SubItems = CType(resources.GetObject("icmb_Tercare.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_Tercare.TabIndex = 22
        '
        'lbl_Tercare
        '
        Me.lbl_Tercare.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Tercare.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Tercare.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lbl_Tercare.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Tercare.Location = New System.Drawing.Point(5, 212)
        Me.lbl_Tercare.Name = "lbl_Tercare"
        Me.lbl_Tercare.Size = New System.Drawing.Size(191, 20)
        Me.lbl_Tercare.TabIndex = 25
        Me.lbl_Tercare.Text = "ターミナルケア加算"
        Me.lbl_Tercare.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'icmb_Fukugo
        '
        Me.icmb_Fukugo.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_Fukugo.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_Fukugo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_Fukugo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_Fukugo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_Fukugo.FormattingEnabled = True
        Me.icmb_Fukugo.IntegralHeight = False
        Me.icmb_Fukugo.Location = New System.Drawing.Point(198, 168)
        Me.icmb_Fukugo.Name = "icmb_Fukugo"
        Me.icmb_Fukugo.Size = New System.Drawing.Size(126, 21)
        Me.icmb_Fukugo.SubItems = CType(resources.GetObject("icmb_Fukugo.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_Fukugo.TabIndex = 20
        '
        'icmb_Zaitaku
        '
        Me.icmb_Zaitaku.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_Zaitaku.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_Zaitaku.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_Zaitaku.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_Zaitaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_Zaitaku.FormattingEnabled = True
        Me.icmb_Zaitaku.IntegralHeight = False
        Me.icmb_Zaitaku.Location = New System.Drawing.Point(198, 146)
        Me.icmb_Zaitaku.Name = "icmb_Zaitaku"
        Me.icmb_Zaitaku.Size = New System.Drawing.Size(126, 21)
        Me.icmb_Zaitaku.SubItems = CType(resources.GetObject("icmb_Zaitaku.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_Zaitaku.TabIndex = 19
        '
        'icmb_Nakayama
        '
        Me.icmb_Nakayama.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_Nakayama.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_Nakayama.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_Nakayama.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_Nakayama.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_Nakayama.FormattingEnabled = True
        Me.icmb_Nakayama.IntegralHeight = False
        Me.icmb_Nakayama.Location = New System.Drawing.Point(198, 124)
        Me.icmb_Nakayama.Name = "icmb_Nakayama"
        Me.icmb_Nakayama.Size = New System.Drawing.Size(126, 21)
        Me.icmb_Nakayama.SubItems = CType(resources.GetObject("icmb_Nakayama.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_Nakayama.TabIndex = 18
        '
        'icmb_Shyokibo
        '
        Me.icmb_Shyokibo.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_Shyokibo.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_Shyokibo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_Shyokibo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_Shyokibo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_Shyokibo.FormattingEnabled = True
        Me.icmb_Shyokibo.IntegralHeight = False
        Me.icmb_Shyokibo.Location = New System.Drawing.Point(198, 102)
        Me.icmb_Shyokibo.Name = "icmb_Shyokibo"
        Me.icmb_Shyokibo.Size = New System.Drawing.Size(126, 21)
        Me.icmb_Shyokibo.SubItems = CType(resources.GetObject("icmb_Shyokibo.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_Shyokibo.TabIndex = 17
        '
        'icmb_ILyouKasan
        '
        Me.icmb_ILyouKasan.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_ILyouKasan.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_ILyouKasan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_ILyouKasan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_ILyouKasan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_ILyouKasan.FormattingEnabled = True
        Me.icmb_ILyouKasan.IntegralHeight = False
        Me.icmb_ILyouKasan.Location = New System.Drawing.Point(198, 80)
        Me.icmb_ILyouKasan.Name = "icmb_ILyouKasan"
        Me.icmb_ILyouKasan.Size = New System.Drawing.Size(126, 21)
        Me.icmb_ILyouKasan.SubItems = CType(resources.GetObject("icmb_ILyouKasan.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_ILyouKasan.TabIndex = 16
        '
        'icmb_Concentration
        '
        Me.icmb_Concentration.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_Concentration.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_Concentration.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_Concentration.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_Concentration.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_Concentration.FormattingEnabled = True
        Me.icmb_Concentration.IntegralHeight = False
        Me.icmb_Concentration.Location = New System.Drawing.Point(198, 58)
        Me.icmb_Concentration.Name = "icmb_Concentration"
        Me.icmb_Concentration.Size = New System.Drawing.Size(126, 21)
        Me.icmb_Concentration.SubItems = CType(resources.GetObject("icmb_Concentration.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_Concentration.TabIndex = 15
        '
        'icmb_FirstTime
        '
        Me.icmb_FirstTime.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_FirstTime.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_FirstTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_FirstTime.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_FirstTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_FirstTime.FormattingEnabled = True
        Me.icmb_FirstTime.IntegralHeight = False
        Me.icmb_FirstTime.Location = New System.Drawing.Point(198, 36)
        Me.icmb_FirstTime.Name = "icmb_FirstTime"
        Me.icmb_FirstTime.Size = New System.Drawing.Size(126, 21)
        Me.icmb_FirstTime.SubItems = CType(resources.GetObject("icmb_FirstTime.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_FirstTime.TabIndex = 14
        '
        'icmb_ManagementStandard
        '
        Me.icmb_ManagementStandard.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_ManagementStandard.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_ManagementStandard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_ManagementStandard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_ManagementStandard.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_ManagementStandard.FormattingEnabled = True
        Me.icmb_ManagementStandard.IntegralHeight = False
        Me.icmb_ManagementStandard.Location = New System.Drawing.Point(198, 14)
        Me.icmb_ManagementStandard.Name = "icmb_ManagementStandard"
        Me.icmb_ManagementStandard.Size = New System.Drawing.Size(126, 21)
        Me.icmb_ManagementStandard.SubItems = CType(resources.GetObject("icmb_ManagementStandard.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_ManagementStandard.TabIndex = 13
        '
        'lbl__Fukugo
        '
        Me.lbl__Fukugo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl__Fukugo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl__Fukugo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.5!)
        Me.lbl__Fukugo.ForeColor = System.Drawing.Color.Blue
        Me.lbl__Fukugo.Location = New System.Drawing.Point(5, 168)
        Me.lbl__Fukugo.Name = "lbl__Fukugo"
        Me.lbl__Fukugo.Size = New System.Drawing.Size(191, 20)
        Me.lbl__Fukugo.TabIndex = 22
        Me.lbl__Fukugo.Text = "看護小規模連携加算"
        Me.lbl__Fukugo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl__Zaitaku
        '
        Me.lbl__Zaitaku.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl__Zaitaku.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl__Zaitaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.5!)
        Me.lbl__Zaitaku.ForeColor = System.Drawing.Color.Blue
        Me.lbl__Zaitaku.Location = New System.Drawing.Point(5, 146)
        Me.lbl__Zaitaku.Name = "lbl__Zaitaku"
        Me.lbl__Zaitaku.Size = New System.Drawing.Size(191, 20)
        Me.lbl__Zaitaku.TabIndex = 20
        Me.lbl__Zaitaku.Text = "緊急時等居宅加算"
        Me.lbl__Zaitaku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Nakayama
        '
        Me.lbl_Nakayama.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Nakayama.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Nakayama.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.5!)
        Me.lbl_Nakayama.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Nakayama.Location = New System.Drawing.Point(5, 124)
        Me.lbl_Nakayama.Name = "lbl_Nakayama"
        Me.lbl_Nakayama.Size = New System.Drawing.Size(191, 20)
        Me.lbl_Nakayama.TabIndex = 18
        Me.lbl_Nakayama.Text = "中山間地域等提供"
        Me.lbl_Nakayama.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Shyokibo
        '
        Me.lbl_Shyokibo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Shyokibo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Shyokibo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.5!)
        Me.lbl_Shyokibo.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Shyokibo.Location = New System.Drawing.Point(5, 102)
        Me.lbl_Shyokibo.Name = "lbl_Shyokibo"
        Me.lbl_Shyokibo.Size = New System.Drawing.Size(191, 20)
        Me.lbl_Shyokibo.TabIndex = 16
        Me.lbl_Shyokibo.Text = "小規模多機能型連携"
        Me.lbl_Shyokibo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ILyouKasan
        '
        Me.lbl_ILyouKasan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_ILyouKasan.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ILyouKasan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.5!)
        Me.lbl_ILyouKasan.ForeColor = System.Drawing.Color.Blue
        Me.lbl_ILyouKasan.Location = New System.Drawing.Point(5, 80)
        Me.lbl_ILyouKasan.Name = "lbl_ILyouKasan"
        Me.lbl_ILyouKasan.Size = New System.Drawing.Size(191, 20)
        Me.lbl_ILyouKasan.TabIndex = 8
        Me.lbl_ILyouKasan.Text = "入院時情報連携加算"
        Me.lbl_ILyouKasan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Concentration
        '
        Me.lbl_Concentration.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Concentration.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Concentration.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.5!)
        Me.lbl_Concentration.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Concentration.Location = New System.Drawing.Point(5, 58)
        Me.lbl_Concentration.Name = "lbl_Concentration"
        Me.lbl_Concentration.Size = New System.Drawing.Size(191, 20)
        Me.lbl_Concentration.TabIndex = 4
        Me.lbl_Concentration.Text = "集中減算"
        Me.lbl_Concentration.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ManagementStandard
        '
        Me.lbl_ManagementStandard.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_ManagementStandard.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ManagementStandard.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.5!)
        Me.lbl_ManagementStandard.ForeColor = System.Drawing.Color.Blue
        Me.lbl_ManagementStandard.Location = New System.Drawing.Point(5, 14)
        Me.lbl_ManagementStandard.Name = "lbl_ManagementStandard"
        Me.lbl_ManagementStandard.Size = New System.Drawing.Size(191, 20)
        Me.lbl_ManagementStandard.TabIndex = 0
        Me.lbl_ManagementStandard.Text = "運営基準減算"
        Me.lbl_ManagementStandard.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_FirstTime
        '
        Me.lbl_FirstTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_FirstTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FirstTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.5!)
        Me.lbl_FirstTime.ForeColor = System.Drawing.Color.Blue
        Me.lbl_FirstTime.Location = New System.Drawing.Point(5, 36)
        Me.lbl_FirstTime.Name = "lbl_FirstTime"
        Me.lbl_FirstTime.Size = New System.Drawing.Size(191, 20)
        Me.lbl_FirstTime.TabIndex = 2
        Me.lbl_FirstTime.Text = "初回加算"
        Me.lbl_FirstTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_KoreishaKasan
        '
        Me.lbl_KoreishaKasan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_KoreishaKasan.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_KoreishaKasan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lbl_KoreishaKasan.ForeColor = System.Drawing.Color.Blue
        Me.lbl_KoreishaKasan.Location = New System.Drawing.Point(0, 8)
        Me.lbl_KoreishaKasan.Name = "lbl_KoreishaKasan"
        Me.lbl_KoreishaKasan.Size = New System.Drawing.Size(80, 20)
        Me.lbl_KoreishaKasan.TabIndex = 14
        Me.lbl_KoreishaKasan.Text = "独居高齢者加算"
        Me.lbl_KoreishaKasan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_KoreishaKasan.Visible = False
        '
        'lbl_NintiKasan
        '
        Me.lbl_NintiKasan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_NintiKasan.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_NintiKasan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lbl_NintiKasan.ForeColor = System.Drawing.Color.Blue
        Me.lbl_NintiKasan.Location = New System.Drawing.Point(3, 7)
        Me.lbl_NintiKasan.Name = "lbl_NintiKasan"
        Me.lbl_NintiKasan.Size = New System.Drawing.Size(76, 20)
        Me.lbl_NintiKasan.TabIndex = 12
        Me.lbl_NintiKasan.Text = "認知症加算"
        Me.lbl_NintiKasan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_NintiKasan.Visible = False
        '
        'lbl_EachKind
        '
        Me.lbl_EachKind.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_EachKind.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_EachKind.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lbl_EachKind.ForeColor = System.Drawing.Color.Blue
        Me.lbl_EachKind.Location = New System.Drawing.Point(0, 8)
        Me.lbl_EachKind.Name = "lbl_EachKind"
        Me.lbl_EachKind.Size = New System.Drawing.Size(76, 20)
        Me.lbl_EachKind.TabIndex = 6
        Me.lbl_EachKind.Text = "種類数加算"
        Me.lbl_EachKind.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_EachKind.Visible = False
        '
        'grp_ServiceMonth
        '
        Me.grp_ServiceMonth.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_ServiceMonth.Controls.Add(Me.idt_ServiceMonth)
        Me.grp_ServiceMonth.Controls.Add(Me.btn_SetServiceMonth)
        Me.grp_ServiceMonth.Controls.Add(Me.lbl_Teikyo)
        Me.grp_ServiceMonth.Controls.Add(Me.btn_Reset)
        Me.grp_ServiceMonth.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.grp_ServiceMonth.Location = New System.Drawing.Point(6, 12)
        Me.grp_ServiceMonth.Name = "grp_ServiceMonth"
        Me.grp_ServiceMonth.Size = New System.Drawing.Size(329, 43)
        Me.grp_ServiceMonth.TabIndex = 1
        Me.grp_ServiceMonth.TabStop = False
        '
        'idt_ServiceMonth
        '
        Me.idt_ServiceMonth.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.idt_ServiceMonth.CalendarType = CustomControl.JapaneseCalendarInfo.JapaneseCalendarGetType.DefaultGreg
        Me.idt_ServiceMonth.ComboColor = System.Drawing.Color.White
        Me.idt_ServiceMonth.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.idt_ServiceMonth.Format = CustomControl.CustomDateTime.FormatType.YMDDate
        Me.idt_ServiceMonth.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.idt_ServiceMonth.InitialDate = ""
        Me.idt_ServiceMonth.Location = New System.Drawing.Point(71, 13)
        Me.idt_ServiceMonth.Name = "idt_ServiceMonth"
        Me.idt_ServiceMonth.Size = New System.Drawing.Size(193, 21)
        Me.idt_ServiceMonth.TabIndex = 2
        '
        'btn_SetServiceMonth
        '
        Me.btn_SetServiceMonth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_SetServiceMonth.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.btn_SetServiceMonth.Location = New System.Drawing.Point(265, 8)
        Me.btn_SetServiceMonth.Name = "btn_SetServiceMonth"
        Me.btn_SetServiceMonth.Size = New System.Drawing.Size(62, 30)
        Me.btn_SetServiceMonth.TabIndex = 5
        Me.btn_SetServiceMonth.Text = "設定"
        '
        'lbl_Teikyo
        '
        Me.lbl_Teikyo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Teikyo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Teikyo.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Teikyo.Location = New System.Drawing.Point(5, 14)
        Me.lbl_Teikyo.Name = "lbl_Teikyo"
        Me.lbl_Teikyo.Size = New System.Drawing.Size(65, 20)
        Me.lbl_Teikyo.TabIndex = 0
        Me.lbl_Teikyo.Text = "提供年月"
        Me.lbl_Teikyo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Reset
        '
        Me.btn_Reset.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Reset.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.btn_Reset.Location = New System.Drawing.Point(265, 10)
        Me.btn_Reset.Name = "btn_Reset"
        Me.btn_Reset.Size = New System.Drawing.Size(62, 30)
        Me.btn_Reset.TabIndex = 6
        Me.btn_Reset.Text = "リセット"
        '
        'tlb_Menu
        '
        Me.tlb_Menu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlb_Menu.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tlb_Menu.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tlb_btn_Return, Me.tlb_Sep1, Me.tlb_btn_New, Me.tlb_Sep2, Me.tlb_btn_Delete, Me.tlb_Sep3, Me.tlb_btn_Open, Me.tlb_Sep, Me.tlb_btn_Print, Me.tlb_Sep6, Me.tlb_btn_BatchPrint, Me.tlb_Sep7, Me.tlb_Maryuau, Me.tlb_Sep8})
        Me.tlb_Menu.ButtonSize = New System.Drawing.Size(100, 50)
        Me.tlb_Menu.Divider = False
        Me.tlb_Menu.Dock = System.Windows.Forms.DockStyle.None
        Me.tlb_Menu.DropDownArrows = True
        Me.tlb_Menu.ImageList = Me.ImageList1
        Me.tlb_Menu.Location = New System.Drawing.Point(266, 22)
        Me.tlb_Menu.Name = "tlb_Menu"
        Me.tlb_Menu.ShowToolTips = True
        Me.tlb_Menu.Size = New System.Drawing.Size(790, 55)
        Me.tlb_Menu.TabIndex = 1
        Me.tlb_Menu.TabStop = True
        '
        'tlb_btn_Return
        '
        Me.tlb_btn_Return.ImageIndex = 11
        Me.tlb_btn_Return.Name = "tlb_btn_Return"
        Me.tlb_btn_Return.Text = "    閉じる   "
        '
        'tlb_Sep1
        '
        Me.tlb_Sep1.Name = "tlb_Sep1"
        Me.tlb_Sep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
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
        'tlb_Sep6
        '
        Me.tlb_Sep6.Name = "tlb_Sep6"
        Me.tlb_Sep6.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tlb_btn_BatchPrint
        '
        Me.tlb_btn_BatchPrint.ImageIndex = 15
        Me.tlb_btn_BatchPrint.Name = "tlb_btn_BatchPrint"
        Me.tlb_btn_BatchPrint.Text = "一括印刷"
        '
        'tlb_Sep7
        '
        Me.tlb_Sep7.Name = "tlb_Sep7"
        Me.tlb_Sep7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tlb_Maryuau
        '
        Me.tlb_Maryuau.ImageIndex = 16
        Me.tlb_Maryuau.Name = "tlb_Maryuau"
        Me.tlb_Maryuau.Text = "マニュアル"
        '
        'tlb_Sep8
        '
        Me.tlb_Sep8.Name = "tlb_Sep8"
        Me.tlb_Sep8.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'lbl_Title
        '
        Me.lbl_Title.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.Color.White
        Me.lbl_Title.Location = New System.Drawing.Point(10, 36)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(248, 34)
        Me.lbl_Title.TabIndex = 32
        Me.lbl_Title.Text = "様式第七・七の二"
        Me.lbl_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp_SakuseiInfo
        '
        Me.grp_SakuseiInfo.Controls.Add(Me.grp_ServiceMonth)
        Me.grp_SakuseiInfo.Controls.Add(Me.grp_Office)
        Me.grp_SakuseiInfo.Controls.Add(Me.grp_User)
        Me.grp_SakuseiInfo.Controls.Add(Me.grp_Syogukaizen)
        Me.grp_SakuseiInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_SakuseiInfo.Location = New System.Drawing.Point(13, 83)
        Me.grp_SakuseiInfo.Name = "grp_SakuseiInfo"
        Me.grp_SakuseiInfo.Size = New System.Drawing.Size(341, 601)
        Me.grp_SakuseiInfo.TabIndex = 2
        Me.grp_SakuseiInfo.TabStop = False
        Me.grp_SakuseiInfo.Text = "作成情報"
        '
        'grp_Syogukaizen
        '
        Me.grp_Syogukaizen.Controls.Add(Me.lbl_Syogukaizen)
        Me.grp_Syogukaizen.Controls.Add(Me.icmd_Syogukaizen)
        Me.grp_Syogukaizen.Location = New System.Drawing.Point(7, 555)
        Me.grp_Syogukaizen.Name = "grp_Syogukaizen"
        Me.grp_Syogukaizen.Size = New System.Drawing.Size(328, 41)
        Me.grp_Syogukaizen.TabIndex = 36
        Me.grp_Syogukaizen.TabStop = False
        Me.grp_Syogukaizen.Text = "介護職員等処遇改善加算"
        '
        'lbl_Syogukaizen
        '
        Me.lbl_Syogukaizen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Syogukaizen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Syogukaizen.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.5!)
        Me.lbl_Syogukaizen.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Syogukaizen.Location = New System.Drawing.Point(5, 13)
        Me.lbl_Syogukaizen.Name = "lbl_Syogukaizen"
        Me.lbl_Syogukaizen.Size = New System.Drawing.Size(191, 20)
        Me.lbl_Syogukaizen.TabIndex = 34
        Me.lbl_Syogukaizen.Text = "処遇改善加算"
        Me.lbl_Syogukaizen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'icmd_Syogukaizen
        '
        Me.icmd_Syogukaizen.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmd_Syogukaizen.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmd_Syogukaizen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmd_Syogukaizen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmd_Syogukaizen.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmd_Syogukaizen.FormattingEnabled = True
        Me.icmd_Syogukaizen.IntegralHeight = False
        Me.icmd_Syogukaizen.Location = New System.Drawing.Point(198, 13)
        Me.icmd_Syogukaizen.Name = "icmd_Syogukaizen"
        Me.icmd_Syogukaizen.Size = New System.Drawing.Size(126, 21)
        Me.icmd_Syogukaizen.SubItems = CType(resources.GetObject("icmd_Syogukaizen.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmd_Syogukaizen.TabIndex = 35
        '
        'tab_InvoiceSeven
        '
        Me.tab_InvoiceSeven.Controls.Add(Me.tab_Before)
        Me.tab_InvoiceSeven.Controls.Add(Me.tab_After)
        Me.tab_InvoiceSeven.ItemSize = New System.Drawing.Size(337, 19)
        Me.tab_InvoiceSeven.Location = New System.Drawing.Point(360, 83)
        Me.tab_InvoiceSeven.Name = "tab_InvoiceSeven"
        Me.tab_InvoiceSeven.SelectedIndex = 0
        Me.tab_InvoiceSeven.Size = New System.Drawing.Size(692, 601)
        Me.tab_InvoiceSeven.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tab_InvoiceSeven.TabIndex = 3
        '
        'tab_Before
        '
        Me.tab_Before.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.tab_Before.Controls.Add(Me.spr_BeforeInvoiceSeven)
        Me.tab_Before.Controls.Add(Me.lbl_Ninzu)
        Me.tab_Before.Controls.Add(Me.lbl_BeforeUserCount)
        Me.tab_Before.Controls.Add(Me.btn_Commit)
        Me.tab_Before.Controls.Add(Me.btn_Input)
        Me.tab_Before.Controls.Add(Me.GroupBox1)
        Me.tab_Before.Location = New System.Drawing.Point(4, 23)
        Me.tab_Before.Name = "tab_Before"
        Me.tab_Before.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_Before.Size = New System.Drawing.Size(684, 574)
        Me.tab_Before.TabIndex = 0
        Me.tab_Before.Text = "作成対象一覧"
        '
        'spr_BeforeInvoiceSeven
        '
        Me.spr_BeforeInvoiceSeven.AllowUserToAddRows = False
        Me.spr_BeforeInvoiceSeven.AllowUserToDeleteRows = False
        Me.spr_BeforeInvoiceSeven.AllowUserToResizeColumns = False
        Me.spr_BeforeInvoiceSeven.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_BeforeInvoiceSeven.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.spr_BeforeInvoiceSeven.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.spr_BeforeInvoiceSeven.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.spr_BeforeInvoiceSeven.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spr_BeforeInvoiceSeven.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.spr_BeforeInvoiceSeven.ColumnHeadersHeight = 30
        Me.spr_BeforeInvoiceSeven.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.spr_BeforeInvoiceSeven.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column1, Me.Column9})
        Me.spr_BeforeInvoiceSeven.EnableHeadersVisualStyles = False
        Me.spr_BeforeInvoiceSeven.Location = New System.Drawing.Point(6, 28)
        Me.spr_BeforeInvoiceSeven.MultiSelect = False
        Me.spr_BeforeInvoiceSeven.Name = "spr_BeforeInvoiceSeven"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(40)
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(141, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spr_BeforeInvoiceSeven.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.spr_BeforeInvoiceSeven.RowHeadersWidth = 40
        Me.spr_BeforeInvoiceSeven.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.spr_BeforeInvoiceSeven.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.spr_BeforeInvoiceSeven.RowTemplate.Height = 21
        Me.spr_BeforeInvoiceSeven.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.spr_BeforeInvoiceSeven.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.spr_BeforeInvoiceSeven.Size = New System.Drawing.Size(672, 501)
        Me.spr_BeforeInvoiceSeven.StandardTab = True
        Me.spr_BeforeInvoiceSeven.TabIndex = 31
        '
        'Column2
        '
        Me.Column2.HeaderText = ""
        Me.Column2.Name = "Column2"
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.Width = 20
        '
        'Column3
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column3.HeaderText = "氏名"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 150
        '
        'Column4
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column4.HeaderText = "被保険者番号"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 98
        '
        'Column5
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column5.HeaderText = "証記載" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "保険者"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 60
        '
        'Column6
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column6.HeaderText = "要介護度区分"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column6.Width = 98
        '
        'Column7
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column7.HeaderText = "介護支援" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "専門員"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 70
        '
        'Column8
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column8.HeaderText = "利用者の契約日"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Width = 120
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        Me.Column1.Visible = False
        '
        'Column9
        '
        Me.Column9.HeaderText = "フリガナ"
        Me.Column9.Name = "Column9"
        Me.Column9.Visible = False
        Me.Column9.Width = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbl_NintiKasan)
        Me.GroupBox1.Controls.Add(Me.icmb_NintiKasan)
        Me.GroupBox1.Controls.Add(Me.lbl_EachKind)
        Me.GroupBox1.Controls.Add(Me.icmb_EachKind)
        Me.GroupBox1.Controls.Add(Me.lbl_KoreishaKasan)
        Me.GroupBox1.Controls.Add(Me.icmb_KoreishaKasan)
        Me.GroupBox1.Location = New System.Drawing.Point(200, 448)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(125, 49)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'icmb_NintiKasan
        '
        Me.icmb_NintiKasan.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_NintiKasan.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_NintiKasan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_NintiKasan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_NintiKasan.FormattingEnabled = True
        Me.icmb_NintiKasan.IntegralHeight = False
        Me.icmb_NintiKasan.Location = New System.Drawing.Point(0, 8)
        Me.icmb_NintiKasan.Name = "icmb_NintiKasan"
        Me.icmb_NintiKasan.Size = New System.Drawing.Size(76, 21)
        Me.icmb_NintiKasan.SubItems = CType(resources.GetObject("icmb_NintiKasan.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_NintiKasan.TabIndex = 17
        Me.icmb_NintiKasan.Visible = False
        '
        'icmb_EachKind
        '
        Me.icmb_EachKind.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_EachKind.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_EachKind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_EachKind.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_EachKind.FormattingEnabled = True
        Me.icmb_EachKind.IntegralHeight = False
        Me.icmb_EachKind.Location = New System.Drawing.Point(9, 9)
        Me.icmb_EachKind.Name = "icmb_EachKind"
        Me.icmb_EachKind.Size = New System.Drawing.Size(67, 21)
        Me.icmb_EachKind.SubItems = CType(resources.GetObject("icmb_EachKind.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_EachKind.TabIndex = 14
        Me.icmb_EachKind.Visible = False
        '
        'icmb_KoreishaKasan
        '
        Me.icmb_KoreishaKasan.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_KoreishaKasan.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_KoreishaKasan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_KoreishaKasan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_KoreishaKasan.FormattingEnabled = True
        Me.icmb_KoreishaKasan.IntegralHeight = False
        Me.icmb_KoreishaKasan.Location = New System.Drawing.Point(9, 6)
        Me.icmb_KoreishaKasan.Name = "icmb_KoreishaKasan"
        Me.icmb_KoreishaKasan.Size = New System.Drawing.Size(71, 21)
        Me.icmb_KoreishaKasan.SubItems = CType(resources.GetObject("icmb_KoreishaKasan.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_KoreishaKasan.TabIndex = 18
        Me.icmb_KoreishaKasan.Visible = False
        '
        'tab_After
        '
        Me.tab_After.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.tab_After.Controls.Add(Me.spr_AfterInvoiceSeven)
        Me.tab_After.Controls.Add(Me.btn_Reference)
        Me.tab_After.Controls.Add(Me.lbl_AfterUserCount)
        Me.tab_After.Controls.Add(Me.lbl_Kensu)
        Me.tab_After.Controls.Add(Me.icmb_Hyoji)
        Me.tab_After.Location = New System.Drawing.Point(4, 23)
        Me.tab_After.Name = "tab_After"
        Me.tab_After.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_After.Size = New System.Drawing.Size(684, 574)
        Me.tab_After.TabIndex = 1
        Me.tab_After.Text = "作成結果一覧"
        '
        'spr_AfterInvoiceSeven
        '
        Me.spr_AfterInvoiceSeven.AllowUserToAddRows = False
        Me.spr_AfterInvoiceSeven.AllowUserToDeleteRows = False
        Me.spr_AfterInvoiceSeven.AllowUserToResizeColumns = False
        Me.spr_AfterInvoiceSeven.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_AfterInvoiceSeven.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.spr_AfterInvoiceSeven.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.spr_AfterInvoiceSeven.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.spr_AfterInvoiceSeven.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spr_AfterInvoiceSeven.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.spr_AfterInvoiceSeven.ColumnHeadersHeight = 30
        Me.spr_AfterInvoiceSeven.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.spr_AfterInvoiceSeven.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8})
        Me.spr_AfterInvoiceSeven.EnableHeadersVisualStyles = False
        Me.spr_AfterInvoiceSeven.Location = New System.Drawing.Point(6, 29)
        Me.spr_AfterInvoiceSeven.MultiSelect = False
        Me.spr_AfterInvoiceSeven.Name = "spr_AfterInvoiceSeven"
        Me.spr_AfterInvoiceSeven.ReadOnly = True
        Me.spr_AfterInvoiceSeven.RowHeadersVisible = False
        DataGridViewCellStyle13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        Me.spr_AfterInvoiceSeven.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.spr_AfterInvoiceSeven.RowTemplate.Height = 21
        Me.spr_AfterInvoiceSeven.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.spr_AfterInvoiceSeven.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.spr_AfterInvoiceSeven.Size = New System.Drawing.Size(672, 452)
        Me.spr_AfterInvoiceSeven.StandardTab = True
        Me.spr_AfterInvoiceSeven.TabIndex = 35
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn2.HeaderText = "氏名"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 240
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn3.HeaderText = "被保険者番号"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 98
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn4.HeaderText = "証記載" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "保険者"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 60
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn5.HeaderText = "基本サービス" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "コード"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 98
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "###,##0"
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn6.HeaderText = "サービス" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "単位数合計"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 85
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn7.HeaderText = "介護支援" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "専門員"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Width = 75
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Column9"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Visible = False
        Me.DataGridViewTextBoxColumn8.Width = 5
        '
        'btn_Reference
        '
        Me.btn_Reference.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Reference.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.btn_Reference.Location = New System.Drawing.Point(578, 485)
        Me.btn_Reference.Name = "btn_Reference"
        Me.btn_Reference.Size = New System.Drawing.Size(100, 30)
        Me.btn_Reference.TabIndex = 36
        Me.btn_Reference.Text = "詳細情報確認"
        '
        'icmb_Hyoji
        '
        Me.icmb_Hyoji.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_Hyoji.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_Hyoji.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_Hyoji.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_Hyoji.FormattingEnabled = True
        Me.icmb_Hyoji.IntegralHeight = False
        Me.icmb_Hyoji.Location = New System.Drawing.Point(6, 3)
        Me.icmb_Hyoji.Name = "icmb_Hyoji"
        Me.icmb_Hyoji.Size = New System.Drawing.Size(212, 21)
        Me.icmb_Hyoji.SubItems = CType(resources.GetObject("icmb_Hyoji.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_Hyoji.TabIndex = 34
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackgroundImage = CType(resources.GetObject("MenuStrip1.BackgroundImage"), System.Drawing.Image)
        Me.MenuStrip1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem, Me.mnu_ServiceMasterControl, Me.mnu_UserLedgerForm, Me.mnu_OfficeLedgerControl})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1064, 22)
        Me.MenuStrip1.TabIndex = 30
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
        Me.ToolStripMenuItem.Size = New System.Drawing.Size(94, 20)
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
        Me.mnu_ServiceMasterControl.Size = New System.Drawing.Size(152, 18)
        Me.mnu_ServiceMasterControl.Text = "単位数マスタ登録を参照"
        '
        'mnu_UserLedgerForm
        '
        Me.mnu_UserLedgerForm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnu_UserLedgerForm.Name = "mnu_UserLedgerForm"
        Me.mnu_UserLedgerForm.Size = New System.Drawing.Size(116, 18)
        Me.mnu_UserLedgerForm.Text = "利用者台帳を参照"
        '
        'mnu_OfficeLedgerControl
        '
        Me.mnu_OfficeLedgerControl.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnu_OfficeLedgerControl.Name = "mnu_OfficeLedgerControl"
        Me.mnu_OfficeLedgerControl.Size = New System.Drawing.Size(116, 18)
        Me.mnu_OfficeLedgerControl.Text = "事業所台帳を参照"
        '
        'InvoiceSevenUserListControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1064, 696)
        Me.Controls.Add(Me.grp_SakuseiInfo)
        Me.Controls.Add(Me.tab_InvoiceSeven)
        Me.Controls.Add(Me.lbl_Title)
        Me.Controls.Add(Me.tlb_Menu)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(105, 0)
        Me.MaximizeBox = False
        Me.Name = "InvoiceSevenUserListControl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "簡易入力ソフト　　<事業所が設定されていません>"
        Me.grp_Office.ResumeLayout(False)
        Me.grp_User.ResumeLayout(False)
        Me.grp_User.PerformLayout()
        Me.grp_ServiceMonth.ResumeLayout(False)
        Me.grp_SakuseiInfo.ResumeLayout(False)
        Me.grp_Syogukaizen.ResumeLayout(False)
        Me.tab_InvoiceSeven.ResumeLayout(False)
        Me.tab_Before.ResumeLayout(False)
        Me.tab_Before.PerformLayout()
        CType(Me.spr_BeforeInvoiceSeven, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.tab_After.ResumeLayout(False)
        CType(Me.spr_AfterInvoiceSeven, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
