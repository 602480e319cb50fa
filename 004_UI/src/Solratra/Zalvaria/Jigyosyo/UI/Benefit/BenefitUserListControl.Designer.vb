Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BenefitUserListControl
    Inherits System.Windows.Forms.UserControl

    'ユーザー コントロールがコンポーネントの一覧をクリーンアップするのに 
    'dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ColumnHeaderRenderer1 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer()
        Dim RowHeaderRenderer1 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer()
        Dim ColumnHeaderRenderer2 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer()
        Dim RowHeaderRenderer2 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer()
        Dim ColumnHeaderRenderer3 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer()
        Dim RowHeaderRenderer3 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer4 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedRowHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DropDownButton1 As GrapeCity.Win.Editors.DropDownButton = New GrapeCity.Win.Editors.DropDownButton()
        Dim ItemTemplate1 As GrapeCity.Win.Editors.ItemTemplate = New GrapeCity.Win.Editors.ItemTemplate()
        Dim DefaultFocusIndicatorRenderer1 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer()
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("HeaderDefault")
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderDefault")
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerDefault")
        Dim CornerRenderer1 As FarPoint.Win.Spread.CellType.CornerRenderer = New FarPoint.Win.Spread.CellType.CornerRenderer()
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer1 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim SpreadSkin1 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin()
        Dim EnhancedInterfaceRenderer1 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BenefitUserListControl))
        Dim DateLiteralDisplayField4 As GrapeCity.Win.Editors.Fields.DateLiteralDisplayField = New GrapeCity.Win.Editors.Fields.DateLiteralDisplayField()
        Dim DateEraYearDisplayField1 As GrapeCity.Win.Editors.Fields.DateEraYearDisplayField = New GrapeCity.Win.Editors.Fields.DateEraYearDisplayField()
        Dim DateLiteralDisplayField5 As GrapeCity.Win.Editors.Fields.DateLiteralDisplayField = New GrapeCity.Win.Editors.Fields.DateLiteralDisplayField()
        Dim DateMonthDisplayField1 As GrapeCity.Win.Editors.Fields.DateMonthDisplayField = New GrapeCity.Win.Editors.Fields.DateMonthDisplayField()
        Dim DateLiteralDisplayField6 As GrapeCity.Win.Editors.Fields.DateLiteralDisplayField = New GrapeCity.Win.Editors.Fields.DateLiteralDisplayField()
        Dim DateLiteralField1 As GrapeCity.Win.Editors.Fields.DateLiteralField = New GrapeCity.Win.Editors.Fields.DateLiteralField()
        Dim DateEraYearField1 As GrapeCity.Win.Editors.Fields.DateEraYearField = New GrapeCity.Win.Editors.Fields.DateEraYearField()
        Dim DateLiteralField2 As GrapeCity.Win.Editors.Fields.DateLiteralField = New GrapeCity.Win.Editors.Fields.DateLiteralField()
        Dim DateMonthField1 As GrapeCity.Win.Editors.Fields.DateMonthField = New GrapeCity.Win.Editors.Fields.DateMonthField()
        Dim DateLiteralField3 As GrapeCity.Win.Editors.Fields.DateLiteralField = New GrapeCity.Win.Editors.Fields.DateLiteralField()
        Dim ValueProcess1 As GrapeCity.Win.Editors.ValueProcess = New GrapeCity.Win.Editors.ValueProcess()
        Dim InvalidRange1 As GrapeCity.Win.Editors.GcDateTimeValidator.InvalidRange = New GrapeCity.Win.Editors.GcDateTimeValidator.InvalidRange()
        Me.gtab_p2_A = New GrapeCity.Win.Containers.GcTabPage()
        Me.gtab_p3_Ka = New GrapeCity.Win.Containers.GcTabPage()
        Me.gtab_p4_Sa = New GrapeCity.Win.Containers.GcTabPage()
        Me.gtab_p5_Ta = New GrapeCity.Win.Containers.GcTabPage()
        Me.gtab_p6_Na = New GrapeCity.Win.Containers.GcTabPage()
        Me.gtab_p1_All = New GrapeCity.Win.Containers.GcTabPage()
        Me.lbl_Count = New System.Windows.Forms.Label()
        Me.spr_List_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lbl_Ninzu = New System.Windows.Forms.Label()
        Me.icmb_Hyoji = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.DropDownButton1 = New GrapeCity.Win.Editors.DropDownButton()
        Me.grp_Riyousya = New System.Windows.Forms.GroupBox()
        Me.spr_List = New FarPoint.Win.Spread.FpSpread()
        Me.gtab_AkasatanaSort = New GrapeCity.Win.Containers.GcTabControl()
        Me.gtab_p7_Ha = New GrapeCity.Win.Containers.GcTabPage()
        Me.gtab_p8_Ma = New GrapeCity.Win.Containers.GcTabPage()
        Me.gtab_p9_Ya = New GrapeCity.Win.Containers.GcTabPage()
        Me.gtab_p10_Ra = New GrapeCity.Win.Containers.GcTabPage()
        Me.gtab_p11_Wa = New GrapeCity.Win.Containers.GcTabPage()
        Me.gtab_p12_Option = New GrapeCity.Win.Containers.GcTabPage()
        Me.tab_p_Guide = New GrapeCity.Win.Containers.GcTabPage()
        Me.WebBrowser = New AxSHDocVw.AxWebBrowser()
        Me.tab_Left = New GrapeCity.Win.Containers.GcTabControl()
        Me.tab_p_SakuseiJouhou = New GrapeCity.Win.Containers.GcTabPage()
        Me.grp_TeikyoNengetsu = New System.Windows.Forms.GroupBox()
        Me.idt_Date = New GrapeCity.Win.Editors.GcDateTime(Me.components)
        Me.DropDownButton2 = New GrapeCity.Win.Editors.DropDownButton()
        Me.btn_Settei = New System.Windows.Forms.Button()
        Me.btn_Reset = New System.Windows.Forms.Button()
        Me.lbl_Teikyo = New System.Windows.Forms.Label()
        Me.GcShortcut1 = New GrapeCity.Win.Editors.GcShortcut(Me.components)
        Me.tlb_Menu = New System.Windows.Forms.ToolBar()
        Me.tlb_btn_Return = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep1 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_New = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep2 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_Open = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep3 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_Delete = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep4 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_Print = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep5 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_BatchPrint = New System.Windows.Forms.ToolBarButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GcDateValidator1 = New GrapeCity.Win.Editors.GcDateTimeValidator()
        CType(Me.spr_List_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icmb_Hyoji, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Riyousya.SuspendLayout()
        CType(Me.spr_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gtab_AkasatanaSort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gtab_AkasatanaSort.SuspendLayout()
        Me.tab_p_Guide.SuspendLayout()
        CType(Me.WebBrowser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tab_Left, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_Left.SuspendLayout()
        Me.tab_p_SakuseiJouhou.SuspendLayout()
        Me.grp_TeikyoNengetsu.SuspendLayout()
        CType(Me.idt_Date, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ColumnHeaderRenderer1
        '
        ColumnHeaderRenderer1.Name = "ColumnHeaderRenderer1"
        ColumnHeaderRenderer1.TextRotationAngle = 0R
        '
        'RowHeaderRenderer1
        '
        RowHeaderRenderer1.Name = "RowHeaderRenderer1"
        RowHeaderRenderer1.TextRotationAngle = 0R
        '
        'ColumnHeaderRenderer2
        '
        ColumnHeaderRenderer2.BackColor = System.Drawing.SystemColors.Control
        ColumnHeaderRenderer2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ColumnHeaderRenderer2.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderRenderer2.Name = "ColumnHeaderRenderer2"
        ColumnHeaderRenderer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        ColumnHeaderRenderer2.TextRotationAngle = 0R
        '
        'RowHeaderRenderer2
        '
        RowHeaderRenderer2.BackColor = System.Drawing.SystemColors.Control
        RowHeaderRenderer2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        RowHeaderRenderer2.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderRenderer2.Name = "RowHeaderRenderer2"
        RowHeaderRenderer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        RowHeaderRenderer2.TextRotationAngle = 0R
        '
        'ColumnHeaderRenderer3
        '
        ColumnHeaderRenderer3.Name = "ColumnHeaderRenderer3"
        ColumnHeaderRenderer3.TextRotationAngle = 0R
        '
        'RowHeaderRenderer3
        '
        RowHeaderRenderer3.Name = "RowHeaderRenderer3"
        RowHeaderRenderer3.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer3
        '
        EnhancedColumnHeaderRenderer3.Name = "EnhancedColumnHeaderRenderer3"
        EnhancedColumnHeaderRenderer3.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer4
        '
        EnhancedColumnHeaderRenderer4.Name = "EnhancedColumnHeaderRenderer4"
        EnhancedColumnHeaderRenderer4.TextRotationAngle = 0R
        '
        'EnhancedRowHeaderRenderer2
        '
        EnhancedRowHeaderRenderer2.Name = "EnhancedRowHeaderRenderer2"
        EnhancedRowHeaderRenderer2.TextRotationAngle = 0R
        '
        'gtab_p2_A
        '
        Me.gtab_p2_A.Location = New System.Drawing.Point(4, 4)
        Me.gtab_p2_A.Name = "gtab_p2_A"
        Me.gtab_p2_A.Size = New System.Drawing.Size(504, 494)
        Me.gtab_p2_A.TabIndex = 1
        Me.gtab_p2_A.Text = "ア"
        '
        'gtab_p3_Ka
        '
        Me.gtab_p3_Ka.Location = New System.Drawing.Point(4, 4)
        Me.gtab_p3_Ka.Name = "gtab_p3_Ka"
        Me.gtab_p3_Ka.Size = New System.Drawing.Size(504, 494)
        Me.gtab_p3_Ka.TabIndex = 2
        Me.gtab_p3_Ka.Text = "カ"
        '
        'gtab_p4_Sa
        '
        Me.gtab_p4_Sa.Location = New System.Drawing.Point(4, 4)
        Me.gtab_p4_Sa.Name = "gtab_p4_Sa"
        Me.gtab_p4_Sa.Size = New System.Drawing.Size(504, 494)
        Me.gtab_p4_Sa.TabIndex = 3
        Me.gtab_p4_Sa.Text = "サ"
        '
        'gtab_p5_Ta
        '
        Me.gtab_p5_Ta.Location = New System.Drawing.Point(4, 4)
        Me.gtab_p5_Ta.Name = "gtab_p5_Ta"
        Me.gtab_p5_Ta.Size = New System.Drawing.Size(504, 494)
        Me.gtab_p5_Ta.TabIndex = 4
        Me.gtab_p5_Ta.Text = "タ"
        '
        'gtab_p6_Na
        '
        Me.gtab_p6_Na.Location = New System.Drawing.Point(4, 4)
        Me.gtab_p6_Na.Name = "gtab_p6_Na"
        Me.gtab_p6_Na.Size = New System.Drawing.Size(504, 494)
        Me.gtab_p6_Na.TabIndex = 5
        Me.gtab_p6_Na.Text = "ナ"
        '
        'gtab_p1_All
        '
        Me.gtab_p1_All.Location = New System.Drawing.Point(4, 4)
        Me.gtab_p1_All.Name = "gtab_p1_All"
        Me.gtab_p1_All.Size = New System.Drawing.Size(504, 494)
        Me.gtab_p1_All.TabIndex = 0
        Me.gtab_p1_All.Text = "すべて"
        '
        'lbl_Count
        '
        Me.lbl_Count.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Count.Location = New System.Drawing.Point(464, 19)
        Me.lbl_Count.Name = "lbl_Count"
        Me.lbl_Count.Size = New System.Drawing.Size(46, 18)
        Me.lbl_Count.TabIndex = 1
        Me.lbl_Count.Text = "999 名"
        Me.lbl_Count.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'spr_List_Sheet1
        '
        Me.spr_List_Sheet1.Reset()
        Me.spr_List_Sheet1.SheetName = "Sheet1"
        Me.spr_List_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.spr_List_Sheet1.ColumnCount = 7
        Me.spr_List_Sheet1.ColumnHeader.RowCount = 2
        Me.spr_List_Sheet1.RowCount = 0
        Me.spr_List_Sheet1.ActiveColumnIndex = -1
        Me.spr_List_Sheet1.ActiveRowIndex = -1
        Me.spr_List_Sheet1.AlternatingRows.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_List_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.spr_List_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "氏名"
        Me.spr_List_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.spr_List_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "被保険者No."
        Me.spr_List_Sheet1.ColumnHeader.Cells.Get(0, 2).ColumnSpan = 3
        Me.spr_List_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "給付管理票作成済"
        Me.spr_List_Sheet1.ColumnHeader.Cells.Get(0, 5).RowSpan = 2
        Me.spr_List_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "送付ファイル作成済"
        Me.spr_List_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "新規"
        Me.spr_List_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "修正"
        Me.spr_List_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "取消"
        Me.spr_List_Sheet1.Columns.Get(0).Resizable = False
        Me.spr_List_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_List_Sheet1.Columns.Get(0).Width = 190.0!
        Me.spr_List_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.spr_List_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_List_Sheet1.Columns.Get(1).Resizable = False
        Me.spr_List_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_List_Sheet1.Columns.Get(1).Width = 87.0!
        Me.spr_List_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_List_Sheet1.Columns.Get(2).Label = "新規"
        Me.spr_List_Sheet1.Columns.Get(2).Resizable = False
        Me.spr_List_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_List_Sheet1.Columns.Get(2).Width = 40.0!
        Me.spr_List_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_List_Sheet1.Columns.Get(3).Label = "修正"
        Me.spr_List_Sheet1.Columns.Get(3).Resizable = False
        Me.spr_List_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_List_Sheet1.Columns.Get(3).Width = 40.0!
        Me.spr_List_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_List_Sheet1.Columns.Get(4).Label = "取消"
        Me.spr_List_Sheet1.Columns.Get(4).Resizable = False
        Me.spr_List_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_List_Sheet1.Columns.Get(4).Width = 40.0!
        Me.spr_List_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_List_Sheet1.Columns.Get(5).Resizable = False
        Me.spr_List_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_List_Sheet1.Columns.Get(5).Width = 89.0!
        Me.spr_List_Sheet1.Columns.Get(6).Visible = False
        Me.spr_List_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_List_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.spr_List_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_List_Sheet1.RowHeader.Visible = False
        Me.spr_List_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.spr_List_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.spr_List_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.spr_List_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        '
        'lbl_Ninzu
        '
        Me.lbl_Ninzu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl_Ninzu.Location = New System.Drawing.Point(381, 19)
        Me.lbl_Ninzu.Name = "lbl_Ninzu"
        Me.lbl_Ninzu.Size = New System.Drawing.Size(91, 16)
        Me.lbl_Ninzu.TabIndex = 4
        Me.lbl_Ninzu.Text = "作成対象人数："
        Me.lbl_Ninzu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'icmb_Hyoji
        '
        Me.icmb_Hyoji.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.icmb_Hyoji.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_Hyoji.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_Hyoji.DropDown.AllowResize = False
        Me.icmb_Hyoji.DropDownMaxHeight = 98
        Me.icmb_Hyoji.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_Hyoji.Enabled = False
        Me.icmb_Hyoji.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.WindowsVista
        Me.icmb_Hyoji.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_Hyoji.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_Hyoji.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_Hyoji.ListHeaderPane.Height = 19
        Me.icmb_Hyoji.ListHeaderPane.Visible = False
        ItemTemplate1.AutoItemHeight = False
        ItemTemplate1.Height = 12
        Me.icmb_Hyoji.ListItemTemplates.Add(ItemTemplate1)
        Me.icmb_Hyoji.Location = New System.Drawing.Point(6, 16)
        Me.icmb_Hyoji.Name = "icmb_Hyoji"
        Me.icmb_Hyoji.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton1})
        Me.icmb_Hyoji.Size = New System.Drawing.Size(181, 20)
        Me.icmb_Hyoji.TabIndex = 0
        '
        'DropDownButton1
        '
        Me.DropDownButton1.Enabled = False
        Me.DropDownButton1.Name = "DropDownButton1"
        '
        'grp_Riyousya
        '
        Me.grp_Riyousya.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_Riyousya.Controls.Add(Me.lbl_Count)
        Me.grp_Riyousya.Controls.Add(Me.lbl_Ninzu)
        Me.grp_Riyousya.Controls.Add(Me.icmb_Hyoji)
        Me.grp_Riyousya.Controls.Add(Me.spr_List)
        Me.grp_Riyousya.Controls.Add(Me.gtab_AkasatanaSort)
        Me.grp_Riyousya.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_Riyousya.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Riyousya.Location = New System.Drawing.Point(275, 64)
        Me.grp_Riyousya.Name = "grp_Riyousya"
        Me.grp_Riyousya.Size = New System.Drawing.Size(527, 562)
        Me.grp_Riyousya.TabIndex = 6
        Me.grp_Riyousya.TabStop = False
        Me.grp_Riyousya.Text = "利用者一覧"
        '
        'spr_List
        '
        Me.spr_List.AccessibleDescription = "spr_List, Sheet1, Row 0, Column 0, "
        Me.spr_List.AllowUserZoom = False
        Me.spr_List.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_List.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.spr_List.Enabled = False
        Me.spr_List.FocusRenderer = DefaultFocusIndicatorRenderer1
        Me.spr_List.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_List.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr_List.Location = New System.Drawing.Point(9, 43)
        Me.spr_List.Name = "spr_List"
        NamedStyle1.BackColor = System.Drawing.SystemColors.Control
        NamedStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle1.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle1.Renderer = ColumnHeaderRenderer2
        NamedStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle2.BackColor = System.Drawing.SystemColors.Control
        NamedStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle2.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle2.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle2.Renderer = RowHeaderRenderer2
        NamedStyle2.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle3.BackColor = System.Drawing.SystemColors.Control
        NamedStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle3.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle3.Renderer = CornerRenderer1
        NamedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle4.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle4.Renderer = EnhancedColumnHeaderRenderer4
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle5.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle5.Renderer = EnhancedColumnHeaderRenderer3
        NamedStyle5.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle6.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle6.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle6.Renderer = EnhancedRowHeaderRenderer2
        NamedStyle6.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle7.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle7.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle7.Renderer = EnhancedCornerRenderer1
        NamedStyle7.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle8.BackColor = System.Drawing.SystemColors.Window
        NamedStyle8.CellType = GeneralCellType1
        NamedStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle8.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle8.Renderer = GeneralCellType1
        Me.spr_List.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4, NamedStyle5, NamedStyle6, NamedStyle7, NamedStyle8})
        Me.spr_List.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr_List.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.spr_List.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Me.spr_List.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_List_Sheet1})
        Me.spr_List.Size = New System.Drawing.Size(507, 495)
        SpreadSkin1.ColumnFooterDefaultStyle = NamedStyle5
        SpreadSkin1.ColumnHeaderDefaultStyle = NamedStyle4
        SpreadSkin1.CornerDefaultStyle = NamedStyle7
        SpreadSkin1.DefaultStyle = NamedStyle8
        SpreadSkin1.FocusRenderer = DefaultFocusIndicatorRenderer1
        EnhancedInterfaceRenderer1.GrayAreaColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        EnhancedInterfaceRenderer1.ScrollBoxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabLowerActiveColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabLowerNormalColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabUpperActiveColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabUpperNormalColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer1.TabStripBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        SpreadSkin1.InterfaceRenderer = EnhancedInterfaceRenderer1
        SpreadSkin1.Name = "CustomSkin1"
        SpreadSkin1.RowHeaderDefaultStyle = NamedStyle6
        SpreadSkin1.ScrollBarRenderer = EnhancedScrollBarRenderer1
        SpreadSkin1.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer()
        Me.spr_List.Skin = SpreadSkin1
        Me.spr_List.TabIndex = 2
        '
        'gtab_AkasatanaSort
        '
        Me.gtab_AkasatanaSort.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.gtab_AkasatanaSort.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gtab_AkasatanaSort.Location = New System.Drawing.Point(6, 40)
        Me.gtab_AkasatanaSort.Multiline = True
        Me.gtab_AkasatanaSort.Name = "gtab_AkasatanaSort"
        Me.gtab_AkasatanaSort.Size = New System.Drawing.Size(512, 519)
        Me.gtab_AkasatanaSort.SizeMode = GrapeCity.Win.Containers.TabSizeMode.Fixed
        Me.gtab_AkasatanaSort.TabIndex = 3
        Me.gtab_AkasatanaSort.TabPages.Add(Me.gtab_p1_All)
        Me.gtab_AkasatanaSort.TabPages.Add(Me.gtab_p2_A)
        Me.gtab_AkasatanaSort.TabPages.Add(Me.gtab_p3_Ka)
        Me.gtab_AkasatanaSort.TabPages.Add(Me.gtab_p4_Sa)
        Me.gtab_AkasatanaSort.TabPages.Add(Me.gtab_p5_Ta)
        Me.gtab_AkasatanaSort.TabPages.Add(Me.gtab_p6_Na)
        Me.gtab_AkasatanaSort.TabPages.Add(Me.gtab_p7_Ha)
        Me.gtab_AkasatanaSort.TabPages.Add(Me.gtab_p8_Ma)
        Me.gtab_AkasatanaSort.TabPages.Add(Me.gtab_p9_Ya)
        Me.gtab_AkasatanaSort.TabPages.Add(Me.gtab_p10_Ra)
        Me.gtab_AkasatanaSort.TabPages.Add(Me.gtab_p11_Wa)
        Me.gtab_AkasatanaSort.TabPages.Add(Me.gtab_p12_Option)
        Me.gtab_AkasatanaSort.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, DirectCast(Nothing, System.Drawing.Font), GrapeCity.Win.Common.TextEffect.None, GrapeCity.Win.Common.TextHAlign.Near, GrapeCity.Win.Common.TextVAlign.Near, GrapeCity.Win.Common.ImageAlign.Near, GrapeCity.Win.Common.TextWrapMode.None, GrapeCity.Win.Common.EllipsisMode.None, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(46, 17))
        Me.gtab_AkasatanaSort.TextOrientation = GrapeCity.Win.Common.TextOrientation.VerticalRotatedRight
        '
        'gtab_p7_Ha
        '
        Me.gtab_p7_Ha.Location = New System.Drawing.Point(4, 4)
        Me.gtab_p7_Ha.Name = "gtab_p7_Ha"
        Me.gtab_p7_Ha.Size = New System.Drawing.Size(504, 494)
        Me.gtab_p7_Ha.TabIndex = 6
        Me.gtab_p7_Ha.Text = "ハ"
        '
        'gtab_p8_Ma
        '
        Me.gtab_p8_Ma.Location = New System.Drawing.Point(4, 4)
        Me.gtab_p8_Ma.Name = "gtab_p8_Ma"
        Me.gtab_p8_Ma.Size = New System.Drawing.Size(504, 494)
        Me.gtab_p8_Ma.TabIndex = 7
        Me.gtab_p8_Ma.Text = "マ"
        '
        'gtab_p9_Ya
        '
        Me.gtab_p9_Ya.Location = New System.Drawing.Point(4, 4)
        Me.gtab_p9_Ya.Name = "gtab_p9_Ya"
        Me.gtab_p9_Ya.Size = New System.Drawing.Size(504, 494)
        Me.gtab_p9_Ya.TabIndex = 8
        Me.gtab_p9_Ya.Text = "ヤ"
        '
        'gtab_p10_Ra
        '
        Me.gtab_p10_Ra.Location = New System.Drawing.Point(4, 4)
        Me.gtab_p10_Ra.Name = "gtab_p10_Ra"
        Me.gtab_p10_Ra.Size = New System.Drawing.Size(504, 494)
        Me.gtab_p10_Ra.TabIndex = 9
        Me.gtab_p10_Ra.Text = "ラ"
        '
        'gtab_p11_Wa
        '
        Me.gtab_p11_Wa.Location = New System.Drawing.Point(4, 4)
        Me.gtab_p11_Wa.Name = "gtab_p11_Wa"
        Me.gtab_p11_Wa.Size = New System.Drawing.Size(504, 494)
        Me.gtab_p11_Wa.TabIndex = 10
        Me.gtab_p11_Wa.Text = "ワ"
        '
        'gtab_p12_Option
        '
        Me.gtab_p12_Option.Location = New System.Drawing.Point(4, 4)
        Me.gtab_p12_Option.Name = "gtab_p12_Option"
        Me.gtab_p12_Option.Size = New System.Drawing.Size(504, 494)
        Me.gtab_p12_Option.TabIndex = 11
        Me.gtab_p12_Option.Text = "その他"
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
        'tab_Left
        '
        Me.tab_Left.Location = New System.Drawing.Point(0, 67)
        Me.tab_Left.Name = "tab_Left"
        Me.tab_Left.NavigatorStyle = New GrapeCity.Win.Containers.NavigatorStyle(System.Drawing.Color.Empty, System.Drawing.Color.Empty, GrapeCity.Win.Containers.VisualStyle.Office2007, CType((GrapeCity.Win.Containers.TabNavigatorType.Search Or GrapeCity.Win.Containers.TabNavigatorType.CloseButton), GrapeCity.Win.Containers.TabNavigatorType), New System.Drawing.Size(0, 0), "", "", "", "")
        Me.tab_Left.Size = New System.Drawing.Size(270, 558)
        Me.tab_Left.SizeMode = GrapeCity.Win.Containers.TabSizeMode.FillToRight
        Me.tab_Left.TabIndex = 1
        Me.tab_Left.TabPages.Add(Me.tab_p_Guide)
        Me.tab_Left.TabPages.Add(Me.tab_p_SakuseiJouhou)
        Me.tab_Left.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, DirectCast(Nothing, System.Drawing.Font), GrapeCity.Win.Common.TextEffect.None, GrapeCity.Win.Common.TextHAlign.Near, GrapeCity.Win.Common.TextVAlign.Near, GrapeCity.Win.Common.ImageAlign.Near, GrapeCity.Win.Common.TextWrapMode.None, GrapeCity.Win.Common.EllipsisMode.None, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(125, 18))
        Me.tab_Left.TransparentBackground = True
        '
        'tab_p_SakuseiJouhou
        '
        Me.tab_p_SakuseiJouhou.Controls.Add(Me.grp_TeikyoNengetsu)
        Me.tab_p_SakuseiJouhou.Location = New System.Drawing.Point(4, 22)
        Me.tab_p_SakuseiJouhou.Name = "tab_p_SakuseiJouhou"
        Me.tab_p_SakuseiJouhou.Size = New System.Drawing.Size(262, 532)
        Me.tab_p_SakuseiJouhou.TabIndex = 1
        Me.tab_p_SakuseiJouhou.Text = "作成情報"
        '
        'grp_TeikyoNengetsu
        '
        Me.grp_TeikyoNengetsu.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_TeikyoNengetsu.Controls.Add(Me.idt_Date)
        Me.grp_TeikyoNengetsu.Controls.Add(Me.btn_Settei)
        Me.grp_TeikyoNengetsu.Controls.Add(Me.btn_Reset)
        Me.grp_TeikyoNengetsu.Controls.Add(Me.lbl_Teikyo)
        Me.grp_TeikyoNengetsu.Location = New System.Drawing.Point(6, 4)
        Me.grp_TeikyoNengetsu.Name = "grp_TeikyoNengetsu"
        Me.grp_TeikyoNengetsu.Size = New System.Drawing.Size(246, 84)
        Me.grp_TeikyoNengetsu.TabIndex = 2
        Me.grp_TeikyoNengetsu.TabStop = False
        '
        'idt_Date
        '
        Me.idt_Date.ContentAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.idt_Date.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.idt_Date.DisabledForeColor = System.Drawing.Color.Black
        DateLiteralDisplayField4.Text = "平成"
        DateEraYearDisplayField1.ShowLeadingZero = True
        DateLiteralDisplayField5.Text = "年"
        DateMonthDisplayField1.ShowLeadingZero = True
        DateLiteralDisplayField6.Text = "月"
        Me.idt_Date.DisplayFields.AddRange(New GrapeCity.Win.Editors.Fields.DateDisplayField() {DateLiteralDisplayField4, DateEraYearDisplayField1, DateLiteralDisplayField5, DateMonthDisplayField1, DateLiteralDisplayField6})
        Me.idt_Date.DropDown.AllowDrop = False
        Me.idt_Date.DropDownCalendar.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DateLiteralField1.Text = "平成"
        DateLiteralField2.Text = "年"
        DateLiteralField3.Text = "月"
        Me.idt_Date.Fields.AddRange(New GrapeCity.Win.Editors.Fields.DateField() {DateLiteralField1, DateEraYearField1, DateLiteralField2, DateMonthField1, DateLiteralField3})
        Me.idt_Date.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.idt_Date.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.idt_Date.HighlightText = GrapeCity.Win.Editors.HighlightText.All
        Me.idt_Date.Location = New System.Drawing.Point(75, 23)
        Me.idt_Date.Name = "idt_Date"
        Me.GcShortcut1.SetShortcuts(Me.idt_Date, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {CType(System.Windows.Forms.Keys.F2, System.Windows.Forms.Keys)}, New Object() {Me.idt_Date}, New String() {"ShortcutClear"}))
        Me.idt_Date.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton2})
        Me.idt_Date.Size = New System.Drawing.Size(82, 20)
        Me.idt_Date.TabIndex = 1
        ValueProcess1.ValueProcessOption = GrapeCity.Win.Editors.ValueProcessOption.FullWidthChars
        Me.GcDateValidator1.GetValidateActions(Me.idt_Date).AddRange(New GrapeCity.Win.Editors.ValidateAction() {ValueProcess1})
        Me.GcDateValidator1.GetValidateItems(Me.idt_Date).AddRange(New Object() {InvalidRange1})
        Me.idt_Date.Value = New Date(2005, 10, 27, 15, 22, 50, 0)
        '
        'DropDownButton2
        '
        Me.DropDownButton2.Name = "DropDownButton2"
        Me.DropDownButton2.Visible = GrapeCity.Win.Editors.ButtonVisibility.Hidden
        '
        'btn_Settei
        '
        Me.btn_Settei.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Settei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Settei.Location = New System.Drawing.Point(74, 51)
        Me.btn_Settei.Name = "btn_Settei"
        Me.btn_Settei.Size = New System.Drawing.Size(80, 25)
        Me.btn_Settei.TabIndex = 2
        Me.btn_Settei.Text = "設定"
        '
        'btn_Reset
        '
        Me.btn_Reset.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Reset.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Reset.Location = New System.Drawing.Point(158, 51)
        Me.btn_Reset.Name = "btn_Reset"
        Me.btn_Reset.Size = New System.Drawing.Size(80, 25)
        Me.btn_Reset.TabIndex = 3
        Me.btn_Reset.Text = "リセット"
        '
        'lbl_Teikyo
        '
        Me.lbl_Teikyo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Teikyo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Teikyo.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Teikyo.Location = New System.Drawing.Point(10, 23)
        Me.lbl_Teikyo.Name = "lbl_Teikyo"
        Me.lbl_Teikyo.Size = New System.Drawing.Size(64, 20)
        Me.lbl_Teikyo.TabIndex = 0
        Me.lbl_Teikyo.Text = "提供年月"
        Me.lbl_Teikyo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tlb_Menu
        '
        Me.tlb_Menu.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tlb_Menu.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tlb_btn_Return, Me.tlb_Sep1, Me.tlb_btn_New, Me.tlb_Sep2, Me.tlb_btn_Open, Me.tlb_Sep3, Me.tlb_btn_Delete, Me.tlb_Sep4, Me.tlb_btn_Print, Me.tlb_Sep5, Me.tlb_btn_BatchPrint})
        Me.tlb_Menu.ButtonSize = New System.Drawing.Size(100, 50)
        Me.tlb_Menu.DropDownArrows = True
        Me.tlb_Menu.ImageList = Me.ImageList1
        Me.tlb_Menu.Location = New System.Drawing.Point(0, 0)
        Me.tlb_Menu.Name = "tlb_Menu"
        Me.tlb_Menu.ShowToolTips = True
        Me.tlb_Menu.Size = New System.Drawing.Size(814, 56)
        Me.tlb_Menu.TabIndex = 0
        Me.tlb_Menu.TabStop = True
        '
        'tlb_btn_Return
        '
        Me.tlb_btn_Return.ImageIndex = 11
        Me.tlb_btn_Return.Name = "tlb_btn_Return"
        Me.tlb_btn_Return.Text = "      戻る      "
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
        'tlb_Sep4
        '
        Me.tlb_Sep4.Name = "tlb_Sep4"
        Me.tlb_Sep4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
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
        'BenefitUserListControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.Controls.Add(Me.grp_Riyousya)
        Me.Controls.Add(Me.tab_Left)
        Me.Controls.Add(Me.tlb_Menu)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Location = New System.Drawing.Point(105, 0)
        Me.Name = "BenefitUserListControl"
        Me.Size = New System.Drawing.Size(814, 628)
        CType(Me.spr_List_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icmb_Hyoji, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Riyousya.ResumeLayout(False)
        CType(Me.spr_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gtab_AkasatanaSort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gtab_AkasatanaSort.ResumeLayout(False)
        Me.tab_p_Guide.ResumeLayout(False)
        CType(Me.WebBrowser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tab_Left, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_Left.ResumeLayout(False)
        Me.tab_p_SakuseiJouhou.ResumeLayout(False)
        Me.grp_TeikyoNengetsu.ResumeLayout(False)
        CType(Me.idt_Date, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gtab_p2_A As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents gtab_p3_Ka As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents gtab_p4_Sa As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents gtab_p5_Ta As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents gtab_p6_Na As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents gtab_p1_All As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents lbl_Count As System.Windows.Forms.Label
    Friend WithEvents spr_List_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr_List As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lbl_Ninzu As System.Windows.Forms.Label
    Friend WithEvents icmb_Hyoji As GrapeCity.Win.Editors.GcComboBox
    Friend WithEvents DropDownButton1 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents grp_Riyousya As System.Windows.Forms.GroupBox
    Friend WithEvents gtab_AkasatanaSort As GrapeCity.Win.Containers.GcTabControl
    Friend WithEvents gtab_p7_Ha As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents gtab_p8_Ma As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents gtab_p9_Ya As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents gtab_p10_Ra As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents gtab_p11_Wa As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents gtab_p12_Option As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents tab_p_Guide As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents WebBrowser As AxSHDocVw.AxWebBrowser
    Friend WithEvents tab_Left As GrapeCity.Win.Containers.GcTabControl
    Friend WithEvents tab_p_SakuseiJouhou As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents grp_TeikyoNengetsu As System.Windows.Forms.GroupBox
    Friend WithEvents idt_Date As GrapeCity.Win.Editors.GcDateTime
    Friend WithEvents GcShortcut1 As GrapeCity.Win.Editors.GcShortcut
    Friend WithEvents DropDownButton2 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents btn_Settei As System.Windows.Forms.Button
    Friend WithEvents btn_Reset As System.Windows.Forms.Button
    Friend WithEvents lbl_Teikyo As System.Windows.Forms.Label
    Friend WithEvents tlb_Menu As System.Windows.Forms.ToolBar
    Friend WithEvents tlb_btn_Return As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Sep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_btn_New As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Sep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_btn_Open As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Sep3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_btn_Delete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Sep4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_btn_Print As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Sep5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_btn_BatchPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents GcDateValidator1 As GrapeCity.Win.Editors.GcDateTimeValidator

End Class
End Namespace
