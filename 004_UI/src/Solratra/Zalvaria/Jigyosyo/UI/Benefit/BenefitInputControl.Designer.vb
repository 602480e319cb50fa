Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
Partial Class BenefitInputControl
    Inherits System.Windows.Forms.UserControl

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ColumnHeaderRenderer1 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim ColumnHeaderRenderer2 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim CornerRenderer1 As FarPoint.Win.Spread.CellType.CornerRenderer
        Dim CornerRenderer2 As FarPoint.Win.Spread.CellType.CornerRenderer
        Dim CurrencyCellType1 As FarPoint.Win.Spread.CellType.CurrencyCellType
        Dim DateEraYearDisplayField1 As GrapeCity.Win.Editors.Fields.DateEraYearDisplayField
        Dim DateEraYearDisplayField2 As GrapeCity.Win.Editors.Fields.DateEraYearDisplayField
        Dim DateEraYearField1 As GrapeCity.Win.Editors.Fields.DateEraYearField
        Dim DateEraYearField2 As GrapeCity.Win.Editors.Fields.DateEraYearField
        Dim DateLiteralDisplayField1 As GrapeCity.Win.Editors.Fields.DateLiteralDisplayField
        Dim DateLiteralDisplayField2 As GrapeCity.Win.Editors.Fields.DateLiteralDisplayField
        Dim DateLiteralDisplayField3 As GrapeCity.Win.Editors.Fields.DateLiteralDisplayField
        Dim DateLiteralDisplayField4 As GrapeCity.Win.Editors.Fields.DateLiteralDisplayField
        Dim DateLiteralDisplayField5 As GrapeCity.Win.Editors.Fields.DateLiteralDisplayField
        Dim DateLiteralDisplayField6 As GrapeCity.Win.Editors.Fields.DateLiteralDisplayField
        Dim DateLiteralField1 As GrapeCity.Win.Editors.Fields.DateLiteralField
        Dim DateLiteralField2 As GrapeCity.Win.Editors.Fields.DateLiteralField
        Dim DateLiteralField3 As GrapeCity.Win.Editors.Fields.DateLiteralField
        Dim DateLiteralField4 As GrapeCity.Win.Editors.Fields.DateLiteralField
        Dim DateLiteralField5 As GrapeCity.Win.Editors.Fields.DateLiteralField
        Dim DateLiteralField6 As GrapeCity.Win.Editors.Fields.DateLiteralField
        Dim DateMonthDisplayField1 As GrapeCity.Win.Editors.Fields.DateMonthDisplayField
        Dim DateMonthDisplayField2 As GrapeCity.Win.Editors.Fields.DateMonthDisplayField
        Dim DateMonthField1 As GrapeCity.Win.Editors.Fields.DateMonthField
        Dim DateMonthField2 As GrapeCity.Win.Editors.Fields.DateMonthField
        Dim DefaultFocusIndicatorRenderer1 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer
        Dim DefaultFocusIndicatorRenderer2 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer
        Dim EnhancedColumnHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer4 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer5 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer6 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedCornerRenderer1 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer
        Dim EnhancedCornerRenderer2 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer
        Dim EnhancedInterfaceRenderer1 As FarPoint.Win.Spread.EnhancedInterfaceRenderer
        Dim EnhancedInterfaceRenderer2 As FarPoint.Win.Spread.EnhancedInterfaceRenderer
        Dim EnhancedRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType
        Dim InvalidRange1 As GrapeCity.Win.Editors.GcDateTimeValidator.InvalidRange
        Dim InvalidRange2 As GrapeCity.Win.Editors.GcDateTimeValidator.InvalidRange
        Dim InvalidRange3 As GrapeCity.Win.Editors.GcNumberValidator.InvalidRange
        Dim ItemTemplate1 As GrapeCity.Win.Editors.ItemTemplate
        Dim ItemTemplate2 As GrapeCity.Win.Editors.ItemTemplate
        Dim ItemTemplate3 As GrapeCity.Win.Editors.ItemTemplate
        Dim ItemTemplate4 As GrapeCity.Win.Editors.ItemTemplate
        Dim ItemTemplate5 As GrapeCity.Win.Editors.ItemTemplate
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle
        Dim NamedStyle9 As FarPoint.Win.Spread.NamedStyle
        Dim NamedStyle10 As FarPoint.Win.Spread.NamedStyle
        Dim NamedStyle11 As FarPoint.Win.Spread.NamedStyle
        Dim NamedStyle12 As FarPoint.Win.Spread.NamedStyle
        Dim NamedStyle13 As FarPoint.Win.Spread.NamedStyle
        Dim NamedStyle14 As FarPoint.Win.Spread.NamedStyle
        Dim NamedStyle15 As FarPoint.Win.Spread.NamedStyle
        Dim NamedStyle16 As FarPoint.Win.Spread.NamedStyle
        Dim NumberIntegerPartDisplayField1 As GrapeCity.Win.Editors.Fields.NumberIntegerPartDisplayField
        Dim NumberSignDisplayField1 As GrapeCity.Win.Editors.Fields.NumberSignDisplayField
        Dim resources As System.ComponentModel.ComponentResourceManager
        Dim RowHeaderRenderer1 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        EnhancedColumnHeaderRenderer1 = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        EnhancedColumnHeaderRenderer2 = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        EnhancedRowHeaderRenderer1 = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        ColumnHeaderRenderer2 = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer2 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        EnhancedColumnHeaderRenderer3 = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        EnhancedColumnHeaderRenderer4 = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        EnhancedRowHeaderRenderer2 = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        EnhancedColumnHeaderRenderer5 = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        EnhancedColumnHeaderRenderer6 = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        EnhancedRowHeaderRenderer3 = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        ItemTemplate1 = New GrapeCity.Win.Editors.ItemTemplate
        ItemTemplate2 = New GrapeCity.Win.Editors.ItemTemplate
        ItemTemplate3 = New GrapeCity.Win.Editors.ItemTemplate
        DateLiteralDisplayField1 = New GrapeCity.Win.Editors.Fields.DateLiteralDisplayField
        DateEraYearDisplayField1 = New GrapeCity.Win.Editors.Fields.DateEraYearDisplayField
        DateLiteralDisplayField2 = New GrapeCity.Win.Editors.Fields.DateLiteralDisplayField
        DateMonthDisplayField1 = New GrapeCity.Win.Editors.Fields.DateMonthDisplayField
        DateLiteralDisplayField3 = New GrapeCity.Win.Editors.Fields.DateLiteralDisplayField
        DateLiteralField1 = New GrapeCity.Win.Editors.Fields.DateLiteralField
        DateEraYearField1 = New GrapeCity.Win.Editors.Fields.DateEraYearField
        DateLiteralField2 = New GrapeCity.Win.Editors.Fields.DateLiteralField
        DateMonthField1 = New GrapeCity.Win.Editors.Fields.DateMonthField
        DateLiteralField3 = New GrapeCity.Win.Editors.Fields.DateLiteralField
        Dim CustomSkin1 As FarPoint.Win.Spread.SpreadSkin
        Dim CustomSkin2 As FarPoint.Win.Spread.SpreadSkin
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType
        Dim ValueProcess1 As GrapeCity.Win.Editors.ValueProcess = New GrapeCity.Win.Editors.ValueProcess
        InvalidRange1 = New GrapeCity.Win.Editors.GcDateTimeValidator.InvalidRange
        DateLiteralDisplayField4 = New GrapeCity.Win.Editors.Fields.DateLiteralDisplayField
        DateEraYearDisplayField2 = New GrapeCity.Win.Editors.Fields.DateEraYearDisplayField
        DateLiteralDisplayField5 = New GrapeCity.Win.Editors.Fields.DateLiteralDisplayField
        DateMonthDisplayField2 = New GrapeCity.Win.Editors.Fields.DateMonthDisplayField
        DateLiteralDisplayField6 = New GrapeCity.Win.Editors.Fields.DateLiteralDisplayField
        DateLiteralField4 = New GrapeCity.Win.Editors.Fields.DateLiteralField
        DateEraYearField2 = New GrapeCity.Win.Editors.Fields.DateEraYearField
        DateLiteralField5 = New GrapeCity.Win.Editors.Fields.DateLiteralField
        DateMonthField2 = New GrapeCity.Win.Editors.Fields.DateMonthField
        DateLiteralField6 = New GrapeCity.Win.Editors.Fields.DateLiteralField
        Dim ValueProcess2 As GrapeCity.Win.Editors.ValueProcess = New GrapeCity.Win.Editors.ValueProcess
        InvalidRange2 = New GrapeCity.Win.Editors.GcDateTimeValidator.InvalidRange
        ItemTemplate4 = New GrapeCity.Win.Editors.ItemTemplate
        resources = New System.ComponentModel.ComponentResourceManager(GetType(BenefitInputControl))
        ItemTemplate5 = New GrapeCity.Win.Editors.ItemTemplate
        DefaultFocusIndicatorRenderer1 = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer
        NamedStyle1 = New FarPoint.Win.Spread.NamedStyle("HeaderDefault")
        NamedStyle4 = New FarPoint.Win.Spread.NamedStyle("RowHeaderDefault")
        NamedStyle5 = New FarPoint.Win.Spread.NamedStyle("CornerDefault")
        CornerRenderer1 = New FarPoint.Win.Spread.CellType.CornerRenderer
        NamedStyle2 = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        NamedStyle3 = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        NamedStyle6 = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        NamedStyle7 = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        EnhancedCornerRenderer1 = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer
        NamedStyle8 = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        GeneralCellType1 = New FarPoint.Win.Spread.CellType.GeneralCellType
        CustomSkin1 = New FarPoint.Win.Spread.SpreadSkin
        EnhancedInterfaceRenderer1 = New FarPoint.Win.Spread.EnhancedInterfaceRenderer
        EnhancedScrollBarRenderer1 = New FarPoint.Win.Spread.EnhancedScrollBarRenderer
        TextCellType1 = New FarPoint.Win.Spread.CellType.TextCellType
        NumberSignDisplayField1 = New GrapeCity.Win.Editors.Fields.NumberSignDisplayField
        NumberIntegerPartDisplayField1 = New GrapeCity.Win.Editors.Fields.NumberIntegerPartDisplayField
        Dim ValueProcess4 As GrapeCity.Win.Editors.ValueProcess = New GrapeCity.Win.Editors.ValueProcess
        InvalidRange3 = New GrapeCity.Win.Editors.GcNumberValidator.InvalidRange
        TextCellType2 = New FarPoint.Win.Spread.CellType.TextCellType
        TextCellType3 = New FarPoint.Win.Spread.CellType.TextCellType
        TextCellType4 = New FarPoint.Win.Spread.CellType.TextCellType
        CurrencyCellType1 = New FarPoint.Win.Spread.CellType.CurrencyCellType
        DefaultFocusIndicatorRenderer2 = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer
        NamedStyle9 = New FarPoint.Win.Spread.NamedStyle("HeaderDefault")
        NamedStyle10 = New FarPoint.Win.Spread.NamedStyle("RowHeaderDefault")
        NamedStyle11 = New FarPoint.Win.Spread.NamedStyle("CornerDefault")
        CornerRenderer2 = New FarPoint.Win.Spread.CellType.CornerRenderer
        NamedStyle12 = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        NamedStyle13 = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        NamedStyle14 = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        NamedStyle15 = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        EnhancedCornerRenderer2 = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer
        NamedStyle16 = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        GeneralCellType2 = New FarPoint.Win.Spread.CellType.GeneralCellType
        CustomSkin2 = New FarPoint.Win.Spread.SpreadSkin
        EnhancedInterfaceRenderer2 = New FarPoint.Win.Spread.EnhancedInterfaceRenderer
        EnhancedScrollBarRenderer2 = New FarPoint.Win.Spread.EnhancedScrollBarRenderer
        Me.DropDownButton10 = New GrapeCity.Win.Editors.DropDownButton
        Me.DropDownButton19 = New GrapeCity.Win.Editors.DropDownButton
        Me.icmb_CareManager = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.lbl_CareManager = New System.Windows.Forms.Label
        Me.ied_SikyuuGendo = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.ied_HokensyaNo = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton9 = New GrapeCity.Win.Editors.DropDownButton
        Me.DropDownButton11 = New GrapeCity.Win.Editors.DropDownButton
        Me.ied_HihokensyaName = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton8 = New GrapeCity.Win.Editors.DropDownButton
        Me.ied_SakuseiKbn = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.grp_Consignment = New System.Windows.Forms.GroupBox
        Me.icmb_ConsignmentOffice = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.DropDownButton20 = New GrapeCity.Win.Editors.DropDownButton
        Me.lbl_ConsignmentOffceNo = New System.Windows.Forms.Label
        Me.icmb_ConsignmentCareManager = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.DropDownButton21 = New GrapeCity.Win.Editors.DropDownButton
        Me.lbl_ConsignmentCareManager = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.idt_GendoKikanFrom = New GrapeCity.Win.Editors.GcDateTime(Me.components)
        Me.DropDownButton3 = New GrapeCity.Win.Editors.DropDownButton
        Me.idt_GendoKikanTo = New GrapeCity.Win.Editors.GcDateTime(Me.components)
        Me.DropDownButton4 = New GrapeCity.Win.Editors.DropDownButton
        Me.icmb_Yokaigodo = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.DropDownButton5 = New GrapeCity.Win.Editors.DropDownButton
        Me.lbl_10 = New System.Windows.Forms.Label
        Me.lbl_09 = New System.Windows.Forms.Label
        Me.lbl_08 = New System.Windows.Forms.Label
        Me.lbl_03 = New System.Windows.Forms.Label
        Me.btn_Delete = New System.Windows.Forms.Button
        Me.btn_Up = New System.Windows.Forms.Button
        Me.btn_Down = New System.Windows.Forms.Button
        Me.tab_Left = New GrapeCity.Win.Containers.GcTabControl
        Me.tab_p_Guide = New GrapeCity.Win.Containers.GcTabPage
        Me.WebBrowser = New AxSHDocVw.AxWebBrowser
        Me.tab_p_SakuseiJouhou = New GrapeCity.Win.Containers.GcTabPage
        Me.lbl_01 = New System.Windows.Forms.Label
        Me.icmb_InfoKbn = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.DropDownButton2 = New GrapeCity.Win.Editors.DropDownButton
        Me.lbl_02 = New System.Windows.Forms.Label
        Me.ied_Date = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton6 = New GrapeCity.Win.Editors.DropDownButton
        Me.spr_JigyosyoList = New FarPoint.Win.Spread.FpSpread
        Me.spr_JigyosyoList_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.grp_Copy = New System.Windows.Forms.GroupBox
        Me.btn_Correction = New System.Windows.Forms.Button
        Me.btn_Cancellation = New System.Windows.Forms.Button
        Me.btn_Right = New System.Windows.Forms.Button
        Me.GcShortcut1 = New GrapeCity.Win.Editors.GcShortcut(Me.components)
        Me.ied_ServiceSyuruiName = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton16 = New GrapeCity.Win.Editors.DropDownButton
        Me.ied_ServiceSyuruiCode = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton15 = New GrapeCity.Win.Editors.DropDownButton
        Me.ied_SiteiKijunKubun = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton14 = New GrapeCity.Win.Editors.DropDownButton
        Me.ied_JigyosyoName = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton13 = New GrapeCity.Win.Editors.DropDownButton
        Me.ied_JigyoshoNo = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton12 = New GrapeCity.Win.Editors.DropDownButton
        Me.ied_KijunGaitouKei = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton18 = New GrapeCity.Win.Editors.DropDownButton
        Me.ied_SiteiKei = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton17 = New GrapeCity.Win.Editors.DropDownButton
        Me.inm_Tanisuu = New GrapeCity.Win.Editors.GcNumber(Me.components)
        Me.DropDownButton1 = New GrapeCity.Win.Editors.DropDownButton
        Me.ied_Goukei = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton7 = New GrapeCity.Win.Editors.DropDownButton
        Me.GcNumberValidator1 = New GrapeCity.Win.Editors.GcNumberValidator
        Me.btn_Commit = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lbl_24 = New System.Windows.Forms.Label
        Me.spr_ServiceList_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.btn_Return = New System.Windows.Forms.Button
        Me.lbl_KijunGaitouKei = New System.Windows.Forms.Label
        Me.lbl_SiteiKei = New System.Windows.Forms.Label
        Me.spr_ServiceList = New FarPoint.Win.Spread.FpSpread
        Me.lbl_14 = New System.Windows.Forms.Label
        Me.lbl_13 = New System.Windows.Forms.Label
        Me.lbl_15 = New System.Windows.Forms.Label
        Me.lbl_16 = New System.Windows.Forms.Label
        Me.grp_ServiceInput = New System.Windows.Forms.GroupBox
        Me.grp_ServiceList = New System.Windows.Forms.GroupBox
        Me.GcDateValidator1 = New GrapeCity.Win.Editors.GcDateTimeValidator
        CType(Me.icmb_CareManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_SikyuuGendo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_HokensyaNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_HihokensyaName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_SakuseiKbn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.grp_Consignment.SuspendLayout()
        CType(Me.icmb_ConsignmentOffice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icmb_ConsignmentCareManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.idt_GendoKikanFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.idt_GendoKikanTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icmb_Yokaigodo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tab_Left, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_Left.SuspendLayout()
        Me.tab_p_Guide.SuspendLayout()
        CType(Me.WebBrowser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_p_SakuseiJouhou.SuspendLayout()
        CType(Me.icmb_InfoKbn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_Date, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_JigyosyoList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_JigyosyoList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Copy.SuspendLayout()
        CType(Me.ied_ServiceSyuruiName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_ServiceSyuruiCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_SiteiKijunKubun, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_JigyosyoName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_JigyoshoNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_KijunGaitouKei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_SiteiKei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.inm_Tanisuu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_Goukei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_ServiceList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_ServiceList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_ServiceInput.SuspendLayout()
        Me.grp_ServiceList.SuspendLayout()
        Me.SuspendLayout()
        '
        'ColumnHeaderRenderer1
        '
        ColumnHeaderRenderer1.Name = "ColumnHeaderRenderer1"
        ColumnHeaderRenderer1.TextRotationAngle = 0
        '
        'RowHeaderRenderer1
        '
        RowHeaderRenderer1.Name = "RowHeaderRenderer1"
        RowHeaderRenderer1.TextRotationAngle = 0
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
        'ColumnHeaderRenderer2
        '
        ColumnHeaderRenderer2.BackColor = System.Drawing.SystemColors.Control
        ColumnHeaderRenderer2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ColumnHeaderRenderer2.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderRenderer2.Name = "ColumnHeaderRenderer2"
        ColumnHeaderRenderer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        ColumnHeaderRenderer2.TextRotationAngle = 0
        '
        'RowHeaderRenderer2
        '
        RowHeaderRenderer2.BackColor = System.Drawing.SystemColors.Control
        RowHeaderRenderer2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        RowHeaderRenderer2.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderRenderer2.Name = "RowHeaderRenderer2"
        RowHeaderRenderer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        RowHeaderRenderer2.TextRotationAngle = 0
        '
        'EnhancedColumnHeaderRenderer3
        '
        EnhancedColumnHeaderRenderer3.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer3.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer3.Name = "EnhancedColumnHeaderRenderer3"
        EnhancedColumnHeaderRenderer3.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer3.TextRotationAngle = 0
        '
        'EnhancedColumnHeaderRenderer4
        '
        EnhancedColumnHeaderRenderer4.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer4.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer4.Name = "EnhancedColumnHeaderRenderer4"
        EnhancedColumnHeaderRenderer4.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer4.TextRotationAngle = 0
        '
        'EnhancedRowHeaderRenderer2
        '
        EnhancedRowHeaderRenderer2.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedRowHeaderRenderer2.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer2.Name = "EnhancedRowHeaderRenderer2"
        EnhancedRowHeaderRenderer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer2.TextRotationAngle = 0
        '
        'EnhancedColumnHeaderRenderer5
        '
        EnhancedColumnHeaderRenderer5.Name = "EnhancedColumnHeaderRenderer5"
        EnhancedColumnHeaderRenderer5.TextRotationAngle = 0
        '
        'EnhancedColumnHeaderRenderer6
        '
        EnhancedColumnHeaderRenderer6.Name = "EnhancedColumnHeaderRenderer6"
        EnhancedColumnHeaderRenderer6.TextRotationAngle = 0
        '
        'EnhancedRowHeaderRenderer3
        '
        EnhancedRowHeaderRenderer3.Name = "EnhancedRowHeaderRenderer3"
        EnhancedRowHeaderRenderer3.TextRotationAngle = 0
        '
        'DropDownButton10
        '
        Me.DropDownButton10.Enabled = False
        Me.DropDownButton10.Name = "DropDownButton10"
        Me.DropDownButton10.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'DropDownButton19
        '
        Me.DropDownButton19.Name = "DropDownButton19"
        '
        'icmb_CareManager
        '
        Me.icmb_CareManager.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.icmb_CareManager.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_CareManager.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_CareManager.DropDown.AllowResize = False
        Me.icmb_CareManager.DropDownMaxHeight = 98
        Me.icmb_CareManager.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_CareManager.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Office2007
        Me.icmb_CareManager.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_CareManager.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_CareManager.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_CareManager.ListHeaderPane.Height = 19
        Me.icmb_CareManager.ListHeaderPane.Visible = False
        ItemTemplate1.AutoItemHeight = False
        ItemTemplate1.Height = 12
        Me.icmb_CareManager.ListItemTemplates.Add(ItemTemplate1)
        Me.icmb_CareManager.Location = New System.Drawing.Point(106, 104)
        Me.icmb_CareManager.Name = "icmb_CareManager"
        Me.icmb_CareManager.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton19})
        Me.icmb_CareManager.Size = New System.Drawing.Size(412, 20)
        Me.icmb_CareManager.TabIndex = 15
        '
        'lbl_CareManager
        '
        Me.lbl_CareManager.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_CareManager.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CareManager.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_CareManager.ForeColor = System.Drawing.Color.Blue
        Me.lbl_CareManager.Location = New System.Drawing.Point(10, 104)
        Me.lbl_CareManager.Name = "lbl_CareManager"
        Me.lbl_CareManager.Size = New System.Drawing.Size(95, 20)
        Me.lbl_CareManager.TabIndex = 14
        Me.lbl_CareManager.Text = "介護支援専門員"
        Me.lbl_CareManager.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ied_SikyuuGendo
        '
        Me.ied_SikyuuGendo.BackColor = System.Drawing.Color.White
        Me.ied_SikyuuGendo.ContentAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.ied_SikyuuGendo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_SikyuuGendo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_SikyuuGendo.Enabled = False
        Me.ied_SikyuuGendo.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.ied_SikyuuGendo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_SikyuuGendo.Location = New System.Drawing.Point(106, 62)
        Me.ied_SikyuuGendo.Name = "ied_SikyuuGendo"
        Me.GcShortcut1.SetShortcuts(Me.ied_SikyuuGendo, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.ied_SikyuuGendo}, New String() {"ShortcutClear"}))
        Me.ied_SikyuuGendo.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton10})
        Me.ied_SikyuuGendo.Size = New System.Drawing.Size(108, 20)
        Me.ied_SikyuuGendo.TabIndex = 11
        '
        'ied_HokensyaNo
        '
        Me.ied_HokensyaNo.BackColor = System.Drawing.Color.White
        Me.ied_HokensyaNo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_HokensyaNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_HokensyaNo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_HokensyaNo.Enabled = False
        Me.ied_HokensyaNo.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.ied_HokensyaNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_HokensyaNo.Location = New System.Drawing.Point(106, 20)
        Me.ied_HokensyaNo.Name = "ied_HokensyaNo"
        Me.GcShortcut1.SetShortcuts(Me.ied_HokensyaNo, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.ied_HokensyaNo}, New String() {"ShortcutClear"}))
        Me.ied_HokensyaNo.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton9})
        Me.ied_HokensyaNo.Size = New System.Drawing.Size(108, 20)
        Me.ied_HokensyaNo.TabIndex = 1
        '
        'DropDownButton9
        '
        Me.DropDownButton9.Enabled = False
        Me.DropDownButton9.Name = "DropDownButton9"
        Me.DropDownButton9.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'DropDownButton11
        '
        Me.DropDownButton11.Enabled = False
        Me.DropDownButton11.Name = "DropDownButton11"
        Me.DropDownButton11.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'ied_HihokensyaName
        '
        Me.ied_HihokensyaName.BackColor = System.Drawing.Color.White
        Me.ied_HihokensyaName.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_HihokensyaName.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_HihokensyaName.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_HihokensyaName.Enabled = False
        Me.ied_HihokensyaName.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.ied_HihokensyaName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_HihokensyaName.Location = New System.Drawing.Point(312, 20)
        Me.ied_HihokensyaName.Name = "ied_HihokensyaName"
        Me.GcShortcut1.SetShortcuts(Me.ied_HihokensyaName, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.ied_HihokensyaName}, New String() {"ShortcutClear"}))
        Me.ied_HihokensyaName.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton8})
        Me.ied_HihokensyaName.Size = New System.Drawing.Size(205, 20)
        Me.ied_HihokensyaName.TabIndex = 3
        '
        'DropDownButton8
        '
        Me.DropDownButton8.Enabled = False
        Me.DropDownButton8.Name = "DropDownButton8"
        Me.DropDownButton8.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'ied_SakuseiKbn
        '
        Me.ied_SakuseiKbn.BackColor = System.Drawing.Color.White
        Me.ied_SakuseiKbn.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_SakuseiKbn.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_SakuseiKbn.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_SakuseiKbn.Enabled = False
        Me.ied_SakuseiKbn.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.ied_SakuseiKbn.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_SakuseiKbn.Location = New System.Drawing.Point(106, 83)
        Me.ied_SakuseiKbn.Name = "ied_SakuseiKbn"
        Me.GcShortcut1.SetShortcuts(Me.ied_SakuseiKbn, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.ied_SakuseiKbn}, New String() {"ShortcutClear"}))
        Me.ied_SakuseiKbn.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton11})
        Me.ied_SakuseiKbn.Size = New System.Drawing.Size(289, 20)
        Me.ied_SakuseiKbn.TabIndex = 13
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.grp_Consignment)
        Me.GroupBox1.Controls.Add(Me.icmb_CareManager)
        Me.GroupBox1.Controls.Add(Me.lbl_CareManager)
        Me.GroupBox1.Controls.Add(Me.ied_SikyuuGendo)
        Me.GroupBox1.Controls.Add(Me.ied_HokensyaNo)
        Me.GroupBox1.Controls.Add(Me.ied_SakuseiKbn)
        Me.GroupBox1.Controls.Add(Me.ied_HihokensyaName)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.idt_GendoKikanFrom)
        Me.GroupBox1.Controls.Add(Me.idt_GendoKikanTo)
        Me.GroupBox1.Controls.Add(Me.icmb_Yokaigodo)
        Me.GroupBox1.Controls.Add(Me.lbl_10)
        Me.GroupBox1.Controls.Add(Me.lbl_09)
        Me.GroupBox1.Controls.Add(Me.lbl_08)
        Me.GroupBox1.Controls.Add(Me.lbl_03)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(282, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(526, 180)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "被保険者情報"
        '
        'grp_Consignment
        '
        Me.grp_Consignment.Controls.Add(Me.icmb_ConsignmentOffice)
        Me.grp_Consignment.Controls.Add(Me.lbl_ConsignmentOffceNo)
        Me.grp_Consignment.Controls.Add(Me.icmb_ConsignmentCareManager)
        Me.grp_Consignment.Controls.Add(Me.lbl_ConsignmentCareManager)
        Me.grp_Consignment.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Consignment.Location = New System.Drawing.Point(10, 129)
        Me.grp_Consignment.Name = "grp_Consignment"
        Me.grp_Consignment.Size = New System.Drawing.Size(508, 44)
        Me.grp_Consignment.TabIndex = 16
        Me.grp_Consignment.TabStop = False
        Me.grp_Consignment.Text = "委託先"
        '
        'icmb_ConsignmentOffice
        '
        Me.icmb_ConsignmentOffice.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.icmb_ConsignmentOffice.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_ConsignmentOffice.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_ConsignmentOffice.DropDown.AllowResize = False
        Me.icmb_ConsignmentOffice.DropDownMaxHeight = 98
        Me.icmb_ConsignmentOffice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_ConsignmentOffice.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Office2007
        Me.icmb_ConsignmentOffice.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_ConsignmentOffice.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_ConsignmentOffice.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_ConsignmentOffice.ListHeaderPane.Height = 19
        Me.icmb_ConsignmentOffice.ListHeaderPane.Visible = False
        ItemTemplate2.AutoItemHeight = False
        ItemTemplate2.Height = 12
        Me.icmb_ConsignmentOffice.ListItemTemplates.Add(ItemTemplate2)
        Me.icmb_ConsignmentOffice.Location = New System.Drawing.Point(102, 15)
        Me.icmb_ConsignmentOffice.Name = "icmb_ConsignmentOffice"
        Me.icmb_ConsignmentOffice.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton20})
        Me.icmb_ConsignmentOffice.Size = New System.Drawing.Size(150, 20)
        Me.icmb_ConsignmentOffice.TabIndex = 1
        '
        'DropDownButton20
        '
        Me.DropDownButton20.Name = "DropDownButton20"
        '
        'lbl_ConsignmentOffceNo
        '
        Me.lbl_ConsignmentOffceNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_ConsignmentOffceNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ConsignmentOffceNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_ConsignmentOffceNo.ForeColor = System.Drawing.Color.Blue
        Me.lbl_ConsignmentOffceNo.Location = New System.Drawing.Point(6, 15)
        Me.lbl_ConsignmentOffceNo.Name = "lbl_ConsignmentOffceNo"
        Me.lbl_ConsignmentOffceNo.Size = New System.Drawing.Size(95, 20)
        Me.lbl_ConsignmentOffceNo.TabIndex = 0
        Me.lbl_ConsignmentOffceNo.Text = "支援事業所"
        Me.lbl_ConsignmentOffceNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'icmb_ConsignmentCareManager
        '
        Me.icmb_ConsignmentCareManager.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.icmb_ConsignmentCareManager.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_ConsignmentCareManager.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_ConsignmentCareManager.DropDown.AllowResize = False
        Me.icmb_ConsignmentCareManager.DropDownMaxHeight = 98
        Me.icmb_ConsignmentCareManager.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_ConsignmentCareManager.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Office2007
        Me.icmb_ConsignmentCareManager.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_ConsignmentCareManager.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_ConsignmentCareManager.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_ConsignmentCareManager.ListHeaderPane.Height = 19
        Me.icmb_ConsignmentCareManager.ListHeaderPane.Visible = False
        ItemTemplate3.AutoItemHeight = False
        ItemTemplate3.Height = 12
        Me.icmb_ConsignmentCareManager.ListItemTemplates.Add(ItemTemplate3)
        Me.icmb_ConsignmentCareManager.Location = New System.Drawing.Point(350, 15)
        Me.icmb_ConsignmentCareManager.Name = "icmb_ConsignmentCareManager"
        Me.icmb_ConsignmentCareManager.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton21})
        Me.icmb_ConsignmentCareManager.Size = New System.Drawing.Size(150, 20)
        Me.icmb_ConsignmentCareManager.TabIndex = 3
        '
        'DropDownButton21
        '
        Me.DropDownButton21.Name = "DropDownButton21"
        '
        'lbl_ConsignmentCareManager
        '
        Me.lbl_ConsignmentCareManager.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_ConsignmentCareManager.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ConsignmentCareManager.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_ConsignmentCareManager.ForeColor = System.Drawing.Color.Blue
        Me.lbl_ConsignmentCareManager.Location = New System.Drawing.Point(254, 15)
        Me.lbl_ConsignmentCareManager.Name = "lbl_ConsignmentCareManager"
        Me.lbl_ConsignmentCareManager.Size = New System.Drawing.Size(95, 20)
        Me.lbl_ConsignmentCareManager.TabIndex = 2
        Me.lbl_ConsignmentCareManager.Text = "介護支援専門員"
        Me.lbl_ConsignmentCareManager.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(10, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 20)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "作成区分"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(216, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "氏名"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(404, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 20)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "～"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'idt_GendoKikanFrom
        '
        Me.idt_GendoKikanFrom.AllowDrop = True
        Me.idt_GendoKikanFrom.BackColor = System.Drawing.Color.White
        Me.idt_GendoKikanFrom.ContentAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.idt_GendoKikanFrom.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.idt_GendoKikanFrom.DisabledForeColor = System.Drawing.Color.Black
        DateLiteralDisplayField1.Text = "平成"
        DateEraYearDisplayField1.ShowLeadingZero = True
        DateLiteralDisplayField2.Text = "年"
        DateMonthDisplayField1.ShowLeadingZero = True
        DateLiteralDisplayField3.Text = "月"
        Me.idt_GendoKikanFrom.DisplayFields.AddRange(New GrapeCity.Win.Editors.Fields.DateDisplayField() {DateLiteralDisplayField1, DateEraYearDisplayField1, DateLiteralDisplayField2, DateMonthDisplayField1, DateLiteralDisplayField3})
        Me.idt_GendoKikanFrom.DropDown.AllowDrop = False
        Me.idt_GendoKikanFrom.DropDownCalendar.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DateLiteralField1.Text = "平成"
        DateLiteralField2.Text = "年"
        DateLiteralField3.Text = "月"
        Me.idt_GendoKikanFrom.Fields.AddRange(New GrapeCity.Win.Editors.Fields.DateField() {DateLiteralField1, DateEraYearField1, DateLiteralField2, DateMonthField1, DateLiteralField3})
        Me.idt_GendoKikanFrom.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.idt_GendoKikanFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.idt_GendoKikanFrom.HighlightText = GrapeCity.Win.Editors.HighlightText.All
        Me.idt_GendoKikanFrom.Location = New System.Drawing.Point(312, 41)
        Me.idt_GendoKikanFrom.Name = "idt_GendoKikanFrom"
        Me.GcShortcut1.SetShortcuts(Me.idt_GendoKikanFrom, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.idt_GendoKikanFrom}, New String() {"ShortcutClear"}))
        Me.idt_GendoKikanFrom.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton3})
        Me.idt_GendoKikanFrom.Size = New System.Drawing.Size(89, 20)
        Me.idt_GendoKikanFrom.TabIndex = 7
        ValueProcess1.ValueProcessOption = GrapeCity.Win.Editors.ValueProcessOption.Restore
        Me.GcDateValidator1.GetValidateActions(Me.idt_GendoKikanFrom).AddRange(New GrapeCity.Win.Editors.ValidateAction() {ValueProcess1})
        Me.GcDateValidator1.GetValidateItems(Me.idt_GendoKikanFrom).AddRange(New Object() {InvalidRange1})
        Me.idt_GendoKikanFrom.Value = Nothing
        '
        'DropDownButton3
        '
        Me.DropDownButton3.Name = "DropDownButton3"
        Me.DropDownButton3.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'idt_GendoKikanTo
        '
        Me.idt_GendoKikanTo.AllowDrop = True
        Me.idt_GendoKikanTo.BackColor = System.Drawing.Color.White
        Me.idt_GendoKikanTo.ContentAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.idt_GendoKikanTo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.idt_GendoKikanTo.DisabledForeColor = System.Drawing.Color.Black
        DateLiteralDisplayField4.Text = "平成"
        DateEraYearDisplayField2.ShowLeadingZero = True
        DateLiteralDisplayField5.Text = "年"
        DateMonthDisplayField2.ShowLeadingZero = True
        DateLiteralDisplayField6.Text = "月"
        Me.idt_GendoKikanTo.DisplayFields.AddRange(New GrapeCity.Win.Editors.Fields.DateDisplayField() {DateLiteralDisplayField4, DateEraYearDisplayField2, DateLiteralDisplayField5, DateMonthDisplayField2, DateLiteralDisplayField6})
        Me.idt_GendoKikanTo.DropDown.AllowDrop = False
        Me.idt_GendoKikanTo.DropDownCalendar.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DateLiteralField4.Text = "平成"
        DateLiteralField5.Text = "年"
        DateLiteralField6.Text = "月"
        Me.idt_GendoKikanTo.Fields.AddRange(New GrapeCity.Win.Editors.Fields.DateField() {DateLiteralField4, DateEraYearField2, DateLiteralField5, DateMonthField2, DateLiteralField6})
        Me.idt_GendoKikanTo.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.idt_GendoKikanTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.idt_GendoKikanTo.HighlightText = GrapeCity.Win.Editors.HighlightText.All
        Me.idt_GendoKikanTo.Location = New System.Drawing.Point(428, 41)
        Me.idt_GendoKikanTo.Name = "idt_GendoKikanTo"
        Me.GcShortcut1.SetShortcuts(Me.idt_GendoKikanTo, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.idt_GendoKikanTo}, New String() {"ShortcutClear"}))
        Me.idt_GendoKikanTo.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton4})
        Me.idt_GendoKikanTo.Size = New System.Drawing.Size(89, 20)
        Me.idt_GendoKikanTo.TabIndex = 9
        ValueProcess2.ValueProcessOption = GrapeCity.Win.Editors.ValueProcessOption.Restore
        Me.GcDateValidator1.GetValidateActions(Me.idt_GendoKikanTo).AddRange(New GrapeCity.Win.Editors.ValidateAction() {ValueProcess2})
        Me.GcDateValidator1.GetValidateItems(Me.idt_GendoKikanTo).AddRange(New Object() {InvalidRange2})
        Me.idt_GendoKikanTo.Value = Nothing
        '
        'DropDownButton4
        '
        Me.DropDownButton4.Name = "DropDownButton4"
        Me.DropDownButton4.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'icmb_Yokaigodo
        '
        Me.icmb_Yokaigodo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.icmb_Yokaigodo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_Yokaigodo.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_Yokaigodo.DropDown.AllowResize = False
        Me.icmb_Yokaigodo.DropDownMaxHeight = 98
        Me.icmb_Yokaigodo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_Yokaigodo.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Office2007
        Me.icmb_Yokaigodo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_Yokaigodo.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_Yokaigodo.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_Yokaigodo.ListHeaderPane.Height = 19
        Me.icmb_Yokaigodo.ListHeaderPane.Visible = False
        ItemTemplate4.AutoItemHeight = False
        ItemTemplate4.Height = 12
        Me.icmb_Yokaigodo.ListItemTemplates.Add(ItemTemplate4)
        Me.icmb_Yokaigodo.Location = New System.Drawing.Point(106, 41)
        Me.icmb_Yokaigodo.Name = "icmb_Yokaigodo"
        Me.icmb_Yokaigodo.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton5})
        Me.icmb_Yokaigodo.Size = New System.Drawing.Size(108, 20)
        Me.icmb_Yokaigodo.TabIndex = 5
        '
        'DropDownButton5
        '
        Me.DropDownButton5.Name = "DropDownButton5"
        '
        'lbl_10
        '
        Me.lbl_10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_10.ForeColor = System.Drawing.Color.Blue
        Me.lbl_10.Location = New System.Drawing.Point(10, 62)
        Me.lbl_10.Name = "lbl_10"
        Me.lbl_10.Size = New System.Drawing.Size(95, 20)
        Me.lbl_10.TabIndex = 10
        Me.lbl_10.Text = "支給限度額"
        Me.lbl_10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_09
        '
        Me.lbl_09.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_09.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_09.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_09.ForeColor = System.Drawing.Color.Blue
        Me.lbl_09.Location = New System.Drawing.Point(10, 41)
        Me.lbl_09.Name = "lbl_09"
        Me.lbl_09.Size = New System.Drawing.Size(95, 20)
        Me.lbl_09.TabIndex = 4
        Me.lbl_09.Text = "要介護状態"
        Me.lbl_09.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_08
        '
        Me.lbl_08.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_08.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_08.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_08.ForeColor = System.Drawing.Color.Blue
        Me.lbl_08.Location = New System.Drawing.Point(216, 41)
        Me.lbl_08.Name = "lbl_08"
        Me.lbl_08.Size = New System.Drawing.Size(95, 20)
        Me.lbl_08.TabIndex = 6
        Me.lbl_08.Text = "限度額適用期間"
        Me.lbl_08.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_03
        '
        Me.lbl_03.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_03.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_03.ForeColor = System.Drawing.Color.Blue
        Me.lbl_03.Location = New System.Drawing.Point(10, 20)
        Me.lbl_03.Name = "lbl_03"
        Me.lbl_03.Size = New System.Drawing.Size(95, 20)
        Me.lbl_03.TabIndex = 0
        Me.lbl_03.Text = "被保険者番号"
        Me.lbl_03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Delete
        '
        Me.btn_Delete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Delete.Location = New System.Drawing.Point(671, 323)
        Me.btn_Delete.Name = "btn_Delete"
        Me.btn_Delete.Size = New System.Drawing.Size(80, 25)
        Me.btn_Delete.TabIndex = 17
        Me.btn_Delete.Text = "行削除"
        '
        'btn_Up
        '
        Me.btn_Up.Image = CType(resources.GetObject("btn_Up.Image"), System.Drawing.Image)
        Me.btn_Up.Location = New System.Drawing.Point(581, 319)
        Me.btn_Up.Name = "btn_Up"
        Me.btn_Up.Size = New System.Drawing.Size(33, 33)
        Me.btn_Up.TabIndex = 16
        '
        'btn_Down
        '
        Me.btn_Down.Image = CType(resources.GetObject("btn_Down.Image"), System.Drawing.Image)
        Me.btn_Down.Location = New System.Drawing.Point(471, 319)
        Me.btn_Down.Name = "btn_Down"
        Me.btn_Down.Size = New System.Drawing.Size(33, 33)
        Me.btn_Down.TabIndex = 14
        '
        'tab_Left
        '
        Me.tab_Left.Location = New System.Drawing.Point(6, 6)
        Me.tab_Left.Name = "tab_Left"
        Me.tab_Left.NavigatorStyle = New GrapeCity.Win.Containers.NavigatorStyle(System.Drawing.Color.Empty, System.Drawing.Color.Empty, CType(2, GrapeCity.Win.Containers.VisualStyle), CType(81922, GrapeCity.Win.Containers.TabNavigatorType), New System.Drawing.Size(0, 0), "", "", "", "")
        Me.tab_Left.Size = New System.Drawing.Size(270, 616)
        Me.tab_Left.SizeMode = GrapeCity.Win.Containers.TabSizeMode.Fill
        Me.tab_Left.TabIndex = 10
        Me.tab_Left.TabPages.Add(Me.tab_p_Guide)
        Me.tab_Left.TabPages.Add(Me.tab_p_SakuseiJouhou)
        Me.tab_Left.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, Nothing, GrapeCity.Win.Common.TextEffect.Standard, GrapeCity.Win.Common.TextHAlign.Near, GrapeCity.Win.Common.TextVAlign.Near, GrapeCity.Win.Common.ImageAlign.Far, GrapeCity.Win.Common.TextWrapMode.NoWrap, GrapeCity.Win.Common.EllipsisMode.End, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(125, 18))
        Me.tab_Left.TransparentBackground = True
        '
        'tab_p_Guide
        '
        Me.tab_p_Guide.Controls.Add(Me.WebBrowser)
        Me.tab_p_Guide.Location = New System.Drawing.Point(4, 22)
        Me.tab_p_Guide.Name = "tab_p_Guide"
        Me.tab_p_Guide.Size = New System.Drawing.Size(262, 590)
        Me.tab_p_Guide.TabIndex = 0
        Me.tab_p_Guide.Text = "入力のヒント"
        '
        'WebBrowser
        '
        Me.WebBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser.Enabled = True
        Me.WebBrowser.Location = New System.Drawing.Point(3, 3)
        Me.WebBrowser.OcxState = CType(resources.GetObject("WebBrowser.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WebBrowser.Size = New System.Drawing.Size(256, 584)
        Me.WebBrowser.TabIndex = 0
        Me.WebBrowser.TabStop = False
        '
        'tab_p_SakuseiJouhou
        '
        Me.tab_p_SakuseiJouhou.Controls.Add(Me.lbl_01)
        Me.tab_p_SakuseiJouhou.Controls.Add(Me.icmb_InfoKbn)
        Me.tab_p_SakuseiJouhou.Controls.Add(Me.lbl_02)
        Me.tab_p_SakuseiJouhou.Controls.Add(Me.ied_Date)
        Me.tab_p_SakuseiJouhou.Controls.Add(Me.spr_JigyosyoList)
        Me.tab_p_SakuseiJouhou.Controls.Add(Me.grp_Copy)
        Me.tab_p_SakuseiJouhou.Location = New System.Drawing.Point(4, 22)
        Me.tab_p_SakuseiJouhou.Name = "tab_p_SakuseiJouhou"
        Me.tab_p_SakuseiJouhou.Size = New System.Drawing.Size(262, 590)
        Me.tab_p_SakuseiJouhou.TabIndex = 1
        Me.tab_p_SakuseiJouhou.Text = "作成情報"
        '
        'lbl_01
        '
        Me.lbl_01.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_01.ForeColor = System.Drawing.Color.Blue
        Me.lbl_01.Location = New System.Drawing.Point(8, 8)
        Me.lbl_01.Name = "lbl_01"
        Me.lbl_01.Size = New System.Drawing.Size(105, 20)
        Me.lbl_01.TabIndex = 0
        Me.lbl_01.Text = "情報区分"
        Me.lbl_01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'icmb_InfoKbn
        '
        Me.icmb_InfoKbn.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.icmb_InfoKbn.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_InfoKbn.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_InfoKbn.DropDown.AllowResize = False
        Me.icmb_InfoKbn.DropDownMaxHeight = 98
        Me.icmb_InfoKbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_InfoKbn.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Office2007
        Me.icmb_InfoKbn.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_InfoKbn.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_InfoKbn.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_InfoKbn.ListHeaderPane.Height = 19
        Me.icmb_InfoKbn.ListHeaderPane.Visible = False
        ItemTemplate5.AutoItemHeight = False
        ItemTemplate5.Height = 12
        Me.icmb_InfoKbn.ListItemTemplates.Add(ItemTemplate5)
        Me.icmb_InfoKbn.Location = New System.Drawing.Point(114, 8)
        Me.icmb_InfoKbn.Name = "icmb_InfoKbn"
        Me.icmb_InfoKbn.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton2})
        Me.icmb_InfoKbn.Size = New System.Drawing.Size(79, 20)
        Me.icmb_InfoKbn.TabIndex = 1
        '
        'DropDownButton2
        '
        Me.DropDownButton2.Name = "DropDownButton2"
        '
        'lbl_02
        '
        Me.lbl_02.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_02.ForeColor = System.Drawing.Color.Blue
        Me.lbl_02.Location = New System.Drawing.Point(8, 29)
        Me.lbl_02.Name = "lbl_02"
        Me.lbl_02.Size = New System.Drawing.Size(105, 20)
        Me.lbl_02.TabIndex = 2
        Me.lbl_02.Text = "提供年月"
        Me.lbl_02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ied_Date
        '
        Me.ied_Date.BackColor = System.Drawing.Color.White
        Me.ied_Date.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_Date.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_Date.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_Date.Enabled = False
        Me.ied_Date.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.ied_Date.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_Date.Location = New System.Drawing.Point(114, 29)
        Me.ied_Date.Name = "ied_Date"
        Me.GcShortcut1.SetShortcuts(Me.ied_Date, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.ied_Date}, New String() {"ShortcutClear"}))
        Me.ied_Date.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton6})
        Me.ied_Date.Size = New System.Drawing.Size(95, 20)
        Me.ied_Date.TabIndex = 3
        Me.ied_Date.TabStop = False
        '
        'DropDownButton6
        '
        Me.DropDownButton6.Enabled = False
        Me.DropDownButton6.Name = "DropDownButton6"
        Me.DropDownButton6.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'spr_JigyosyoList
        '
        Me.spr_JigyosyoList.AccessibleDescription = "spr_JigyosyoList, Sheet1, Row 0, Column 0, "
        Me.spr_JigyosyoList.AllowUserZoom = False
        Me.spr_JigyosyoList.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.spr_JigyosyoList.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.spr_JigyosyoList.FocusRenderer = DefaultFocusIndicatorRenderer1
        Me.spr_JigyosyoList.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_JigyosyoList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr_JigyosyoList.Location = New System.Drawing.Point(4, 55)
        Me.spr_JigyosyoList.Name = "spr_JigyosyoList"
        NamedStyle1.BackColor = System.Drawing.SystemColors.Control
        NamedStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle1.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle1.Renderer = ColumnHeaderRenderer2
        NamedStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle4.BackColor = System.Drawing.SystemColors.Control
        NamedStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle4.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle4.Renderer = RowHeaderRenderer2
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle5.BackColor = System.Drawing.SystemColors.Control
        NamedStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle5.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle5.Renderer = CornerRenderer1
        NamedStyle5.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle2.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle2.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle2.Renderer = EnhancedColumnHeaderRenderer6
        NamedStyle2.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle3.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle3.Renderer = EnhancedColumnHeaderRenderer5
        NamedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle6.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle6.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle6.Renderer = EnhancedRowHeaderRenderer3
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
        Me.spr_JigyosyoList.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle4, NamedStyle5, NamedStyle2, NamedStyle3, NamedStyle6, NamedStyle7, NamedStyle8})
        Me.spr_JigyosyoList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr_JigyosyoList.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.spr_JigyosyoList.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Me.spr_JigyosyoList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_JigyosyoList_Sheet1})
        Me.spr_JigyosyoList.Size = New System.Drawing.Size(256, 427)
        CustomSkin1.ColumnFooterDefaultStyle = NamedStyle3
        CustomSkin1.ColumnHeaderDefaultStyle = NamedStyle2
        CustomSkin1.CornerDefaultStyle = NamedStyle7
        CustomSkin1.DefaultStyle = NamedStyle8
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
        CustomSkin1.RowHeaderDefaultStyle = NamedStyle6
        CustomSkin1.ScrollBarRenderer = EnhancedScrollBarRenderer1
        CustomSkin1.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer
        Me.spr_JigyosyoList.Skin = CustomSkin1
        Me.spr_JigyosyoList.TabIndex = 4
        '
        'spr_JigyosyoList_Sheet1
        '
        Me.spr_JigyosyoList_Sheet1.Reset()
        Me.spr_JigyosyoList_Sheet1.SheetName = "Sheet1"
        Me.spr_JigyosyoList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_JigyosyoList_Sheet1.ColumnCount = 3
        Me.spr_JigyosyoList_Sheet1.RowCount = 0
        Me.spr_JigyosyoList_Sheet1.ActiveColumnIndex = -1
        Me.spr_JigyosyoList_Sheet1.ActiveRowIndex = -1
        Me.spr_JigyosyoList_Sheet1.AlternatingRows.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_JigyosyoList_Sheet1.ColumnFooter.Columns.Default.Resizable = False
        Me.spr_JigyosyoList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "事業所番号"
        Me.spr_JigyosyoList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "事業所名称"
        Me.spr_JigyosyoList_Sheet1.ColumnHeader.Columns.Default.Resizable = False
        Me.spr_JigyosyoList_Sheet1.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.spr_JigyosyoList_Sheet1.Columns.Default.Resizable = False
        Me.spr_JigyosyoList_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.spr_JigyosyoList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_JigyosyoList_Sheet1.Columns.Get(0).Label = "事業所番号"
        Me.spr_JigyosyoList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_JigyosyoList_Sheet1.Columns.Get(0).Width = 71.0!
        Me.spr_JigyosyoList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_JigyosyoList_Sheet1.Columns.Get(1).Label = "事業所名称"
        Me.spr_JigyosyoList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_JigyosyoList_Sheet1.Columns.Get(1).Width = 165.0!
        Me.spr_JigyosyoList_Sheet1.Columns.Get(2).Visible = False
        Me.spr_JigyosyoList_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_JigyosyoList_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.spr_JigyosyoList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_JigyosyoList_Sheet1.RowHeader.Columns.Get(0).Width = 28.0!
        Me.spr_JigyosyoList_Sheet1.RowHeader.Rows.Default.Resizable = False
        Me.spr_JigyosyoList_Sheet1.RowHeader.Visible = False
        Me.spr_JigyosyoList_Sheet1.Rows.Default.Resizable = False
        Me.spr_JigyosyoList_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.spr_JigyosyoList_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.spr_JigyosyoList_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.spr_JigyosyoList_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        '
        'grp_Copy
        '
        Me.grp_Copy.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_Copy.Controls.Add(Me.btn_Correction)
        Me.grp_Copy.Controls.Add(Me.btn_Cancellation)
        Me.grp_Copy.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_Copy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Copy.Location = New System.Drawing.Point(4, 499)
        Me.grp_Copy.Name = "grp_Copy"
        Me.grp_Copy.Size = New System.Drawing.Size(248, 84)
        Me.grp_Copy.TabIndex = 5
        Me.grp_Copy.TabStop = False
        Me.grp_Copy.Text = "参照中の給付管理票から複写作成"
        '
        'btn_Correction
        '
        Me.btn_Correction.BackColor = System.Drawing.SystemColors.Control
        Me.btn_Correction.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Correction.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Correction.Location = New System.Drawing.Point(11, 19)
        Me.btn_Correction.Name = "btn_Correction"
        Me.btn_Correction.Size = New System.Drawing.Size(230, 25)
        Me.btn_Correction.TabIndex = 0
        Me.btn_Correction.Text = "情報区分「修正」で作成"
        Me.btn_Correction.UseVisualStyleBackColor = False
        '
        'btn_Cancellation
        '
        Me.btn_Cancellation.BackColor = System.Drawing.SystemColors.Control
        Me.btn_Cancellation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Cancellation.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Cancellation.Location = New System.Drawing.Point(11, 51)
        Me.btn_Cancellation.Name = "btn_Cancellation"
        Me.btn_Cancellation.Size = New System.Drawing.Size(230, 25)
        Me.btn_Cancellation.TabIndex = 1
        Me.btn_Cancellation.Text = "情報区分「取消」で作成"
        Me.btn_Cancellation.UseVisualStyleBackColor = False
        '
        'btn_Right
        '
        Me.btn_Right.Image = CType(resources.GetObject("btn_Right.Image"), System.Drawing.Image)
        Me.btn_Right.Location = New System.Drawing.Point(306, 241)
        Me.btn_Right.Name = "btn_Right"
        Me.btn_Right.Size = New System.Drawing.Size(33, 33)
        Me.btn_Right.TabIndex = 12
        '
        'ied_ServiceSyuruiName
        '
        Me.ied_ServiceSyuruiName.BackColor = System.Drawing.Color.White
        Me.ied_ServiceSyuruiName.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_ServiceSyuruiName.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_ServiceSyuruiName.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_ServiceSyuruiName.Enabled = False
        Me.ied_ServiceSyuruiName.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.ied_ServiceSyuruiName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_ServiceSyuruiName.Location = New System.Drawing.Point(134, 66)
        Me.ied_ServiceSyuruiName.Name = "ied_ServiceSyuruiName"
        Me.GcShortcut1.SetShortcuts(Me.ied_ServiceSyuruiName, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.ied_ServiceSyuruiName}, New String() {"ShortcutClear"}))
        Me.ied_ServiceSyuruiName.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton16})
        Me.ied_ServiceSyuruiName.Size = New System.Drawing.Size(295, 20)
        Me.ied_ServiceSyuruiName.TabIndex = 7
        Me.ied_ServiceSyuruiName.TabStop = False
        '
        'DropDownButton16
        '
        Me.DropDownButton16.Enabled = False
        Me.DropDownButton16.Name = "DropDownButton16"
        Me.DropDownButton16.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'ied_ServiceSyuruiCode
        '
        Me.ied_ServiceSyuruiCode.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_ServiceSyuruiCode.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_ServiceSyuruiCode.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_ServiceSyuruiCode.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.ied_ServiceSyuruiCode.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_ServiceSyuruiCode.Format = "A9^IOQ"
        Me.ied_ServiceSyuruiCode.HighlightText = True
        Me.ied_ServiceSyuruiCode.Location = New System.Drawing.Point(109, 66)
        Me.ied_ServiceSyuruiCode.MaxLength = 2
        Me.ied_ServiceSyuruiCode.Name = "ied_ServiceSyuruiCode"
        Me.GcShortcut1.SetShortcuts(Me.ied_ServiceSyuruiCode, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.ied_ServiceSyuruiCode}, New String() {"ShortcutClear"}))
        Me.ied_ServiceSyuruiCode.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton15})
        Me.ied_ServiceSyuruiCode.Size = New System.Drawing.Size(24, 20)
        Me.ied_ServiceSyuruiCode.TabIndex = 6
        '
        'DropDownButton15
        '
        Me.DropDownButton15.Name = "DropDownButton15"
        Me.DropDownButton15.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'ied_SiteiKijunKubun
        '
        Me.ied_SiteiKijunKubun.BackColor = System.Drawing.Color.White
        Me.ied_SiteiKijunKubun.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_SiteiKijunKubun.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_SiteiKijunKubun.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_SiteiKijunKubun.Enabled = False
        Me.ied_SiteiKijunKubun.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.ied_SiteiKijunKubun.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_SiteiKijunKubun.Location = New System.Drawing.Point(109, 45)
        Me.ied_SiteiKijunKubun.Name = "ied_SiteiKijunKubun"
        Me.GcShortcut1.SetShortcuts(Me.ied_SiteiKijunKubun, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.ied_SiteiKijunKubun}, New String() {"ShortcutClear"}))
        Me.ied_SiteiKijunKubun.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton14})
        Me.ied_SiteiKijunKubun.Size = New System.Drawing.Size(70, 20)
        Me.ied_SiteiKijunKubun.TabIndex = 4
        Me.ied_SiteiKijunKubun.TabStop = False
        '
        'DropDownButton14
        '
        Me.DropDownButton14.Enabled = False
        Me.DropDownButton14.Name = "DropDownButton14"
        Me.DropDownButton14.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'ied_JigyosyoName
        '
        Me.ied_JigyosyoName.BackColor = System.Drawing.Color.White
        Me.ied_JigyosyoName.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_JigyosyoName.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_JigyosyoName.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_JigyosyoName.Enabled = False
        Me.ied_JigyosyoName.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.ied_JigyosyoName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_JigyosyoName.Location = New System.Drawing.Point(180, 24)
        Me.ied_JigyosyoName.Name = "ied_JigyosyoName"
        Me.GcShortcut1.SetShortcuts(Me.ied_JigyosyoName, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.ied_JigyosyoName}, New String() {"ShortcutClear"}))
        Me.ied_JigyosyoName.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton13})
        Me.ied_JigyosyoName.Size = New System.Drawing.Size(250, 20)
        Me.ied_JigyosyoName.TabIndex = 2
        Me.ied_JigyosyoName.TabStop = False
        '
        'DropDownButton13
        '
        Me.DropDownButton13.Enabled = False
        Me.DropDownButton13.Name = "DropDownButton13"
        Me.DropDownButton13.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'ied_JigyoshoNo
        '
        Me.ied_JigyoshoNo.BackColor = System.Drawing.Color.White
        Me.ied_JigyoshoNo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_JigyoshoNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_JigyoshoNo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_JigyoshoNo.Enabled = False
        Me.ied_JigyoshoNo.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.ied_JigyoshoNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_JigyoshoNo.Location = New System.Drawing.Point(109, 24)
        Me.ied_JigyoshoNo.Name = "ied_JigyoshoNo"
        Me.GcShortcut1.SetShortcuts(Me.ied_JigyoshoNo, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.ied_JigyoshoNo}, New String() {"ShortcutClear"}))
        Me.ied_JigyoshoNo.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton12})
        Me.ied_JigyoshoNo.Size = New System.Drawing.Size(70, 20)
        Me.ied_JigyoshoNo.TabIndex = 1
        Me.ied_JigyoshoNo.TabStop = False
        '
        'DropDownButton12
        '
        Me.DropDownButton12.Enabled = False
        Me.DropDownButton12.Name = "DropDownButton12"
        Me.DropDownButton12.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'ied_KijunGaitouKei
        '
        Me.ied_KijunGaitouKei.BackColor = System.Drawing.Color.White
        Me.ied_KijunGaitouKei.ContentAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.ied_KijunGaitouKei.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_KijunGaitouKei.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_KijunGaitouKei.Enabled = False
        Me.ied_KijunGaitouKei.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.ied_KijunGaitouKei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_KijunGaitouKei.Location = New System.Drawing.Point(341, 204)
        Me.ied_KijunGaitouKei.Name = "ied_KijunGaitouKei"
        Me.GcShortcut1.SetShortcuts(Me.ied_KijunGaitouKei, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.ied_KijunGaitouKei}, New String() {"ShortcutClear"}))
        Me.ied_KijunGaitouKei.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton18})
        Me.ied_KijunGaitouKei.Size = New System.Drawing.Size(54, 20)
        Me.ied_KijunGaitouKei.TabIndex = 4
        Me.ied_KijunGaitouKei.TabStop = False
        '
        'DropDownButton18
        '
        Me.DropDownButton18.Enabled = False
        Me.DropDownButton18.Name = "DropDownButton18"
        Me.DropDownButton18.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'ied_SiteiKei
        '
        Me.ied_SiteiKei.BackColor = System.Drawing.Color.White
        Me.ied_SiteiKei.ContentAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.ied_SiteiKei.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_SiteiKei.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_SiteiKei.Enabled = False
        Me.ied_SiteiKei.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.ied_SiteiKei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_SiteiKei.Location = New System.Drawing.Point(137, 204)
        Me.ied_SiteiKei.Name = "ied_SiteiKei"
        Me.GcShortcut1.SetShortcuts(Me.ied_SiteiKei, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.ied_SiteiKei}, New String() {"ShortcutClear"}))
        Me.ied_SiteiKei.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton17})
        Me.ied_SiteiKei.Size = New System.Drawing.Size(54, 20)
        Me.ied_SiteiKei.TabIndex = 2
        Me.ied_SiteiKei.TabStop = False
        '
        'DropDownButton17
        '
        Me.DropDownButton17.Enabled = False
        Me.DropDownButton17.Name = "DropDownButton17"
        Me.DropDownButton17.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'inm_Tanisuu
        '
        Me.inm_Tanisuu.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.inm_Tanisuu.DisabledForeColor = System.Drawing.Color.Black
        NumberIntegerPartDisplayField1.GroupSizes = New Integer() {3, 0}
        Me.inm_Tanisuu.DisplayFields.AddRange(New GrapeCity.Win.Editors.Fields.NumberDisplayField() {NumberSignDisplayField1, NumberIntegerPartDisplayField1})
        Me.inm_Tanisuu.DropDown.AllowDrop = False
        Me.inm_Tanisuu.DropDownCalculator.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.inm_Tanisuu.Fields.DecimalPart.MaxDigits = 0
        Me.inm_Tanisuu.Fields.IntegerPart.GroupSizes = New Integer() {0}
        Me.inm_Tanisuu.Fields.IntegerPart.MaxDigits = 6
        Me.inm_Tanisuu.Fields.IntegerPart.MinDigits = 1
        Me.inm_Tanisuu.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.inm_Tanisuu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.inm_Tanisuu.HighlightText = True
        Me.inm_Tanisuu.Location = New System.Drawing.Point(109, 87)
        Me.inm_Tanisuu.Name = "inm_Tanisuu"
        Me.GcShortcut1.SetShortcuts(Me.inm_Tanisuu, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.inm_Tanisuu}, New String() {"SetZero"}))
        Me.inm_Tanisuu.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton1})
        Me.inm_Tanisuu.Size = New System.Drawing.Size(70, 20)
        Me.inm_Tanisuu.TabIndex = 9
        ValueProcess4.ValueProcessOption = GrapeCity.Win.Editors.ValueProcessOption.Restore
        Me.GcNumberValidator1.GetValidateActions(Me.inm_Tanisuu).AddRange(New GrapeCity.Win.Editors.ValidateAction() {ValueProcess4})
        InvalidRange3.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        InvalidRange3.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.GcNumberValidator1.GetValidateItems(Me.inm_Tanisuu).AddRange(New Object() {InvalidRange3})
        Me.inm_Tanisuu.Value = Nothing
        Me.inm_Tanisuu.ValueSign = GrapeCity.Win.Editors.ValueSignControl.Positive
        '
        'DropDownButton1
        '
        Me.DropDownButton1.Name = "DropDownButton1"
        Me.DropDownButton1.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'ied_Goukei
        '
        Me.ied_Goukei.BackColor = System.Drawing.Color.White
        Me.ied_Goukei.ContentAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.ied_Goukei.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_Goukei.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_Goukei.Enabled = False
        Me.ied_Goukei.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.ied_Goukei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_Goukei.Location = New System.Drawing.Point(445, 204)
        Me.ied_Goukei.Name = "ied_Goukei"
        Me.GcShortcut1.SetShortcuts(Me.ied_Goukei, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.ied_Goukei}, New String() {"ShortcutClear"}))
        Me.ied_Goukei.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton7})
        Me.ied_Goukei.Size = New System.Drawing.Size(54, 20)
        Me.ied_Goukei.TabIndex = 6
        Me.ied_Goukei.TabStop = False
        '
        'DropDownButton7
        '
        Me.DropDownButton7.Enabled = False
        Me.DropDownButton7.Name = "DropDownButton7"
        Me.DropDownButton7.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'btn_Commit
        '
        Me.btn_Commit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Commit.Location = New System.Drawing.Point(645, 591)
        Me.btn_Commit.Name = "btn_Commit"
        Me.btn_Commit.Size = New System.Drawing.Size(80, 25)
        Me.btn_Commit.TabIndex = 18
        Me.btn_Commit.Text = "保存"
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
        '
        'lbl_24
        '
        Me.lbl_24.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_24.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_24.ForeColor = System.Drawing.Color.Blue
        Me.lbl_24.Location = New System.Drawing.Point(397, 204)
        Me.lbl_24.Name = "lbl_24"
        Me.lbl_24.Size = New System.Drawing.Size(47, 20)
        Me.lbl_24.TabIndex = 5
        Me.lbl_24.Text = "合計"
        Me.lbl_24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'spr_ServiceList_Sheet1
        '
        Me.spr_ServiceList_Sheet1.Reset()
        Me.spr_ServiceList_Sheet1.SheetName = "Sheet1"
        Me.spr_ServiceList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_ServiceList_Sheet1.ColumnCount = 7
        Me.spr_ServiceList_Sheet1.RowCount = 0
        Me.spr_ServiceList_Sheet1.ActiveColumnIndex = -1
        Me.spr_ServiceList_Sheet1.ActiveRowIndex = -1
        Me.spr_ServiceList_Sheet1.AlternatingRows.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_ServiceList_Sheet1.ColumnFooter.Columns.Default.Resizable = False
        Me.spr_ServiceList_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 2
        Me.spr_ServiceList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "サービス事業所"
        Me.spr_ServiceList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "サービス識別"
        Me.spr_ServiceList_Sheet1.ColumnHeader.Cells.Get(0, 3).ColumnSpan = 2
        Me.spr_ServiceList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "サービス種類"
        Me.spr_ServiceList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "単位数"
        Me.spr_ServiceList_Sheet1.ColumnHeader.Columns.Default.Resizable = False
        Me.spr_ServiceList_Sheet1.Columns.Default.Resizable = False
        Me.spr_ServiceList_Sheet1.Columns.Get(0).CellType = TextCellType2
        Me.spr_ServiceList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_ServiceList_Sheet1.Columns.Get(0).Label = "サービス事業所"
        Me.spr_ServiceList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ServiceList_Sheet1.Columns.Get(0).Width = 70.0!
        Me.spr_ServiceList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ServiceList_Sheet1.Columns.Get(1).Width = 110.0!
        Me.spr_ServiceList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_ServiceList_Sheet1.Columns.Get(2).Label = "サービス識別"
        Me.spr_ServiceList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ServiceList_Sheet1.Columns.Get(2).Width = 89.0!
        Me.spr_ServiceList_Sheet1.Columns.Get(3).CellType = TextCellType3
        Me.spr_ServiceList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_ServiceList_Sheet1.Columns.Get(3).Label = "サービス種類"
        Me.spr_ServiceList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ServiceList_Sheet1.Columns.Get(3).Width = 25.0!
        Me.spr_ServiceList_Sheet1.Columns.Get(4).CellType = TextCellType4
        Me.spr_ServiceList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ServiceList_Sheet1.Columns.Get(4).Width = 140.0!
        CurrencyCellType1.MaximumValue = New Decimal(New Integer() {9999999, 0, 0, 0})
        CurrencyCellType1.MinimumValue = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        CurrencyCellType1.Separator = ","
        CurrencyCellType1.ShowCurrencySymbol = False
        CurrencyCellType1.ShowSeparator = True
        Me.spr_ServiceList_Sheet1.Columns.Get(5).CellType = CurrencyCellType1
        Me.spr_ServiceList_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_ServiceList_Sheet1.Columns.Get(5).Label = "単位数"
        Me.spr_ServiceList_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ServiceList_Sheet1.Columns.Get(5).Width = 55.0!
        Me.spr_ServiceList_Sheet1.Columns.Get(6).Visible = False
        Me.spr_ServiceList_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_ServiceList_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.spr_ServiceList_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.spr_ServiceList_Sheet1.RowHeader.Rows.Default.Resizable = False
        Me.spr_ServiceList_Sheet1.RowHeader.Visible = False
        Me.spr_ServiceList_Sheet1.Rows.Default.Resizable = False
        Me.spr_ServiceList_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.spr_ServiceList_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.spr_ServiceList_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.spr_ServiceList_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        '
        'btn_Return
        '
        Me.btn_Return.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Return.Location = New System.Drawing.Point(729, 591)
        Me.btn_Return.Name = "btn_Return"
        Me.btn_Return.Size = New System.Drawing.Size(80, 25)
        Me.btn_Return.TabIndex = 19
        Me.btn_Return.Text = "キャンセル"
        '
        'lbl_KijunGaitouKei
        '
        Me.lbl_KijunGaitouKei.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_KijunGaitouKei.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_KijunGaitouKei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_KijunGaitouKei.ForeColor = System.Drawing.Color.Blue
        Me.lbl_KijunGaitouKei.Location = New System.Drawing.Point(193, 204)
        Me.lbl_KijunGaitouKei.Name = "lbl_KijunGaitouKei"
        Me.lbl_KijunGaitouKei.Size = New System.Drawing.Size(147, 20)
        Me.lbl_KijunGaitouKei.TabIndex = 3
        Me.lbl_KijunGaitouKei.Text = "基準該当サービス分小計"
        Me.lbl_KijunGaitouKei.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_SiteiKei
        '
        Me.lbl_SiteiKei.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_SiteiKei.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_SiteiKei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_SiteiKei.ForeColor = System.Drawing.Color.Blue
        Me.lbl_SiteiKei.Location = New System.Drawing.Point(8, 204)
        Me.lbl_SiteiKei.Name = "lbl_SiteiKei"
        Me.lbl_SiteiKei.Size = New System.Drawing.Size(128, 20)
        Me.lbl_SiteiKei.TabIndex = 1
        Me.lbl_SiteiKei.Text = "指定サービス分小計"
        Me.lbl_SiteiKei.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'spr_ServiceList
        '
        Me.spr_ServiceList.AccessibleDescription = "spr_ServiceList, Sheet1, Row 0, Column 0, "
        Me.spr_ServiceList.AllowUserZoom = False
        Me.spr_ServiceList.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_ServiceList.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.spr_ServiceList.FocusRenderer = DefaultFocusIndicatorRenderer2
        Me.spr_ServiceList.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_ServiceList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr_ServiceList.Location = New System.Drawing.Point(8, 18)
        Me.spr_ServiceList.Name = "spr_ServiceList"
        NamedStyle9.BackColor = System.Drawing.SystemColors.Control
        NamedStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle9.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle9.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle9.Renderer = ColumnHeaderRenderer1
        NamedStyle9.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle10.BackColor = System.Drawing.SystemColors.Control
        NamedStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle10.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle10.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle10.Renderer = RowHeaderRenderer1
        NamedStyle10.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle11.BackColor = System.Drawing.SystemColors.Control
        NamedStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle11.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle11.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle11.Renderer = CornerRenderer2
        NamedStyle11.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle12.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle12.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle12.Renderer = EnhancedColumnHeaderRenderer2
        NamedStyle12.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle13.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle13.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle13.Renderer = EnhancedColumnHeaderRenderer1
        NamedStyle13.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle14.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle14.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle14.Renderer = EnhancedRowHeaderRenderer1
        NamedStyle14.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle15.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle15.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle15.Renderer = EnhancedCornerRenderer2
        NamedStyle15.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle16.BackColor = System.Drawing.SystemColors.Window
        NamedStyle16.CellType = GeneralCellType2
        NamedStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle16.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle16.Renderer = GeneralCellType2
        Me.spr_ServiceList.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle9, NamedStyle10, NamedStyle11, NamedStyle12, NamedStyle13, NamedStyle14, NamedStyle15, NamedStyle16})
        Me.spr_ServiceList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr_ServiceList.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.spr_ServiceList.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Me.spr_ServiceList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_ServiceList_Sheet1})
        Me.spr_ServiceList.Size = New System.Drawing.Size(510, 184)
        CustomSkin2.ColumnFooterDefaultStyle = NamedStyle13
        CustomSkin2.ColumnHeaderDefaultStyle = NamedStyle12
        CustomSkin2.CornerDefaultStyle = NamedStyle15
        CustomSkin2.DefaultStyle = NamedStyle16
        CustomSkin2.FocusRenderer = DefaultFocusIndicatorRenderer2
        EnhancedInterfaceRenderer2.GrayAreaColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        EnhancedInterfaceRenderer2.ScrollBoxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabLowerActiveColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabLowerNormalColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabUpperActiveColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabUpperNormalColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer2.TabStripBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        CustomSkin2.InterfaceRenderer = EnhancedInterfaceRenderer2
        CustomSkin2.Name = "CustomSkin1"
        CustomSkin2.RowHeaderDefaultStyle = NamedStyle14
        CustomSkin2.ScrollBarRenderer = EnhancedScrollBarRenderer2
        CustomSkin2.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer
        Me.spr_ServiceList.Skin = CustomSkin2
        Me.spr_ServiceList.TabIndex = 0
        Me.spr_ServiceList.SetActiveViewport(0, -1, -1)
        '
        'lbl_14
        '
        Me.lbl_14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_14.ForeColor = System.Drawing.Color.Blue
        Me.lbl_14.Location = New System.Drawing.Point(8, 45)
        Me.lbl_14.Name = "lbl_14"
        Me.lbl_14.Size = New System.Drawing.Size(100, 20)
        Me.lbl_14.TabIndex = 3
        Me.lbl_14.Text = "サービス識別"
        Me.lbl_14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_13
        '
        Me.lbl_13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_13.ForeColor = System.Drawing.Color.Blue
        Me.lbl_13.Location = New System.Drawing.Point(8, 24)
        Me.lbl_13.Name = "lbl_13"
        Me.lbl_13.Size = New System.Drawing.Size(100, 20)
        Me.lbl_13.TabIndex = 0
        Me.lbl_13.Text = "サービス事業所"
        Me.lbl_13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_15
        '
        Me.lbl_15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_15.ForeColor = System.Drawing.Color.Blue
        Me.lbl_15.Location = New System.Drawing.Point(8, 66)
        Me.lbl_15.Name = "lbl_15"
        Me.lbl_15.Size = New System.Drawing.Size(100, 20)
        Me.lbl_15.TabIndex = 5
        Me.lbl_15.Text = "サービス種類"
        Me.lbl_15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_16
        '
        Me.lbl_16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_16.ForeColor = System.Drawing.Color.Blue
        Me.lbl_16.Location = New System.Drawing.Point(8, 87)
        Me.lbl_16.Name = "lbl_16"
        Me.lbl_16.Size = New System.Drawing.Size(100, 20)
        Me.lbl_16.TabIndex = 8
        Me.lbl_16.Text = "給付単位数"
        Me.lbl_16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grp_ServiceInput
        '
        Me.grp_ServiceInput.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_ServiceInput.Controls.Add(Me.ied_ServiceSyuruiCode)
        Me.grp_ServiceInput.Controls.Add(Me.ied_ServiceSyuruiName)
        Me.grp_ServiceInput.Controls.Add(Me.ied_JigyosyoName)
        Me.grp_ServiceInput.Controls.Add(Me.ied_SiteiKijunKubun)
        Me.grp_ServiceInput.Controls.Add(Me.ied_JigyoshoNo)
        Me.grp_ServiceInput.Controls.Add(Me.lbl_16)
        Me.grp_ServiceInput.Controls.Add(Me.lbl_15)
        Me.grp_ServiceInput.Controls.Add(Me.lbl_14)
        Me.grp_ServiceInput.Controls.Add(Me.lbl_13)
        Me.grp_ServiceInput.Controls.Add(Me.inm_Tanisuu)
        Me.grp_ServiceInput.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_ServiceInput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_ServiceInput.Location = New System.Drawing.Point(369, 196)
        Me.grp_ServiceInput.Name = "grp_ServiceInput"
        Me.grp_ServiceInput.Size = New System.Drawing.Size(438, 120)
        Me.grp_ServiceInput.TabIndex = 13
        Me.grp_ServiceInput.TabStop = False
        Me.grp_ServiceInput.Text = "サービス情報入力"
        '
        'grp_ServiceList
        '
        Me.grp_ServiceList.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_ServiceList.Controls.Add(Me.ied_Goukei)
        Me.grp_ServiceList.Controls.Add(Me.ied_KijunGaitouKei)
        Me.grp_ServiceList.Controls.Add(Me.ied_SiteiKei)
        Me.grp_ServiceList.Controls.Add(Me.lbl_24)
        Me.grp_ServiceList.Controls.Add(Me.lbl_KijunGaitouKei)
        Me.grp_ServiceList.Controls.Add(Me.lbl_SiteiKei)
        Me.grp_ServiceList.Controls.Add(Me.spr_ServiceList)
        Me.grp_ServiceList.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_ServiceList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_ServiceList.Location = New System.Drawing.Point(282, 352)
        Me.grp_ServiceList.Name = "grp_ServiceList"
        Me.grp_ServiceList.Size = New System.Drawing.Size(526, 230)
        Me.grp_ServiceList.TabIndex = 15
        Me.grp_ServiceList.TabStop = False
        Me.grp_ServiceList.Text = "サービス情報一覧"
        '
        'BenefitInputControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_Delete)
        Me.Controls.Add(Me.btn_Up)
        Me.Controls.Add(Me.btn_Down)
        Me.Controls.Add(Me.tab_Left)
        Me.Controls.Add(Me.btn_Right)
        Me.Controls.Add(Me.btn_Commit)
        Me.Controls.Add(Me.btn_Return)
        Me.Controls.Add(Me.grp_ServiceInput)
        Me.Controls.Add(Me.grp_ServiceList)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Location = New System.Drawing.Point(105, 0)
        Me.Name = "BenefitInputControl"
        Me.Size = New System.Drawing.Size(814, 628)
        CType(Me.icmb_CareManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_SikyuuGendo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_HokensyaNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_HihokensyaName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_SakuseiKbn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.grp_Consignment.ResumeLayout(False)
        CType(Me.icmb_ConsignmentOffice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icmb_ConsignmentCareManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.idt_GendoKikanFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.idt_GendoKikanTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icmb_Yokaigodo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tab_Left, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_Left.ResumeLayout(False)
        Me.tab_p_Guide.ResumeLayout(False)
        CType(Me.WebBrowser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_p_SakuseiJouhou.ResumeLayout(False)
        CType(Me.icmb_InfoKbn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_Date, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_JigyosyoList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_JigyosyoList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Copy.ResumeLayout(False)
        CType(Me.ied_ServiceSyuruiName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_ServiceSyuruiCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_SiteiKijunKubun, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_JigyosyoName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_JigyoshoNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_KijunGaitouKei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_SiteiKei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.inm_Tanisuu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_Goukei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_ServiceList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_ServiceList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_ServiceInput.ResumeLayout(False)
        Me.grp_ServiceList.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
