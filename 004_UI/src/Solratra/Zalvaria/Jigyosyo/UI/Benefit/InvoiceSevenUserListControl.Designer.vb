Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
Partial Class InvoiceSevenUserListControl
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CheckBoxCellType15 As FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim ColumnHeaderRenderer2 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CornerRenderer2 As FarPoint.Win.Spread.CellType.CornerRenderer
        Dim DateEraYearDisplayField8 As GrapeCity.Win.Editors.Fields.DateEraYearDisplayField
        Dim DateEraYearField7 As GrapeCity.Win.Editors.Fields.DateEraYearField
        Dim DateLiteralDisplayField8 As GrapeCity.Win.Editors.Fields.DateLiteralDisplayField
        Dim DateLiteralDisplayField9 As GrapeCity.Win.Editors.Fields.DateLiteralDisplayField
        Dim DateLiteralDisplayField10 As GrapeCity.Win.Editors.Fields.DateLiteralDisplayField
        Dim DateLiteralField8 As GrapeCity.Win.Editors.Fields.DateLiteralField
        Dim DateLiteralField9 As GrapeCity.Win.Editors.Fields.DateLiteralField
        Dim DateLiteralField10 As GrapeCity.Win.Editors.Fields.DateLiteralField
        Dim DateMonthDisplayField3 As GrapeCity.Win.Editors.Fields.DateMonthDisplayField
        Dim DateMonthField3 As GrapeCity.Win.Editors.Fields.DateMonthField
        Dim DefaultFocusIndicatorRenderer1 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer
        Dim DefaultFocusIndicatorRenderer4 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer
        Dim EnhancedColumnHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedCornerRenderer1 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer
        Dim EnhancedInterfaceRenderer1 As FarPoint.Win.Spread.EnhancedInterfaceRenderer
        Dim EnhancedInterfaceRenderer2 As FarPoint.Win.Spread.EnhancedInterfaceRenderer
        Dim EnhancedRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType
        Dim InvalidRange3 As GrapeCity.Win.Editors.GcDateTimeValidator.InvalidRange
        Dim ItemTemplate10 As GrapeCity.Win.Editors.ItemTemplate
        Dim ItemTemplate9 As GrapeCity.Win.Editors.ItemTemplate
        Dim ItemTemplate11 As GrapeCity.Win.Editors.ItemTemplate
        Dim ItemTemplate12 As GrapeCity.Win.Editors.ItemTemplate
        Dim ItemTemplate13 As GrapeCity.Win.Editors.ItemTemplate
        Dim ItemTemplate14 As GrapeCity.Win.Editors.ItemTemplate
        Dim ItemTemplate15 As GrapeCity.Win.Editors.ItemTemplate
        Dim NamedStyle15 As FarPoint.Win.Spread.NamedStyle
        Dim NamedStyle16 As FarPoint.Win.Spread.NamedStyle
        Dim NamedStyle17 As FarPoint.Win.Spread.NamedStyle
        Dim NamedStyle18 As FarPoint.Win.Spread.NamedStyle
        Dim NamedStyle19 As FarPoint.Win.Spread.NamedStyle
        Dim NamedStyle20 As FarPoint.Win.Spread.NamedStyle
        Dim NamedStyle21 As FarPoint.Win.Spread.NamedStyle
        Dim NamedStyle22 As FarPoint.Win.Spread.NamedStyle
        Dim resources As System.ComponentModel.ComponentResourceManager
        Dim RowHeaderRenderer2 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer()
        EnhancedColumnHeaderRenderer1 = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        EnhancedColumnHeaderRenderer2 = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        EnhancedRowHeaderRenderer1 = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        DefaultFocusIndicatorRenderer1 = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer()
        NamedStyle15 = New FarPoint.Win.Spread.NamedStyle("HeaderDefault")
        NamedStyle16 = New FarPoint.Win.Spread.NamedStyle("RowHeaderDefault")
        NamedStyle17 = New FarPoint.Win.Spread.NamedStyle("CornerDefault")
        CornerRenderer2 = New FarPoint.Win.Spread.CellType.CornerRenderer()
        NamedStyle18 = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        NamedStyle19 = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        NamedStyle20 = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        NamedStyle21 = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        EnhancedCornerRenderer1 = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        NamedStyle22 = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        GeneralCellType1 = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim CustomSkin1 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin()
        EnhancedInterfaceRenderer1 = New FarPoint.Win.Spread.EnhancedInterfaceRenderer()
        EnhancedScrollBarRenderer1 = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim CustomSkin2 As FarPoint.Win.Spread.SpreadSkin
        Dim TextCellType56 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        resources = New System.ComponentModel.ComponentResourceManager(GetType(InvoiceSevenUserListControl))
        CheckBoxCellType15 = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        ItemTemplate10 = New GrapeCity.Win.Editors.ItemTemplate()
        ItemTemplate9 = New GrapeCity.Win.Editors.ItemTemplate()
        ItemTemplate11 = New GrapeCity.Win.Editors.ItemTemplate()
        ItemTemplate12 = New GrapeCity.Win.Editors.ItemTemplate()
        ItemTemplate13 = New GrapeCity.Win.Editors.ItemTemplate()
        ItemTemplate14 = New GrapeCity.Win.Editors.ItemTemplate()
        ItemTemplate15 = New GrapeCity.Win.Editors.ItemTemplate()
        DateLiteralDisplayField8 = New GrapeCity.Win.Editors.Fields.DateLiteralDisplayField()
        DateEraYearDisplayField8 = New GrapeCity.Win.Editors.Fields.DateEraYearDisplayField()
        DateLiteralDisplayField9 = New GrapeCity.Win.Editors.Fields.DateLiteralDisplayField()
        DateMonthDisplayField3 = New GrapeCity.Win.Editors.Fields.DateMonthDisplayField()
        DateLiteralDisplayField10 = New GrapeCity.Win.Editors.Fields.DateLiteralDisplayField()
        DateLiteralField8 = New GrapeCity.Win.Editors.Fields.DateLiteralField()
        DateEraYearField7 = New GrapeCity.Win.Editors.Fields.DateEraYearField()
        DateLiteralField9 = New GrapeCity.Win.Editors.Fields.DateLiteralField()
        DateMonthField3 = New GrapeCity.Win.Editors.Fields.DateMonthField()
        DateLiteralField10 = New GrapeCity.Win.Editors.Fields.DateLiteralField()
        Dim ValueProcess4 As GrapeCity.Win.Editors.ValueProcess = New GrapeCity.Win.Editors.ValueProcess()
        InvalidRange3 = New GrapeCity.Win.Editors.GcDateTimeValidator.InvalidRange()
        Dim ja_JP As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("ja-JP", False)
        TextCellType2 = New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType3 = New FarPoint.Win.Spread.CellType.TextCellType()
        ComboBoxCellType6 = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        TextCellType4 = New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType5 = New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType6 = New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType7 = New FarPoint.Win.Spread.CellType.TextCellType()
        DefaultFocusIndicatorRenderer4 = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer()
        CustomSkin2 = New FarPoint.Win.Spread.SpreadSkin()
        EnhancedInterfaceRenderer2 = New FarPoint.Win.Spread.EnhancedInterfaceRenderer()
        Me.lbl_Kensu = New System.Windows.Forms.Label()
        Me.btn_Reference = New System.Windows.Forms.Button()
        Me.spr_AfterInvoiceSeven = New FarPoint.Win.Spread.FpSpread()
        Me.spr_AfterInvoiceSeven_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.tlb_Sep1 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_Return = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Menu = New System.Windows.Forms.ToolBar()
        Me.tlb_btn_New = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep2 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_Open = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep3 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_Delete = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_Print = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep6 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_BatchPrint = New System.Windows.Forms.ToolBarButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lbl_AfterUserCount = New System.Windows.Forms.Label()
        Me.lbl_BeforeUserCount = New System.Windows.Forms.Label()
        Me.lbl_Ninzu = New System.Windows.Forms.Label()
        Me.btn_Commit = New System.Windows.Forms.Button()
        Me.tab_After = New GrapeCity.Win.Containers.GcTabPage()
        Me.spr_BeforeInvoiceSeven_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btn_Input = New System.Windows.Forms.Button()
        Me.tab_Left = New GrapeCity.Win.Containers.GcTabControl()
        Me.tab_p_Guide = New GrapeCity.Win.Containers.GcTabPage()
        Me.WebBrowser = New AxSHDocVw.AxWebBrowser()
        Me.tab_p_RiyousyaSelect = New GrapeCity.Win.Containers.GcTabPage()
        Me.grp_Office = New System.Windows.Forms.GroupBox()
        Me.icmb_SyokiboOfficeType = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.DropDownButton14 = New GrapeCity.Win.Editors.DropDownButton()
        Me.icmb_SpecialRegionValue = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.DropDownButton7 = New GrapeCity.Win.Editors.DropDownButton()
        Me.lbl_SyokiboOffice = New System.Windows.Forms.Label()
        Me.btn_SetOffice = New System.Windows.Forms.Button()
        Me.lbl_HomeNursingSupportExpense = New System.Windows.Forms.Label()
        Me.icmb_HomeNursingSupportExpense = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.DropDownButton2 = New GrapeCity.Win.Editors.DropDownButton()
        Me.lbl_SpecialRegion = New System.Windows.Forms.Label()
        Me.grp_User = New System.Windows.Forms.GroupBox()
        Me.icmb_Fukugo = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.DropDownButton15 = New GrapeCity.Win.Editors.DropDownButton()
        Me.icmb_Zaitaku = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.DropDownButton16 = New GrapeCity.Win.Editors.DropDownButton()
        Me.lbl__Fukugo = New System.Windows.Forms.Label()
        Me.lbl__Zaitaku = New System.Windows.Forms.Label()
        Me.icmb_Nakayama = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.DropDownButton13 = New GrapeCity.Win.Editors.DropDownButton()
        Me.icmb_Shyokibo = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.DropDownButton12 = New GrapeCity.Win.Editors.DropDownButton()
        Me.icmb_KoreishaKasan = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.DropDownButton11 = New GrapeCity.Win.Editors.DropDownButton()
        Me.icmb_NintiKasan = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.DropDownButton10 = New GrapeCity.Win.Editors.DropDownButton()
        Me.icmb_TaiinKasan = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.DropDownButton9 = New GrapeCity.Win.Editors.DropDownButton()
        Me.icmb_ILyouKasan = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.DropDownButton8 = New GrapeCity.Win.Editors.DropDownButton()
        Me.lbl_Nakayama = New System.Windows.Forms.Label()
        Me.lbl_Shyokibo = New System.Windows.Forms.Label()
        Me.lbl_KoreishaKasan = New System.Windows.Forms.Label()
        Me.lbl_NintiKasan = New System.Windows.Forms.Label()
        Me.lbl_TaiinKasan = New System.Windows.Forms.Label()
        Me.lbl_ILyouKasan = New System.Windows.Forms.Label()
        Me.btn_SetUser = New System.Windows.Forms.Button()
        Me.lbl_EachKind = New System.Windows.Forms.Label()
        Me.icmb_EachKind = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.DropDownButton6 = New GrapeCity.Win.Editors.DropDownButton()
        Me.lbl_Concentration = New System.Windows.Forms.Label()
        Me.icmb_Concentration = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.DropDownButton5 = New GrapeCity.Win.Editors.DropDownButton()
        Me.lbl_ManagementStandard = New System.Windows.Forms.Label()
        Me.icmb_ManagementStandard = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.DropDownButton3 = New GrapeCity.Win.Editors.DropDownButton()
        Me.lbl_FirstTime = New System.Windows.Forms.Label()
        Me.icmb_FirstTime = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.DropDownButton4 = New GrapeCity.Win.Editors.DropDownButton()
        Me.grp_ServiceMonth = New System.Windows.Forms.GroupBox()
        Me.idt_ServiceMonth = New GrapeCity.Win.Editors.GcDateTime(Me.components)
        Me.DropDownButton1 = New GrapeCity.Win.Editors.DropDownButton()
        Me.btn_SetServiceMonth = New System.Windows.Forms.Button()
        Me.btn_Reset = New System.Windows.Forms.Button()
        Me.lbl_Teikyo = New System.Windows.Forms.Label()
        Me.SheetView1 = New FarPoint.Win.Spread.SheetView()
        Me.GcShortcut1 = New GrapeCity.Win.Editors.GcShortcut(Me.components)
        Me.spr_BeforeInvoiceSeven = New FarPoint.Win.Spread.FpSpread()
        Me.tab_Before = New GrapeCity.Win.Containers.GcTabPage()
        Me.tab_InvoiceSeven = New GrapeCity.Win.Containers.GcTabControl()
        Me.GcDateValidator1 = New GrapeCity.Win.Editors.GcDateTimeValidator()
        CType(Me.spr_AfterInvoiceSeven, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_AfterInvoiceSeven_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_After.SuspendLayout()
        CType(Me.spr_BeforeInvoiceSeven_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tab_Left, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_Left.SuspendLayout()
        Me.tab_p_Guide.SuspendLayout()
        CType(Me.WebBrowser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_p_RiyousyaSelect.SuspendLayout()
        Me.grp_Office.SuspendLayout()
        CType(Me.icmb_SyokiboOfficeType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icmb_SpecialRegionValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icmb_HomeNursingSupportExpense, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_User.SuspendLayout()
        CType(Me.icmb_Fukugo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icmb_Zaitaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icmb_Nakayama, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icmb_Shyokibo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icmb_KoreishaKasan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icmb_NintiKasan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icmb_TaiinKasan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icmb_ILyouKasan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icmb_EachKind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icmb_Concentration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icmb_ManagementStandard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icmb_FirstTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_ServiceMonth.SuspendLayout()
        CType(Me.idt_ServiceMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_BeforeInvoiceSeven, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_Before.SuspendLayout()
        CType(Me.tab_InvoiceSeven, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_InvoiceSeven.SuspendLayout()
        Me.SuspendLayout()
        '
        'ColumnHeaderRenderer2
        '
        ColumnHeaderRenderer2.Name = "ColumnHeaderRenderer2"
        ColumnHeaderRenderer2.TextRotationAngle = 0
        '
        'RowHeaderRenderer2
        '
        RowHeaderRenderer2.Name = "RowHeaderRenderer2"
        RowHeaderRenderer2.TextRotationAngle = 0
        '
        'EnhancedColumnHeaderRenderer1
        '
        EnhancedColumnHeaderRenderer1.Name = "EnhancedColumnHeaderRenderer1"
        EnhancedColumnHeaderRenderer1.TextRotationAngle = 0
        '
        'EnhancedColumnHeaderRenderer2
        '
        EnhancedColumnHeaderRenderer2.Name = "EnhancedColumnHeaderRenderer2"
        EnhancedColumnHeaderRenderer2.TextRotationAngle = 0
        '
        'EnhancedRowHeaderRenderer1
        '
        EnhancedRowHeaderRenderer1.Name = "EnhancedRowHeaderRenderer1"
        EnhancedRowHeaderRenderer1.TextRotationAngle = 0
        '
        'lbl_Kensu
        '
        Me.lbl_Kensu.Location = New System.Drawing.Point(285, 8)
        Me.lbl_Kensu.Name = "lbl_Kensu"
        Me.lbl_Kensu.Size = New System.Drawing.Size(167, 16)
        Me.lbl_Kensu.TabIndex = 3
        Me.lbl_Kensu.Text = "作成済件数："
        Me.lbl_Kensu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_Reference
        '
        Me.btn_Reference.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Reference.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Reference.Location = New System.Drawing.Point(416, 498)
        Me.btn_Reference.Name = "btn_Reference"
        Me.btn_Reference.Size = New System.Drawing.Size(80, 25)
        Me.btn_Reference.TabIndex = 28
        Me.btn_Reference.Text = "参照"
        '
        'spr_AfterInvoiceSeven
        '
        Me.spr_AfterInvoiceSeven.AccessibleDescription = "spr_AfterInvoiceSeven, Sheet1"
        Me.spr_AfterInvoiceSeven.AllowUserZoom = False
        Me.spr_AfterInvoiceSeven.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_AfterInvoiceSeven.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.spr_AfterInvoiceSeven.FocusRenderer = DefaultFocusIndicatorRenderer1
        Me.spr_AfterInvoiceSeven.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_AfterInvoiceSeven.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr_AfterInvoiceSeven.Location = New System.Drawing.Point(7, 28)
        Me.spr_AfterInvoiceSeven.Name = "spr_AfterInvoiceSeven"
        NamedStyle15.BackColor = System.Drawing.SystemColors.Control
        NamedStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle15.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle15.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle15.Renderer = ColumnHeaderRenderer2
        NamedStyle15.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle16.BackColor = System.Drawing.SystemColors.Control
        NamedStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle16.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle16.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle16.Renderer = RowHeaderRenderer2
        NamedStyle16.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle17.BackColor = System.Drawing.SystemColors.Control
        NamedStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle17.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle17.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle17.Renderer = CornerRenderer2
        NamedStyle17.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle18.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle18.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle18.Renderer = EnhancedColumnHeaderRenderer2
        NamedStyle18.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle19.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle19.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle19.Renderer = EnhancedColumnHeaderRenderer1
        NamedStyle19.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle20.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle20.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle20.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle20.Renderer = EnhancedRowHeaderRenderer1
        NamedStyle20.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle21.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle21.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle21.Renderer = EnhancedCornerRenderer1
        NamedStyle21.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle22.BackColor = System.Drawing.SystemColors.Window
        NamedStyle22.CellType = GeneralCellType1
        NamedStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle22.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle22.Renderer = GeneralCellType1
        Me.spr_AfterInvoiceSeven.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle15, NamedStyle16, NamedStyle17, NamedStyle18, NamedStyle19, NamedStyle20, NamedStyle21, NamedStyle22})
        Me.spr_AfterInvoiceSeven.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr_AfterInvoiceSeven.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.spr_AfterInvoiceSeven.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Me.spr_AfterInvoiceSeven.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns Or FarPoint.Win.Spread.SelectionBlockOptions.Sheet), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.spr_AfterInvoiceSeven.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_AfterInvoiceSeven_Sheet1})
        Me.spr_AfterInvoiceSeven.Size = New System.Drawing.Size(496, 456)
        CustomSkin1.ColumnFooterDefaultStyle = NamedStyle19
        CustomSkin1.ColumnHeaderDefaultStyle = NamedStyle18
        CustomSkin1.CornerDefaultStyle = NamedStyle21
        CustomSkin1.DefaultStyle = NamedStyle22
        CustomSkin1.FocusRenderer = DefaultFocusIndicatorRenderer1
        EnhancedInterfaceRenderer1.GrayAreaColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        EnhancedInterfaceRenderer1.ScrollBoxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabLowerActiveColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabLowerNormalColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabUpperActiveColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabUpperNormalColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer1.TabStripBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        CustomSkin1.InterfaceRenderer = EnhancedInterfaceRenderer1
        CustomSkin1.Name = "CustomSkin1"
        CustomSkin1.RowHeaderDefaultStyle = NamedStyle20
        CustomSkin1.ScrollBarRenderer = EnhancedScrollBarRenderer1
        CustomSkin1.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer()
        Me.spr_AfterInvoiceSeven.Skin = CustomSkin1
        Me.spr_AfterInvoiceSeven.TabIndex = 27
        Me.spr_AfterInvoiceSeven.SetActiveViewport(0, -1, -1)
        '
        'spr_AfterInvoiceSeven_Sheet1
        '
        Me.spr_AfterInvoiceSeven_Sheet1.Reset()
        Me.spr_AfterInvoiceSeven_Sheet1.SheetName = "Sheet1"
        Me.spr_AfterInvoiceSeven_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_AfterInvoiceSeven_Sheet1.ColumnCount = 6
        Me.spr_AfterInvoiceSeven_Sheet1.RowCount = 0
        Me.spr_AfterInvoiceSeven_Sheet1.ActiveColumnIndex = -1
        Me.spr_AfterInvoiceSeven_Sheet1.ActiveRowIndex = -1
        Me.spr_AfterInvoiceSeven_Sheet1.AlternatingRows.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_AfterInvoiceSeven_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "氏名"
        Me.spr_AfterInvoiceSeven_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "被保険者No."
        Me.spr_AfterInvoiceSeven_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "基本サービスコード"
        Me.spr_AfterInvoiceSeven_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "  サービス  単位数合計"
        Me.spr_AfterInvoiceSeven_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = " 介護支援 専門員"
        Me.spr_AfterInvoiceSeven_Sheet1.ColumnHeader.Rows.Get(0).Height = 32.0!
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(0).CellType = TextCellType56
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.Black
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(0).Label = "氏名"
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(0).Locked = False
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(0).Resizable = False
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(0).Width = 140.0!
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(1).CellType = TextCellType8
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.Black
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(1).Label = "被保険者No."
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(1).Locked = False
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(1).Resizable = False
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(1).Width = 85.0!
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(2).CellType = TextCellType9
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.Black
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(2).Label = "基本サービスコード"
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(2).Locked = False
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(2).Resizable = False
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(2).Width = 85.0!
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(3).CellType = TextCellType10
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(3).Label = "  サービス  単位数合計"
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(3).Locked = False
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(3).Resizable = False
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(3).Width = 90.0!
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(4).CellType = TextCellType15
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(4).ForeColor = System.Drawing.Color.Black
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(4).Label = " 介護支援 専門員"
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(4).Locked = False
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(4).Resizable = False
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(4).Width = 75.0!
        Me.spr_AfterInvoiceSeven_Sheet1.Columns.Get(5).Visible = False
        Me.spr_AfterInvoiceSeven_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_AfterInvoiceSeven_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.spr_AfterInvoiceSeven_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.spr_AfterInvoiceSeven_Sheet1.RowHeader.Visible = False
        Me.spr_AfterInvoiceSeven_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.spr_AfterInvoiceSeven_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.spr_AfterInvoiceSeven_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.spr_AfterInvoiceSeven_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.spr_AfterInvoiceSeven_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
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
        Me.tlb_btn_Return.Text = "      戻る      "
        '
        'tlb_Menu
        '
        Me.tlb_Menu.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tlb_Menu.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tlb_btn_Return, Me.tlb_Sep1, Me.tlb_btn_New, Me.tlb_Sep2, Me.tlb_btn_Open, Me.tlb_Sep3, Me.tlb_btn_Delete, Me.tlb_Sep, Me.tlb_btn_Print, Me.tlb_Sep6, Me.tlb_btn_BatchPrint})
        Me.tlb_Menu.ButtonSize = New System.Drawing.Size(100, 50)
        Me.tlb_Menu.DropDownArrows = True
        Me.tlb_Menu.ImageList = Me.ImageList1
        Me.tlb_Menu.Location = New System.Drawing.Point(0, 0)
        Me.tlb_Menu.Name = "tlb_Menu"
        Me.tlb_Menu.ShowToolTips = True
        Me.tlb_Menu.Size = New System.Drawing.Size(814, 56)
        Me.tlb_Menu.TabIndex = 29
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
        'tlb_btn_Open
        '
        Me.tlb_btn_Open.ImageIndex = 13
        Me.tlb_btn_Open.Name = "tlb_btn_Open"
        Me.tlb_btn_Open.Text = "開く"
        '
        'tlb_Sep3
        '
        Me.tlb_Sep3.Name = "tlb_Sep3"
        Me.tlb_Sep3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tlb_btn_Delete
        '
        Me.tlb_btn_Delete.ImageIndex = 14
        Me.tlb_btn_Delete.Name = "tlb_btn_Delete"
        Me.tlb_btn_Delete.Text = "削除"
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
        '
        'lbl_AfterUserCount
        '
        Me.lbl_AfterUserCount.Location = New System.Drawing.Point(447, 8)
        Me.lbl_AfterUserCount.Name = "lbl_AfterUserCount"
        Me.lbl_AfterUserCount.Size = New System.Drawing.Size(46, 16)
        Me.lbl_AfterUserCount.TabIndex = 2
        Me.lbl_AfterUserCount.Text = "999 件"
        Me.lbl_AfterUserCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_BeforeUserCount
        '
        Me.lbl_BeforeUserCount.AutoSize = True
        Me.lbl_BeforeUserCount.Location = New System.Drawing.Point(403, 8)
        Me.lbl_BeforeUserCount.Name = "lbl_BeforeUserCount"
        Me.lbl_BeforeUserCount.Size = New System.Drawing.Size(71, 12)
        Me.lbl_BeforeUserCount.TabIndex = 0
        Me.lbl_BeforeUserCount.Text = "999／999 名"
        Me.lbl_BeforeUserCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Ninzu
        '
        Me.lbl_Ninzu.Location = New System.Drawing.Point(312, 8)
        Me.lbl_Ninzu.Name = "lbl_Ninzu"
        Me.lbl_Ninzu.Size = New System.Drawing.Size(91, 16)
        Me.lbl_Ninzu.TabIndex = 5
        Me.lbl_Ninzu.Text = "作成対象人数："
        Me.lbl_Ninzu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Commit
        '
        Me.btn_Commit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Commit.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Commit.Location = New System.Drawing.Point(416, 498)
        Me.btn_Commit.Name = "btn_Commit"
        Me.btn_Commit.Size = New System.Drawing.Size(80, 25)
        Me.btn_Commit.TabIndex = 25
        Me.btn_Commit.Text = "作成"
        '
        'tab_After
        '
        Me.tab_After.Controls.Add(Me.lbl_AfterUserCount)
        Me.tab_After.Controls.Add(Me.lbl_Kensu)
        Me.tab_After.Controls.Add(Me.btn_Reference)
        Me.tab_After.Controls.Add(Me.spr_AfterInvoiceSeven)
        Me.tab_After.Location = New System.Drawing.Point(4, 22)
        Me.tab_After.Name = "tab_After"
        Me.tab_After.Size = New System.Drawing.Size(512, 532)
        Me.tab_After.TabIndex = 1
        Me.tab_After.Text = "作成結果一覧"
        '
        'spr_BeforeInvoiceSeven_Sheet1
        '
        Me.spr_BeforeInvoiceSeven_Sheet1.Reset()
        Me.spr_BeforeInvoiceSeven_Sheet1.SheetName = "Sheet1"
        Me.spr_BeforeInvoiceSeven_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_BeforeInvoiceSeven_Sheet1.ColumnCount = 8
        Me.spr_BeforeInvoiceSeven_Sheet1.RowCount = 0
        Me.spr_BeforeInvoiceSeven_Sheet1.ActiveColumnIndex = -1
        Me.spr_BeforeInvoiceSeven_Sheet1.ActiveRowIndex = -1
        Me.spr_BeforeInvoiceSeven_Sheet1.AlternatingRows.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_BeforeInvoiceSeven_Sheet1.ColumnFooter.Columns.Default.Resizable = False
        Me.spr_BeforeInvoiceSeven_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "　"
        Me.spr_BeforeInvoiceSeven_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "氏名"
        Me.spr_BeforeInvoiceSeven_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "被保険者No."
        Me.spr_BeforeInvoiceSeven_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "要介護度区分"
        Me.spr_BeforeInvoiceSeven_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = " 介護支援 専門員"
        Me.spr_BeforeInvoiceSeven_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "利用者の契約日"
        Me.spr_BeforeInvoiceSeven_Sheet1.ColumnHeader.Columns.Default.Resizable = False
        Me.spr_BeforeInvoiceSeven_Sheet1.ColumnHeader.Rows.Get(0).Height = 32.0!
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Default.Resizable = False
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(0).CellType = CheckBoxCellType15
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(0).Label = "　"
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(0).Width = 20.0!
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(1).CellType = TextCellType11
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.Black
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(1).Label = "氏名"
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(1).Locked = True
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(1).Width = 85.0!
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(2).CellType = TextCellType12
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.Black
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(2).Label = "被保険者No."
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(2).Locked = True
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(2).Width = 80.0!
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(3).CellType = TextCellType13
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(3).ForeColor = System.Drawing.Color.Black
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(3).Label = "要介護度区分"
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(3).Locked = True
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(3).Width = 85.0!
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(4).CellType = TextCellType14
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(4).ForeColor = System.Drawing.Color.Black
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(4).Label = " 介護支援 専門員"
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(4).Locked = True
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(4).Width = 65.0!
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(5).Visible = False
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(6).Label = "利用者の契約日"
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(6).ShowSortIndicator = False
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(6).Width = 108.0!
        Me.spr_BeforeInvoiceSeven_Sheet1.Columns.Get(7).Visible = False
        Me.spr_BeforeInvoiceSeven_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_BeforeInvoiceSeven_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_BeforeInvoiceSeven_Sheet1.RowHeader.Columns.Get(0).Width = 32.0!
        Me.spr_BeforeInvoiceSeven_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_BeforeInvoiceSeven_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr_BeforeInvoiceSeven_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_BeforeInvoiceSeven_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_BeforeInvoiceSeven_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BeforeInvoiceSeven_Sheet1.RowHeader.Rows.Default.Resizable = False
        Me.spr_BeforeInvoiceSeven_Sheet1.Rows.Default.Resizable = False
        Me.spr_BeforeInvoiceSeven_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.spr_BeforeInvoiceSeven_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.None
        Me.spr_BeforeInvoiceSeven_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btn_Input
        '
        Me.btn_Input.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Input.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Input.Location = New System.Drawing.Point(330, 498)
        Me.btn_Input.Name = "btn_Input"
        Me.btn_Input.Size = New System.Drawing.Size(80, 25)
        Me.btn_Input.TabIndex = 24
        Me.btn_Input.Text = "詳細設定"
        '
        'tab_Left
        '
        Me.tab_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.tab_Left.Location = New System.Drawing.Point(0, 67)
        Me.tab_Left.Name = "tab_Left"
        Me.tab_Left.NavigatorStyle = New GrapeCity.Win.Containers.NavigatorStyle(System.Drawing.Color.Empty, System.Drawing.Color.Empty, GrapeCity.Win.Containers.VisualStyle.System, CType((GrapeCity.Win.Containers.TabNavigatorType.NextArrow Or GrapeCity.Win.Containers.TabNavigatorType.PreviousArrow), GrapeCity.Win.Containers.TabNavigatorType), New System.Drawing.Size(0, 0), "", "", "", "")
        Me.tab_Left.Size = New System.Drawing.Size(270, 558)
        Me.tab_Left.SizeMode = GrapeCity.Win.Containers.TabSizeMode.Fill
        Me.tab_Left.TabIndex = 0
        Me.tab_Left.TabPages.Add(Me.tab_p_Guide)
        Me.tab_Left.TabPages.Add(Me.tab_p_RiyousyaSelect)
        Me.tab_Left.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, Nothing, GrapeCity.Win.Common.TextEffect.Standard, GrapeCity.Win.Common.TextHAlign.Near, GrapeCity.Win.Common.TextVAlign.Near, GrapeCity.Win.Common.ImageAlign.Near, GrapeCity.Win.Common.TextWrapMode.NoWrap, GrapeCity.Win.Common.EllipsisMode.None, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(125, 18))
        Me.tab_Left.TransparentBackground = True
        '
        'tab_p_Guide
        '
        Me.tab_p_Guide.Controls.Add(Me.WebBrowser)
        Me.tab_p_Guide.Location = New System.Drawing.Point(4, 22)
        Me.tab_p_Guide.Name = "tab_p_Guide"
        Me.tab_p_Guide.Size = New System.Drawing.Size(262, 532)
        Me.tab_p_Guide.TabIndex = 0
        Me.tab_p_Guide.Text = "入力のヒント"
        '
        'WebBrowser
        '
        Me.WebBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser.Enabled = True
        Me.WebBrowser.Location = New System.Drawing.Point(3, 3)
        Me.WebBrowser.OcxState = CType(resources.GetObject("WebBrowser.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WebBrowser.Size = New System.Drawing.Size(256, 526)
        Me.WebBrowser.TabIndex = 0
        Me.WebBrowser.TabStop = False
        '
        'tab_p_RiyousyaSelect
        '
        Me.tab_p_RiyousyaSelect.Controls.Add(Me.grp_Office)
        Me.tab_p_RiyousyaSelect.Controls.Add(Me.grp_User)
        Me.tab_p_RiyousyaSelect.Controls.Add(Me.grp_ServiceMonth)
        Me.tab_p_RiyousyaSelect.Location = New System.Drawing.Point(4, 22)
        Me.tab_p_RiyousyaSelect.Name = "tab_p_RiyousyaSelect"
        Me.tab_p_RiyousyaSelect.Size = New System.Drawing.Size(262, 532)
        Me.tab_p_RiyousyaSelect.TabIndex = 1
        Me.tab_p_RiyousyaSelect.Text = "作成情報"
        '
        'grp_Office
        '
        Me.grp_Office.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_Office.Controls.Add(Me.icmb_SyokiboOfficeType)
        Me.grp_Office.Controls.Add(Me.icmb_SpecialRegionValue)
        Me.grp_Office.Controls.Add(Me.lbl_SyokiboOffice)
        Me.grp_Office.Controls.Add(Me.btn_SetOffice)
        Me.grp_Office.Controls.Add(Me.lbl_HomeNursingSupportExpense)
        Me.grp_Office.Controls.Add(Me.icmb_HomeNursingSupportExpense)
        Me.grp_Office.Controls.Add(Me.lbl_SpecialRegion)
        Me.grp_Office.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_Office.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Office.Location = New System.Drawing.Point(5, 90)
        Me.grp_Office.Name = "grp_Office"
        Me.grp_Office.Size = New System.Drawing.Size(246, 114)
        Me.grp_Office.TabIndex = 5
        Me.grp_Office.TabStop = False
        Me.grp_Office.Text = "事業所条件"
        '
        'icmb_SyokiboOfficeType
        '
        Me.icmb_SyokiboOfficeType.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.icmb_SyokiboOfficeType.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_SyokiboOfficeType.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_SyokiboOfficeType.DropDown.AllowResize = False
        Me.icmb_SyokiboOfficeType.DropDownMaxHeight = 98
        Me.icmb_SyokiboOfficeType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_SyokiboOfficeType.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Popup
        Me.icmb_SyokiboOfficeType.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_SyokiboOfficeType.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_SyokiboOfficeType.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_SyokiboOfficeType.ListHeaderPane.Height = 19
        Me.icmb_SyokiboOfficeType.ListHeaderPane.Visible = False
        ItemTemplate10.AutoItemHeight = False
        ItemTemplate10.Height = 12
        Me.icmb_SyokiboOfficeType.ListItemTemplates.Add(ItemTemplate10)
        Me.icmb_SyokiboOfficeType.Location = New System.Drawing.Point(138, 60)
        Me.icmb_SyokiboOfficeType.Name = "icmb_SyokiboOfficeType"
        Me.icmb_SyokiboOfficeType.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton14})
        Me.icmb_SyokiboOfficeType.Size = New System.Drawing.Size(100, 20)
        Me.icmb_SyokiboOfficeType.TabIndex = 8
        '
        'DropDownButton14
        '
        Me.DropDownButton14.Name = "DropDownButton14"
        '
        'icmb_SpecialRegionValue
        '
        Me.icmb_SpecialRegionValue.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.icmb_SpecialRegionValue.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_SpecialRegionValue.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_SpecialRegionValue.DropDown.AllowResize = False
        Me.icmb_SpecialRegionValue.DropDownMaxHeight = 98
        Me.icmb_SpecialRegionValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_SpecialRegionValue.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Popup
        Me.icmb_SpecialRegionValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_SpecialRegionValue.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_SpecialRegionValue.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_SpecialRegionValue.ListHeaderPane.Height = 19
        Me.icmb_SpecialRegionValue.ListHeaderPane.Visible = False
        ItemTemplate9.AutoItemHeight = False
        ItemTemplate9.Height = 12
        Me.icmb_SpecialRegionValue.ListItemTemplates.Add(ItemTemplate9)
        Me.icmb_SpecialRegionValue.Location = New System.Drawing.Point(138, 38)
        Me.icmb_SpecialRegionValue.Name = "icmb_SpecialRegionValue"
        Me.icmb_SpecialRegionValue.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton7})
        Me.icmb_SpecialRegionValue.Size = New System.Drawing.Size(100, 20)
        Me.icmb_SpecialRegionValue.TabIndex = 7
        '
        'DropDownButton7
        '
        Me.DropDownButton7.Name = "DropDownButton7"
        '
        'lbl_SyokiboOffice
        '
        Me.lbl_SyokiboOffice.BackColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_SyokiboOffice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_SyokiboOffice.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_SyokiboOffice.ForeColor = System.Drawing.Color.Blue
        Me.lbl_SyokiboOffice.Location = New System.Drawing.Point(11, 60)
        Me.lbl_SyokiboOffice.Name = "lbl_SyokiboOffice"
        Me.lbl_SyokiboOffice.Size = New System.Drawing.Size(125, 20)
        Me.lbl_SyokiboOffice.TabIndex = 8
        Me.lbl_SyokiboOffice.Text = "小規模事業所加算"
        Me.lbl_SyokiboOffice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_SetOffice
        '
        Me.btn_SetOffice.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_SetOffice.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_SetOffice.Location = New System.Drawing.Point(124, 83)
        Me.btn_SetOffice.Name = "btn_SetOffice"
        Me.btn_SetOffice.Size = New System.Drawing.Size(116, 25)
        Me.btn_SetOffice.TabIndex = 9
        Me.btn_SetOffice.Text = "事業所条件設定"
        '
        'lbl_HomeNursingSupportExpense
        '
        Me.lbl_HomeNursingSupportExpense.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_HomeNursingSupportExpense.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HomeNursingSupportExpense.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_HomeNursingSupportExpense.ForeColor = System.Drawing.Color.Blue
        Me.lbl_HomeNursingSupportExpense.Location = New System.Drawing.Point(11, 16)
        Me.lbl_HomeNursingSupportExpense.Name = "lbl_HomeNursingSupportExpense"
        Me.lbl_HomeNursingSupportExpense.Size = New System.Drawing.Size(125, 20)
        Me.lbl_HomeNursingSupportExpense.TabIndex = 0
        Me.lbl_HomeNursingSupportExpense.Text = "利用者数/担当者数"
        Me.lbl_HomeNursingSupportExpense.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'icmb_HomeNursingSupportExpense
        '
        Me.icmb_HomeNursingSupportExpense.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.icmb_HomeNursingSupportExpense.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_HomeNursingSupportExpense.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_HomeNursingSupportExpense.DropDown.AllowResize = False
        Me.icmb_HomeNursingSupportExpense.DropDownMaxHeight = 98
        Me.icmb_HomeNursingSupportExpense.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_HomeNursingSupportExpense.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Popup
        Me.icmb_HomeNursingSupportExpense.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_HomeNursingSupportExpense.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_HomeNursingSupportExpense.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_HomeNursingSupportExpense.ListHeaderPane.Height = 19
        Me.icmb_HomeNursingSupportExpense.ListHeaderPane.Visible = False
        ItemTemplate11.AutoItemHeight = False
        ItemTemplate11.Height = 12
        Me.icmb_HomeNursingSupportExpense.ListItemTemplates.Add(ItemTemplate11)
        Me.icmb_HomeNursingSupportExpense.Location = New System.Drawing.Point(138, 16)
        Me.icmb_HomeNursingSupportExpense.Name = "icmb_HomeNursingSupportExpense"
        Me.icmb_HomeNursingSupportExpense.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton2})
        Me.icmb_HomeNursingSupportExpense.Size = New System.Drawing.Size(100, 20)
        Me.icmb_HomeNursingSupportExpense.TabIndex = 6
        '
        'DropDownButton2
        '
        Me.DropDownButton2.Name = "DropDownButton2"
        '
        'lbl_SpecialRegion
        '
        Me.lbl_SpecialRegion.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_SpecialRegion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_SpecialRegion.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_SpecialRegion.ForeColor = System.Drawing.Color.Blue
        Me.lbl_SpecialRegion.Location = New System.Drawing.Point(11, 38)
        Me.lbl_SpecialRegion.Name = "lbl_SpecialRegion"
        Me.lbl_SpecialRegion.Size = New System.Drawing.Size(125, 20)
        Me.lbl_SpecialRegion.TabIndex = 2
        Me.lbl_SpecialRegion.Text = "特別地域加算"
        Me.lbl_SpecialRegion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grp_User
        '
        Me.grp_User.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_User.Controls.Add(Me.icmb_Fukugo)
        Me.grp_User.Controls.Add(Me.icmb_Zaitaku)
        Me.grp_User.Controls.Add(Me.lbl__Fukugo)
        Me.grp_User.Controls.Add(Me.lbl__Zaitaku)
        Me.grp_User.Controls.Add(Me.icmb_Nakayama)
        Me.grp_User.Controls.Add(Me.icmb_Shyokibo)
        Me.grp_User.Controls.Add(Me.icmb_KoreishaKasan)
        Me.grp_User.Controls.Add(Me.icmb_NintiKasan)
        Me.grp_User.Controls.Add(Me.icmb_TaiinKasan)
        Me.grp_User.Controls.Add(Me.icmb_ILyouKasan)
        Me.grp_User.Controls.Add(Me.lbl_Nakayama)
        Me.grp_User.Controls.Add(Me.lbl_Shyokibo)
        Me.grp_User.Controls.Add(Me.lbl_KoreishaKasan)
        Me.grp_User.Controls.Add(Me.lbl_NintiKasan)
        Me.grp_User.Controls.Add(Me.lbl_TaiinKasan)
        Me.grp_User.Controls.Add(Me.lbl_ILyouKasan)
        Me.grp_User.Controls.Add(Me.btn_SetUser)
        Me.grp_User.Controls.Add(Me.lbl_EachKind)
        Me.grp_User.Controls.Add(Me.icmb_EachKind)
        Me.grp_User.Controls.Add(Me.lbl_Concentration)
        Me.grp_User.Controls.Add(Me.icmb_Concentration)
        Me.grp_User.Controls.Add(Me.lbl_ManagementStandard)
        Me.grp_User.Controls.Add(Me.icmb_ManagementStandard)
        Me.grp_User.Controls.Add(Me.lbl_FirstTime)
        Me.grp_User.Controls.Add(Me.icmb_FirstTime)
        Me.grp_User.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_User.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_User.Location = New System.Drawing.Point(5, 209)
        Me.grp_User.Name = "grp_User"
        Me.grp_User.Size = New System.Drawing.Size(246, 318)
        Me.grp_User.TabIndex = 10
        Me.grp_User.TabStop = False
        Me.grp_User.Text = "利用者条件"
        '
        'icmb_Fukugo
        '
        Me.icmb_Fukugo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_Fukugo.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_Fukugo.DropDown.AllowResize = False
        Me.icmb_Fukugo.DropDownMaxHeight = 98
        Me.icmb_Fukugo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_Fukugo.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Popup
        Me.icmb_Fukugo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_Fukugo.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_Fukugo.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_Fukugo.ListHeaderPane.Height = 19
        Me.icmb_Fukugo.ListHeaderPane.Visible = False
        Me.icmb_Fukugo.Location = New System.Drawing.Point(138, 259)
        Me.icmb_Fukugo.Name = "icmb_Fukugo"
        Me.GcShortcut1.SetShortcuts(Me.icmb_Fukugo, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.icmb_Fukugo}, New String() {"ShortcutClear"}))
        Me.icmb_Fukugo.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton15})
        Me.icmb_Fukugo.Size = New System.Drawing.Size(100, 20)
        Me.icmb_Fukugo.TabIndex = 23
        '
        'DropDownButton15
        '
        Me.DropDownButton15.Name = "DropDownButton15"
        '
        'icmb_Zaitaku
        '
        Me.icmb_Zaitaku.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_Zaitaku.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_Zaitaku.DropDown.AllowResize = False
        Me.icmb_Zaitaku.DropDownMaxHeight = 98
        Me.icmb_Zaitaku.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_Zaitaku.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Popup
        Me.icmb_Zaitaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_Zaitaku.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_Zaitaku.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_Zaitaku.ListHeaderPane.Height = 19
        Me.icmb_Zaitaku.ListHeaderPane.Visible = False
        Me.icmb_Zaitaku.Location = New System.Drawing.Point(138, 237)
        Me.icmb_Zaitaku.Name = "icmb_Zaitaku"
        Me.GcShortcut1.SetShortcuts(Me.icmb_Zaitaku, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.icmb_Zaitaku}, New String() {"ShortcutClear"}))
        Me.icmb_Zaitaku.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton16})
        Me.icmb_Zaitaku.Size = New System.Drawing.Size(100, 20)
        Me.icmb_Zaitaku.TabIndex = 21
        '
        'DropDownButton16
        '
        Me.DropDownButton16.Name = "DropDownButton16"
        '
        'lbl__Fukugo
        '
        Me.lbl__Fukugo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl__Fukugo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl__Fukugo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl__Fukugo.ForeColor = System.Drawing.Color.Blue
        Me.lbl__Fukugo.Location = New System.Drawing.Point(10, 259)
        Me.lbl__Fukugo.Name = "lbl__Fukugo"
        Me.lbl__Fukugo.Size = New System.Drawing.Size(125, 20)
        Me.lbl__Fukugo.TabIndex = 22
        Me.lbl__Fukugo.Text = "看護小規模連携加算"
        Me.lbl__Fukugo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl__Zaitaku
        '
        Me.lbl__Zaitaku.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl__Zaitaku.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl__Zaitaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl__Zaitaku.ForeColor = System.Drawing.Color.Blue
        Me.lbl__Zaitaku.Location = New System.Drawing.Point(10, 237)
        Me.lbl__Zaitaku.Name = "lbl__Zaitaku"
        Me.lbl__Zaitaku.Size = New System.Drawing.Size(125, 20)
        Me.lbl__Zaitaku.TabIndex = 20
        Me.lbl__Zaitaku.Text = "緊急時等居宅加算"
        Me.lbl__Zaitaku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'icmb_Nakayama
        '
        Me.icmb_Nakayama.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_Nakayama.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_Nakayama.DropDown.AllowResize = False
        Me.icmb_Nakayama.DropDownMaxHeight = 98
        Me.icmb_Nakayama.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_Nakayama.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Popup
        Me.icmb_Nakayama.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_Nakayama.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_Nakayama.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_Nakayama.ListHeaderPane.Height = 19
        Me.icmb_Nakayama.ListHeaderPane.Visible = False
        Me.icmb_Nakayama.Location = New System.Drawing.Point(138, 215)
        Me.icmb_Nakayama.Name = "icmb_Nakayama"
        Me.GcShortcut1.SetShortcuts(Me.icmb_Nakayama, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.icmb_Nakayama}, New String() {"ShortcutClear"}))
        Me.icmb_Nakayama.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton13})
        Me.icmb_Nakayama.Size = New System.Drawing.Size(100, 20)
        Me.icmb_Nakayama.TabIndex = 19
        '
        'DropDownButton13
        '
        Me.DropDownButton13.Name = "DropDownButton13"
        '
        'icmb_Shyokibo
        '
        Me.icmb_Shyokibo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_Shyokibo.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_Shyokibo.DropDown.AllowResize = False
        Me.icmb_Shyokibo.DropDownMaxHeight = 98
        Me.icmb_Shyokibo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_Shyokibo.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Popup
        Me.icmb_Shyokibo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_Shyokibo.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_Shyokibo.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_Shyokibo.ListHeaderPane.Height = 19
        Me.icmb_Shyokibo.ListHeaderPane.Visible = False
        Me.icmb_Shyokibo.Location = New System.Drawing.Point(138, 193)
        Me.icmb_Shyokibo.Name = "icmb_Shyokibo"
        Me.GcShortcut1.SetShortcuts(Me.icmb_Shyokibo, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.icmb_Shyokibo}, New String() {"ShortcutClear"}))
        Me.icmb_Shyokibo.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton12})
        Me.icmb_Shyokibo.Size = New System.Drawing.Size(100, 20)
        Me.icmb_Shyokibo.TabIndex = 17
        '
        'DropDownButton12
        '
        Me.DropDownButton12.Name = "DropDownButton12"
        '
        'icmb_KoreishaKasan
        '
        Me.icmb_KoreishaKasan.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_KoreishaKasan.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_KoreishaKasan.DropDown.AllowResize = False
        Me.icmb_KoreishaKasan.DropDownMaxHeight = 98
        Me.icmb_KoreishaKasan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_KoreishaKasan.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Popup
        Me.icmb_KoreishaKasan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_KoreishaKasan.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_KoreishaKasan.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_KoreishaKasan.ListHeaderPane.Height = 19
        Me.icmb_KoreishaKasan.ListHeaderPane.Visible = False
        Me.icmb_KoreishaKasan.Location = New System.Drawing.Point(138, 171)
        Me.icmb_KoreishaKasan.Name = "icmb_KoreishaKasan"
        Me.GcShortcut1.SetShortcuts(Me.icmb_KoreishaKasan, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.icmb_KoreishaKasan}, New String() {"ShortcutClear"}))
        Me.icmb_KoreishaKasan.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton11})
        Me.icmb_KoreishaKasan.Size = New System.Drawing.Size(100, 20)
        Me.icmb_KoreishaKasan.TabIndex = 15
        '
        'DropDownButton11
        '
        Me.DropDownButton11.Name = "DropDownButton11"
        '
        'icmb_NintiKasan
        '
        Me.icmb_NintiKasan.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_NintiKasan.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_NintiKasan.DropDown.AllowResize = False
        Me.icmb_NintiKasan.DropDownMaxHeight = 98
        Me.icmb_NintiKasan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_NintiKasan.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Popup
        Me.icmb_NintiKasan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_NintiKasan.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_NintiKasan.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_NintiKasan.ListHeaderPane.Height = 19
        Me.icmb_NintiKasan.ListHeaderPane.Visible = False
        Me.icmb_NintiKasan.Location = New System.Drawing.Point(138, 149)
        Me.icmb_NintiKasan.Name = "icmb_NintiKasan"
        Me.GcShortcut1.SetShortcuts(Me.icmb_NintiKasan, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.icmb_NintiKasan}, New String() {"ShortcutClear"}))
        Me.icmb_NintiKasan.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton10})
        Me.icmb_NintiKasan.Size = New System.Drawing.Size(100, 20)
        Me.icmb_NintiKasan.TabIndex = 13
        '
        'DropDownButton10
        '
        Me.DropDownButton10.Name = "DropDownButton10"
        '
        'icmb_TaiinKasan
        '
        Me.icmb_TaiinKasan.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_TaiinKasan.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_TaiinKasan.DropDown.AllowResize = False
        Me.icmb_TaiinKasan.DropDownMaxHeight = 98
        Me.icmb_TaiinKasan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_TaiinKasan.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Popup
        Me.icmb_TaiinKasan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_TaiinKasan.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_TaiinKasan.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_TaiinKasan.ListHeaderPane.Height = 19
        Me.icmb_TaiinKasan.ListHeaderPane.Visible = False
        Me.icmb_TaiinKasan.Location = New System.Drawing.Point(138, 127)
        Me.icmb_TaiinKasan.Name = "icmb_TaiinKasan"
        Me.GcShortcut1.SetShortcuts(Me.icmb_TaiinKasan, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.icmb_TaiinKasan}, New String() {"ShortcutClear"}))
        Me.icmb_TaiinKasan.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton9})
        Me.icmb_TaiinKasan.Size = New System.Drawing.Size(100, 20)
        Me.icmb_TaiinKasan.TabIndex = 11
        '
        'DropDownButton9
        '
        Me.DropDownButton9.Name = "DropDownButton9"
        '
        'icmb_ILyouKasan
        '
        Me.icmb_ILyouKasan.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_ILyouKasan.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_ILyouKasan.DropDown.AllowResize = False
        Me.icmb_ILyouKasan.DropDownMaxHeight = 98
        Me.icmb_ILyouKasan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_ILyouKasan.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Popup
        Me.icmb_ILyouKasan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_ILyouKasan.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_ILyouKasan.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_ILyouKasan.ListHeaderPane.Height = 19
        Me.icmb_ILyouKasan.ListHeaderPane.Visible = False
        Me.icmb_ILyouKasan.Location = New System.Drawing.Point(138, 105)
        Me.icmb_ILyouKasan.Name = "icmb_ILyouKasan"
        Me.GcShortcut1.SetShortcuts(Me.icmb_ILyouKasan, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.icmb_ILyouKasan}, New String() {"ShortcutClear"}))
        Me.icmb_ILyouKasan.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton8})
        Me.icmb_ILyouKasan.Size = New System.Drawing.Size(100, 20)
        Me.icmb_ILyouKasan.TabIndex = 9
        '
        'DropDownButton8
        '
        Me.DropDownButton8.Name = "DropDownButton8"
        '
        'lbl_Nakayama
        '
        Me.lbl_Nakayama.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Nakayama.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Nakayama.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Nakayama.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Nakayama.Location = New System.Drawing.Point(10, 215)
        Me.lbl_Nakayama.Name = "lbl_Nakayama"
        Me.lbl_Nakayama.Size = New System.Drawing.Size(125, 20)
        Me.lbl_Nakayama.TabIndex = 18
        Me.lbl_Nakayama.Text = "中山間地域等提供"
        Me.lbl_Nakayama.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Shyokibo
        '
        Me.lbl_Shyokibo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Shyokibo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Shyokibo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Shyokibo.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Shyokibo.Location = New System.Drawing.Point(10, 193)
        Me.lbl_Shyokibo.Name = "lbl_Shyokibo"
        Me.lbl_Shyokibo.Size = New System.Drawing.Size(125, 20)
        Me.lbl_Shyokibo.TabIndex = 16
        Me.lbl_Shyokibo.Text = "小規模多機能型連携"
        Me.lbl_Shyokibo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_KoreishaKasan
        '
        Me.lbl_KoreishaKasan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_KoreishaKasan.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_KoreishaKasan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_KoreishaKasan.ForeColor = System.Drawing.Color.Blue
        Me.lbl_KoreishaKasan.Location = New System.Drawing.Point(10, 171)
        Me.lbl_KoreishaKasan.Name = "lbl_KoreishaKasan"
        Me.lbl_KoreishaKasan.Size = New System.Drawing.Size(125, 20)
        Me.lbl_KoreishaKasan.TabIndex = 14
        Me.lbl_KoreishaKasan.Text = "独居高齢者加算"
        Me.lbl_KoreishaKasan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_NintiKasan
        '
        Me.lbl_NintiKasan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_NintiKasan.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_NintiKasan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_NintiKasan.ForeColor = System.Drawing.Color.Blue
        Me.lbl_NintiKasan.Location = New System.Drawing.Point(10, 149)
        Me.lbl_NintiKasan.Name = "lbl_NintiKasan"
        Me.lbl_NintiKasan.Size = New System.Drawing.Size(125, 20)
        Me.lbl_NintiKasan.TabIndex = 12
        Me.lbl_NintiKasan.Text = "認知症加算"
        Me.lbl_NintiKasan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_TaiinKasan
        '
        Me.lbl_TaiinKasan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_TaiinKasan.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TaiinKasan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_TaiinKasan.ForeColor = System.Drawing.Color.Blue
        Me.lbl_TaiinKasan.Location = New System.Drawing.Point(10, 127)
        Me.lbl_TaiinKasan.Name = "lbl_TaiinKasan"
        Me.lbl_TaiinKasan.Size = New System.Drawing.Size(125, 20)
        Me.lbl_TaiinKasan.TabIndex = 10
        Me.lbl_TaiinKasan.Text = "退院・退所加算"
        Me.lbl_TaiinKasan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ILyouKasan
        '
        Me.lbl_ILyouKasan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_ILyouKasan.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ILyouKasan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_ILyouKasan.ForeColor = System.Drawing.Color.Blue
        Me.lbl_ILyouKasan.Location = New System.Drawing.Point(10, 105)
        Me.lbl_ILyouKasan.Name = "lbl_ILyouKasan"
        Me.lbl_ILyouKasan.Size = New System.Drawing.Size(125, 20)
        Me.lbl_ILyouKasan.TabIndex = 8
        Me.lbl_ILyouKasan.Text = "入院時情報連携加算"
        Me.lbl_ILyouKasan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_SetUser
        '
        Me.btn_SetUser.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_SetUser.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_SetUser.Location = New System.Drawing.Point(124, 287)
        Me.btn_SetUser.Name = "btn_SetUser"
        Me.btn_SetUser.Size = New System.Drawing.Size(116, 25)
        Me.btn_SetUser.TabIndex = 24
        Me.btn_SetUser.Text = "利用者条件設定"
        '
        'lbl_EachKind
        '
        Me.lbl_EachKind.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_EachKind.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_EachKind.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_EachKind.ForeColor = System.Drawing.Color.Blue
        Me.lbl_EachKind.Location = New System.Drawing.Point(10, 83)
        Me.lbl_EachKind.Name = "lbl_EachKind"
        Me.lbl_EachKind.Size = New System.Drawing.Size(125, 20)
        Me.lbl_EachKind.TabIndex = 6
        Me.lbl_EachKind.Text = "種類数加算"
        Me.lbl_EachKind.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'icmb_EachKind
        '
        Me.icmb_EachKind.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.icmb_EachKind.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_EachKind.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_EachKind.DropDown.AllowResize = False
        Me.icmb_EachKind.DropDownMaxHeight = 98
        Me.icmb_EachKind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_EachKind.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Popup
        Me.icmb_EachKind.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_EachKind.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_EachKind.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_EachKind.ListHeaderPane.Height = 19
        Me.icmb_EachKind.ListHeaderPane.Visible = False
        ItemTemplate12.AutoItemHeight = False
        ItemTemplate12.Height = 12
        Me.icmb_EachKind.ListItemTemplates.Add(ItemTemplate12)
        Me.icmb_EachKind.Location = New System.Drawing.Point(138, 83)
        Me.icmb_EachKind.Name = "icmb_EachKind"
        Me.icmb_EachKind.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton6})
        Me.icmb_EachKind.Size = New System.Drawing.Size(100, 20)
        Me.icmb_EachKind.TabIndex = 7
        '
        'DropDownButton6
        '
        Me.DropDownButton6.Name = "DropDownButton6"
        '
        'lbl_Concentration
        '
        Me.lbl_Concentration.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Concentration.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Concentration.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Concentration.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Concentration.Location = New System.Drawing.Point(10, 61)
        Me.lbl_Concentration.Name = "lbl_Concentration"
        Me.lbl_Concentration.Size = New System.Drawing.Size(125, 20)
        Me.lbl_Concentration.TabIndex = 4
        Me.lbl_Concentration.Text = "集中減算"
        Me.lbl_Concentration.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'icmb_Concentration
        '
        Me.icmb_Concentration.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.icmb_Concentration.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_Concentration.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_Concentration.DropDown.AllowResize = False
        Me.icmb_Concentration.DropDownMaxHeight = 98
        Me.icmb_Concentration.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_Concentration.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Popup
        Me.icmb_Concentration.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_Concentration.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_Concentration.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_Concentration.ListHeaderPane.Height = 19
        Me.icmb_Concentration.ListHeaderPane.Visible = False
        ItemTemplate13.AutoItemHeight = False
        ItemTemplate13.Height = 12
        Me.icmb_Concentration.ListItemTemplates.Add(ItemTemplate13)
        Me.icmb_Concentration.Location = New System.Drawing.Point(138, 61)
        Me.icmb_Concentration.Name = "icmb_Concentration"
        Me.icmb_Concentration.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton5})
        Me.icmb_Concentration.Size = New System.Drawing.Size(100, 20)
        Me.icmb_Concentration.TabIndex = 5
        '
        'DropDownButton5
        '
        Me.DropDownButton5.Name = "DropDownButton5"
        '
        'lbl_ManagementStandard
        '
        Me.lbl_ManagementStandard.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_ManagementStandard.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ManagementStandard.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_ManagementStandard.ForeColor = System.Drawing.Color.Blue
        Me.lbl_ManagementStandard.Location = New System.Drawing.Point(11, 17)
        Me.lbl_ManagementStandard.Name = "lbl_ManagementStandard"
        Me.lbl_ManagementStandard.Size = New System.Drawing.Size(125, 20)
        Me.lbl_ManagementStandard.TabIndex = 0
        Me.lbl_ManagementStandard.Text = "運営基準減算"
        Me.lbl_ManagementStandard.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'icmb_ManagementStandard
        '
        Me.icmb_ManagementStandard.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.icmb_ManagementStandard.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_ManagementStandard.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_ManagementStandard.DropDown.AllowResize = False
        Me.icmb_ManagementStandard.DropDownMaxHeight = 98
        Me.icmb_ManagementStandard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_ManagementStandard.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Popup
        Me.icmb_ManagementStandard.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_ManagementStandard.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_ManagementStandard.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_ManagementStandard.ListHeaderPane.Height = 19
        Me.icmb_ManagementStandard.ListHeaderPane.Visible = False
        ItemTemplate14.AutoItemHeight = False
        ItemTemplate14.Height = 12
        Me.icmb_ManagementStandard.ListItemTemplates.Add(ItemTemplate14)
        Me.icmb_ManagementStandard.Location = New System.Drawing.Point(138, 17)
        Me.icmb_ManagementStandard.Name = "icmb_ManagementStandard"
        Me.icmb_ManagementStandard.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton3})
        Me.icmb_ManagementStandard.Size = New System.Drawing.Size(100, 20)
        Me.icmb_ManagementStandard.TabIndex = 1
        '
        'DropDownButton3
        '
        Me.DropDownButton3.Name = "DropDownButton3"
        '
        'lbl_FirstTime
        '
        Me.lbl_FirstTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_FirstTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FirstTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_FirstTime.ForeColor = System.Drawing.Color.Blue
        Me.lbl_FirstTime.Location = New System.Drawing.Point(10, 39)
        Me.lbl_FirstTime.Name = "lbl_FirstTime"
        Me.lbl_FirstTime.Size = New System.Drawing.Size(125, 20)
        Me.lbl_FirstTime.TabIndex = 2
        Me.lbl_FirstTime.Text = "初回加算"
        Me.lbl_FirstTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'icmb_FirstTime
        '
        Me.icmb_FirstTime.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.icmb_FirstTime.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_FirstTime.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_FirstTime.DropDown.AllowResize = False
        Me.icmb_FirstTime.DropDownMaxHeight = 98
        Me.icmb_FirstTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_FirstTime.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Popup
        Me.icmb_FirstTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_FirstTime.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_FirstTime.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_FirstTime.ListHeaderPane.Height = 19
        Me.icmb_FirstTime.ListHeaderPane.Visible = False
        ItemTemplate15.AutoItemHeight = False
        ItemTemplate15.Height = 12
        Me.icmb_FirstTime.ListItemTemplates.Add(ItemTemplate15)
        Me.icmb_FirstTime.Location = New System.Drawing.Point(138, 39)
        Me.icmb_FirstTime.Name = "icmb_FirstTime"
        Me.icmb_FirstTime.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton4})
        Me.icmb_FirstTime.Size = New System.Drawing.Size(100, 20)
        Me.icmb_FirstTime.TabIndex = 3
        '
        'DropDownButton4
        '
        Me.DropDownButton4.Name = "DropDownButton4"
        '
        'grp_ServiceMonth
        '
        Me.grp_ServiceMonth.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_ServiceMonth.Controls.Add(Me.idt_ServiceMonth)
        Me.grp_ServiceMonth.Controls.Add(Me.btn_SetServiceMonth)
        Me.grp_ServiceMonth.Controls.Add(Me.btn_Reset)
        Me.grp_ServiceMonth.Controls.Add(Me.lbl_Teikyo)
        Me.grp_ServiceMonth.Location = New System.Drawing.Point(5, 6)
        Me.grp_ServiceMonth.Name = "grp_ServiceMonth"
        Me.grp_ServiceMonth.Size = New System.Drawing.Size(246, 76)
        Me.grp_ServiceMonth.TabIndex = 1
        Me.grp_ServiceMonth.TabStop = False
        '
        'idt_ServiceMonth
        '
        Me.idt_ServiceMonth.ContentAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.idt_ServiceMonth.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.idt_ServiceMonth.DisabledForeColor = System.Drawing.Color.Black
        DateLiteralDisplayField8.Text = "平成"
        DateEraYearDisplayField8.ShowLeadingZero = True
        DateLiteralDisplayField9.Text = "年"
        DateMonthDisplayField3.ShowLeadingZero = True
        DateLiteralDisplayField10.Text = "月"
        Me.idt_ServiceMonth.DisplayFields.AddRange(New GrapeCity.Win.Editors.Fields.DateDisplayField() {New GrapeCity.Win.Editors.Fields.DateEraDisplayField(), DateEraYearDisplayField8, DateLiteralDisplayField9, DateMonthDisplayField3, DateLiteralDisplayField10})
        Me.idt_ServiceMonth.DropDown.AllowDrop = False
        Me.idt_ServiceMonth.DropDownCalendar.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DateLiteralField8.Text = "平成"
        DateLiteralField9.Text = "年"
        DateLiteralField10.Text = "月"
        Me.idt_ServiceMonth.Fields.AddRange(New GrapeCity.Win.Editors.Fields.DateField() {New GrapeCity.Win.Editors.Fields.DateEraField(), DateEraYearField7, DateLiteralField9, DateMonthField3, DateLiteralField10})
        Me.idt_ServiceMonth.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.idt_ServiceMonth.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.idt_ServiceMonth.HighlightText = GrapeCity.Win.Editors.HighlightText.Field
        Me.idt_ServiceMonth.Location = New System.Drawing.Point(75, 16)
        Me.idt_ServiceMonth.Name = "idt_ServiceMonth"
        Me.GcShortcut1.SetShortcuts(Me.idt_ServiceMonth, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.idt_ServiceMonth}, New String() {"ShortcutClear"}))
        Me.idt_ServiceMonth.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton1})
        Me.idt_ServiceMonth.Size = New System.Drawing.Size(82, 20)
        Me.idt_ServiceMonth.TabIndex = 2
        ValueProcess4.ValueProcessOption = GrapeCity.Win.Editors.ValueProcessOption.ValueToDisplayField
        Me.GcDateValidator1.GetValidateActions(Me.idt_ServiceMonth).AddRange(New GrapeCity.Win.Editors.ValidateAction() {ValueProcess4})
        Me.GcDateValidator1.GetValidateItems(Me.idt_ServiceMonth).AddRange(New Object() {InvalidRange3})
        Me.idt_ServiceMonth.Value = New Date(2005, 10, 27, 15, 22, 50, 0)
        '
        'DropDownButton1
        '
        Me.DropDownButton1.Name = "DropDownButton1"
        Me.DropDownButton1.Visible = GrapeCity.Win.Editors.ButtonVisibility.Hide
        '
        'btn_SetServiceMonth
        '
        Me.btn_SetServiceMonth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_SetServiceMonth.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_SetServiceMonth.Location = New System.Drawing.Point(74, 44)
        Me.btn_SetServiceMonth.Name = "btn_SetServiceMonth"
        Me.btn_SetServiceMonth.Size = New System.Drawing.Size(80, 25)
        Me.btn_SetServiceMonth.TabIndex = 3
        Me.btn_SetServiceMonth.Text = "設定"
        '
        'btn_Reset
        '
        Me.btn_Reset.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Reset.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Reset.Location = New System.Drawing.Point(158, 44)
        Me.btn_Reset.Name = "btn_Reset"
        Me.btn_Reset.Size = New System.Drawing.Size(80, 25)
        Me.btn_Reset.TabIndex = 4
        Me.btn_Reset.Text = "リセット"
        '
        'lbl_Teikyo
        '
        Me.lbl_Teikyo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Teikyo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Teikyo.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Teikyo.Location = New System.Drawing.Point(10, 16)
        Me.lbl_Teikyo.Name = "lbl_Teikyo"
        Me.lbl_Teikyo.Size = New System.Drawing.Size(64, 20)
        Me.lbl_Teikyo.TabIndex = 0
        Me.lbl_Teikyo.Text = "提供年月"
        Me.lbl_Teikyo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SheetView1
        '
        Me.SheetView1.Reset()
        Me.SheetView1.SheetName = "Sheet1"
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SheetView1.ColumnCount = 7
        Me.SheetView1.RowCount = 1
        Me.SheetView1.AlternatingRows.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SheetView1.Cells.Get(0, 0).ParseFormatInfo = CType(ja_JP.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.SheetView1.Cells.Get(0, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.SheetView1.Cells.Get(0, 0).ParseFormatString = "n"
        Me.SheetView1.Cells.Get(0, 0).Value = "1111111111"
        Me.SheetView1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Cells.Get(0, 1).ParseFormatString = "G"
        Me.SheetView1.Cells.Get(0, 1).Value = "介護　太郎様"
        Me.SheetView1.Cells.Get(0, 2).ParseFormatString = "G"
        Me.SheetView1.Cells.Get(0, 2).Value = "43-2040"
        Me.SheetView1.Cells.Get(0, 3).ParseFormatInfo = CType(ja_JP.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.SheetView1.Cells.Get(0, 3).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.SheetView1.Cells.Get(0, 3).ParseFormatString = "n"
        Me.SheetView1.Cells.Get(0, 3).Value = "9999"
        Me.SheetView1.Cells.Get(0, 4).ParseFormatInfo = CType(ja_JP.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        Me.SheetView1.Cells.Get(0, 4).ParseFormatString = "N"
        Me.SheetView1.Cells.Get(0, 4).Value = "10.99"
        Me.SheetView1.Cells.Get(0, 5).ParseFormatInfo = CType(ja_JP.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.SheetView1.Cells.Get(0, 5).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.SheetView1.Cells.Get(0, 5).ParseFormatString = "n"
        Me.SheetView1.Cells.Get(0, 5).Value = "999999"
        Me.SheetView1.Cells.Get(0, 6).ParseFormatInfo = CType(ja_JP.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.SheetView1.Cells.Get(0, 6).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.SheetView1.Cells.Get(0, 6).ParseFormatString = "E"
        Me.SheetView1.Cells.Get(0, 6).Value = "1.23456789012346E+19"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 2
        Me.SheetView1.ColumnHeader.Cells.Get(0, 0).Value = "利用者"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 2).Value = "サービスコード"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 3).Value = "単位数"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 4).Value = "単価"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 5).Value = "請求額"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 6).Value = "摘要"
        Me.SheetView1.ColumnHeader.Rows.Get(0).Height = 32.0!
        Me.SheetView1.Columns.Get(0).CellType = TextCellType2
        Me.SheetView1.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Underline)
        Me.SheetView1.Columns.Get(0).ForeColor = System.Drawing.Color.Navy
        Me.SheetView1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView1.Columns.Get(0).Label = "利用者"
        Me.SheetView1.Columns.Get(0).Locked = True
        Me.SheetView1.Columns.Get(0).Resizable = False
        Me.SheetView1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(0).Width = 70.0!
        Me.SheetView1.Columns.Get(1).CellType = TextCellType3
        Me.SheetView1.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Underline)
        Me.SheetView1.Columns.Get(1).ForeColor = System.Drawing.Color.Navy
        Me.SheetView1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView1.Columns.Get(1).Locked = True
        Me.SheetView1.Columns.Get(1).Resizable = False
        Me.SheetView1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(1).Width = 80.0!
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType6.Items = New String() {"43-2040"}
        Me.SheetView1.Columns.Get(2).CellType = ComboBoxCellType6
        Me.SheetView1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView1.Columns.Get(2).Label = "サービスコード"
        Me.SheetView1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(2).Width = 70.0!
        Me.SheetView1.Columns.Get(3).CellType = TextCellType4
        Me.SheetView1.Columns.Get(3).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Underline)
        Me.SheetView1.Columns.Get(3).ForeColor = System.Drawing.Color.Navy
        Me.SheetView1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.SheetView1.Columns.Get(3).Label = "単位数"
        Me.SheetView1.Columns.Get(3).Locked = True
        Me.SheetView1.Columns.Get(3).Resizable = False
        Me.SheetView1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(3).Width = 40.0!
        Me.SheetView1.Columns.Get(4).CellType = TextCellType5
        Me.SheetView1.Columns.Get(4).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Underline)
        Me.SheetView1.Columns.Get(4).ForeColor = System.Drawing.Color.Navy
        Me.SheetView1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.SheetView1.Columns.Get(4).Label = "単価"
        Me.SheetView1.Columns.Get(4).Locked = True
        Me.SheetView1.Columns.Get(4).Resizable = False
        Me.SheetView1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(4).Width = 40.0!
        Me.SheetView1.Columns.Get(5).CellType = TextCellType6
        Me.SheetView1.Columns.Get(5).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Underline)
        Me.SheetView1.Columns.Get(5).ForeColor = System.Drawing.Color.Navy
        Me.SheetView1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.SheetView1.Columns.Get(5).Label = "請求額"
        Me.SheetView1.Columns.Get(5).Locked = True
        Me.SheetView1.Columns.Get(5).Resizable = False
        Me.SheetView1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(5).Width = 50.0!
        Me.SheetView1.Columns.Get(6).CellType = TextCellType7
        Me.SheetView1.Columns.Get(6).Label = "摘要"
        Me.SheetView1.Columns.Get(6).Resizable = False
        Me.SheetView1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(6).Width = 130.0!
        Me.SheetView1.RowHeader.Columns.Default.Resizable = True
        Me.SheetView1.RowHeader.Visible = False
        Me.SheetView1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.SheetView1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.SheetView1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spr_BeforeInvoiceSeven
        '
        Me.spr_BeforeInvoiceSeven.AccessibleDescription = "spr_BeforeInvoiceSeven, Sheet1"
        Me.spr_BeforeInvoiceSeven.AllowUserZoom = False
        Me.spr_BeforeInvoiceSeven.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_BeforeInvoiceSeven.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.spr_BeforeInvoiceSeven.FocusRenderer = DefaultFocusIndicatorRenderer4
        Me.spr_BeforeInvoiceSeven.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_BeforeInvoiceSeven.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr_BeforeInvoiceSeven.Location = New System.Drawing.Point(7, 28)
        Me.spr_BeforeInvoiceSeven.Name = "spr_BeforeInvoiceSeven"
        Me.spr_BeforeInvoiceSeven.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle15, NamedStyle16, NamedStyle17, NamedStyle18, NamedStyle19, NamedStyle20, NamedStyle21, NamedStyle22})
        Me.spr_BeforeInvoiceSeven.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr_BeforeInvoiceSeven.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.spr_BeforeInvoiceSeven.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Me.spr_BeforeInvoiceSeven.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns Or FarPoint.Win.Spread.SelectionBlockOptions.Sheet), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.spr_BeforeInvoiceSeven.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_BeforeInvoiceSeven_Sheet1})
        Me.spr_BeforeInvoiceSeven.Size = New System.Drawing.Size(496, 456)
        CustomSkin2.ColumnFooterDefaultStyle = NamedStyle19
        CustomSkin2.ColumnHeaderDefaultStyle = NamedStyle18
        CustomSkin2.CornerDefaultStyle = NamedStyle21
        CustomSkin2.DefaultStyle = NamedStyle22
        CustomSkin2.FocusRenderer = DefaultFocusIndicatorRenderer4
        EnhancedInterfaceRenderer2.GrayAreaColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        EnhancedInterfaceRenderer2.ScrollBoxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabLowerActiveColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabLowerNormalColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabUpperActiveColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabUpperNormalColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer2.TabStripBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        CustomSkin2.InterfaceRenderer = EnhancedInterfaceRenderer2
        CustomSkin2.Name = "CustomSkin1"
        CustomSkin2.RowHeaderDefaultStyle = NamedStyle20
        CustomSkin2.ScrollBarRenderer = EnhancedScrollBarRenderer1
        CustomSkin2.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer()
        Me.spr_BeforeInvoiceSeven.Skin = CustomSkin2
        Me.spr_BeforeInvoiceSeven.TabIndex = 23
        Me.spr_BeforeInvoiceSeven.SetActiveViewport(0, -1, -1)
        '
        'tab_Before
        '
        Me.tab_Before.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.tab_Before.Controls.Add(Me.lbl_BeforeUserCount)
        Me.tab_Before.Controls.Add(Me.lbl_Ninzu)
        Me.tab_Before.Controls.Add(Me.btn_Commit)
        Me.tab_Before.Controls.Add(Me.btn_Input)
        Me.tab_Before.Controls.Add(Me.spr_BeforeInvoiceSeven)
        Me.tab_Before.Location = New System.Drawing.Point(4, 22)
        Me.tab_Before.Name = "tab_Before"
        Me.tab_Before.Size = New System.Drawing.Size(512, 532)
        Me.tab_Before.TabIndex = 0
        Me.tab_Before.Text = "作成対象一覧"
        '
        'tab_InvoiceSeven
        '
        Me.tab_InvoiceSeven.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.tab_InvoiceSeven.Location = New System.Drawing.Point(282, 67)
        Me.tab_InvoiceSeven.Name = "tab_InvoiceSeven"
        Me.tab_InvoiceSeven.Size = New System.Drawing.Size(520, 558)
        Me.tab_InvoiceSeven.SizeMode = GrapeCity.Win.Containers.TabSizeMode.Fill
        Me.tab_InvoiceSeven.TabIndex = 26
        Me.tab_InvoiceSeven.TabPages.Add(Me.tab_Before)
        Me.tab_InvoiceSeven.TabPages.Add(Me.tab_After)
        Me.tab_InvoiceSeven.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, Nothing, GrapeCity.Win.Common.TextEffect.Standard, GrapeCity.Win.Common.TextHAlign.Near, GrapeCity.Win.Common.TextVAlign.Near, GrapeCity.Win.Common.ImageAlign.Near, GrapeCity.Win.Common.TextWrapMode.NoWrap, GrapeCity.Win.Common.EllipsisMode.None, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(250, 18))
        Me.tab_InvoiceSeven.TransparentBackground = True
        '
        'InvoiceSevenUserListControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.Controls.Add(Me.tlb_Menu)
        Me.Controls.Add(Me.tab_Left)
        Me.Controls.Add(Me.tab_InvoiceSeven)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Location = New System.Drawing.Point(105, 0)
        Me.Name = "InvoiceSevenUserListControl"
        Me.Size = New System.Drawing.Size(814, 628)
        CType(Me.spr_AfterInvoiceSeven, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_AfterInvoiceSeven_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_After.ResumeLayout(False)
        CType(Me.spr_BeforeInvoiceSeven_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tab_Left, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_Left.ResumeLayout(False)
        Me.tab_p_Guide.ResumeLayout(False)
        CType(Me.WebBrowser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_p_RiyousyaSelect.ResumeLayout(False)
        Me.grp_Office.ResumeLayout(False)
        CType(Me.icmb_SyokiboOfficeType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icmb_SpecialRegionValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icmb_HomeNursingSupportExpense, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_User.ResumeLayout(False)
        CType(Me.icmb_Fukugo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icmb_Zaitaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icmb_Nakayama, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icmb_Shyokibo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icmb_KoreishaKasan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icmb_NintiKasan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icmb_TaiinKasan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icmb_ILyouKasan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icmb_EachKind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icmb_Concentration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icmb_ManagementStandard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icmb_FirstTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_ServiceMonth.ResumeLayout(False)
        CType(Me.idt_ServiceMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_BeforeInvoiceSeven, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_Before.ResumeLayout(False)
        Me.tab_Before.PerformLayout()
        CType(Me.tab_InvoiceSeven, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_InvoiceSeven.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
