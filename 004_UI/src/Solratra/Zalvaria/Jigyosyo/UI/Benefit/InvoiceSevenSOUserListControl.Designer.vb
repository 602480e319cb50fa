Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
Partial Class InvoiceSevenSOUserListControl
    Inherits System.Windows.Forms.UserControl

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ColumnHeaderRenderer2 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer2 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim EnhancedColumnHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim ColumnHeaderRenderer4 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer4 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim EnhancedColumnHeaderRenderer11 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer12 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedRowHeaderRenderer6 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedColumnHeaderRenderer13 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer14 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedRowHeaderRenderer7 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim ColumnHeaderRenderer6 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer6 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim EnhancedColumnHeaderRenderer17 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer18 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedRowHeaderRenderer9 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim ColumnHeaderRenderer1 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer1 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim EnhancedColumnHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer4 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedRowHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedColumnHeaderRenderer5 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer6 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedRowHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim ColumnHeaderRenderer5 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer5 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim EnhancedColumnHeaderRenderer15 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer16 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedRowHeaderRenderer8 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim ColumnHeaderRenderer3 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer3 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim EnhancedColumnHeaderRenderer7 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer8 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedRowHeaderRenderer4 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedColumnHeaderRenderer9 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer10 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedRowHeaderRenderer5 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim ColumnHeaderRenderer8 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer8 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim EnhancedColumnHeaderRenderer23 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer24 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedRowHeaderRenderer12 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedColumnHeaderRenderer25 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer26 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedRowHeaderRenderer13 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim ColumnHeaderRenderer7 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer7 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim EnhancedColumnHeaderRenderer19 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer20 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedRowHeaderRenderer10 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedColumnHeaderRenderer21 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer22 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedRowHeaderRenderer11 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim ColumnHeaderRenderer9 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer9 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim EnhancedColumnHeaderRenderer27 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer28 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedRowHeaderRenderer14 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedColumnHeaderRenderer29 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer30 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedRowHeaderRenderer15 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim DefaultFocusIndicatorRenderer1 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("HeaderDefault")
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderDefault")
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerDefault")
        Dim CornerRenderer1 As FarPoint.Win.Spread.CellType.CornerRenderer = New FarPoint.Win.Spread.CellType.CornerRenderer
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer1 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim SpreadSkin1 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin
        Dim EnhancedInterfaceRenderer1 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InvoiceSevenSOUserListControl))
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim DefaultFocusIndicatorRenderer2 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer
        Dim NamedStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("HeaderDefault")
        Dim ColumnHeaderRenderer10 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim NamedStyle10 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderDefault")
        Dim RowHeaderRenderer10 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim NamedStyle11 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerDefault")
        Dim CornerRenderer2 As FarPoint.Win.Spread.CellType.CornerRenderer = New FarPoint.Win.Spread.CellType.CornerRenderer
        Dim NamedStyle12 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer31 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim NamedStyle13 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer32 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim NamedStyle14 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer16 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim NamedStyle15 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer2 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer
        Dim NamedStyle16 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim SpreadSkin2 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin
        Dim NamedStyle17 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer33 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim NamedStyle18 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer34 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim NamedStyle19 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer3 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer
        Dim NamedStyle20 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType3 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim EnhancedInterfaceRenderer2 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer
        Dim NamedStyle21 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer17 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim DateLiteralDisplayField1 As GrapeCity.Win.Editors.Fields.DateLiteralDisplayField = New GrapeCity.Win.Editors.Fields.DateLiteralDisplayField
        Dim DateEraYearDisplayField1 As GrapeCity.Win.Editors.Fields.DateEraYearDisplayField = New GrapeCity.Win.Editors.Fields.DateEraYearDisplayField
        Dim DateLiteralDisplayField2 As GrapeCity.Win.Editors.Fields.DateLiteralDisplayField = New GrapeCity.Win.Editors.Fields.DateLiteralDisplayField
        Dim DateMonthDisplayField1 As GrapeCity.Win.Editors.Fields.DateMonthDisplayField = New GrapeCity.Win.Editors.Fields.DateMonthDisplayField
        Dim DateLiteralDisplayField3 As GrapeCity.Win.Editors.Fields.DateLiteralDisplayField = New GrapeCity.Win.Editors.Fields.DateLiteralDisplayField
        Dim DateLiteralField1 As GrapeCity.Win.Editors.Fields.DateLiteralField = New GrapeCity.Win.Editors.Fields.DateLiteralField
        Dim DateEraYearField1 As GrapeCity.Win.Editors.Fields.DateEraYearField = New GrapeCity.Win.Editors.Fields.DateEraYearField
        Dim DateLiteralField2 As GrapeCity.Win.Editors.Fields.DateLiteralField = New GrapeCity.Win.Editors.Fields.DateLiteralField
        Dim DateMonthField1 As GrapeCity.Win.Editors.Fields.DateMonthField = New GrapeCity.Win.Editors.Fields.DateMonthField
        Dim DateLiteralField3 As GrapeCity.Win.Editors.Fields.DateLiteralField = New GrapeCity.Win.Editors.Fields.DateLiteralField
        Dim ValueProcess1 As GrapeCity.Win.Editors.ValueProcess = New GrapeCity.Win.Editors.ValueProcess
        Dim InvalidRange1 As GrapeCity.Win.Editors.GcDateTimeValidator.InvalidRange = New GrapeCity.Win.Editors.GcDateTimeValidator.InvalidRange
        Dim CultureInfo1 As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("ja-JP", False)
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim DefaultFocusIndicatorRenderer3 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer
        Dim NamedStyle22 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("HeaderDefault")
        Dim NamedStyle23 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderDefault")
        Dim NamedStyle24 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerDefault")
        Dim CornerRenderer3 As FarPoint.Win.Spread.CellType.CornerRenderer = New FarPoint.Win.Spread.CellType.CornerRenderer
        Dim NamedStyle25 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim NamedStyle26 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim NamedStyle27 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim NamedStyle28 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer4 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer
        Dim NamedStyle29 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType4 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim SpreadSkin3 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin
        Dim EnhancedInterfaceRenderer3 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer
        Dim EnhancedScrollBarRenderer3 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer
        Me.lbl_Kensu = New System.Windows.Forms.Label
        Me.btn_Reference = New System.Windows.Forms.Button
        Me.spr_AfterInvoiceSevenSO = New FarPoint.Win.Spread.FpSpread
        Me.spr_AfterInvoiceSevenSO_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.tlb_Sep1 = New System.Windows.Forms.ToolBarButton
        Me.tlb_btn_Return = New System.Windows.Forms.ToolBarButton
        Me.tlb_Menu = New System.Windows.Forms.ToolBar
        Me.tlb_btn_New = New System.Windows.Forms.ToolBarButton
        Me.tlb_Sep2 = New System.Windows.Forms.ToolBarButton
        Me.tlb_btn_Open = New System.Windows.Forms.ToolBarButton
        Me.tlb_Sep3 = New System.Windows.Forms.ToolBarButton
        Me.tlb_btn_Delete = New System.Windows.Forms.ToolBarButton
        Me.tlb_Sep = New System.Windows.Forms.ToolBarButton
        Me.tlb_btn_Print = New System.Windows.Forms.ToolBarButton
        Me.tlb_Sep6 = New System.Windows.Forms.ToolBarButton
        Me.tlb_btn_BatchPrint = New System.Windows.Forms.ToolBarButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lbl_AfterUserCount = New System.Windows.Forms.Label
        Me.lbl_BeforeUserCount = New System.Windows.Forms.Label
        Me.lbl_Ninzu = New System.Windows.Forms.Label
        Me.btn_Commit = New System.Windows.Forms.Button
        Me.tab_After = New GrapeCity.Win.Containers.GcTabPage
        Me.spr_BeforeInvoiceSevenSO_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.btn_Input = New System.Windows.Forms.Button
        Me.tab_Left = New GrapeCity.Win.Containers.GcTabControl
        Me.tab_p_Guide = New GrapeCity.Win.Containers.GcTabPage
        Me.WebBrowser = New AxSHDocVw.AxWebBrowser
        Me.tab_p_RiyousyaSelect = New GrapeCity.Win.Containers.GcTabPage
        Me.grp_List = New System.Windows.Forms.GroupBox
        Me.spr_ConditionInvoiceSevenSO = New FarPoint.Win.Spread.FpSpread
        Me.spr_ConditionInvoiceSevenSO_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.btn_SetServiceCode = New System.Windows.Forms.Button
        Me.grp_ServiceMonth = New System.Windows.Forms.GroupBox
        Me.idt_ServiceMonth = New GrapeCity.Win.Editors.GcDateTime(Me.components)
        Me.DropDownButton1 = New GrapeCity.Win.Editors.DropDownButton
        Me.btn_SetServiceMonth = New System.Windows.Forms.Button
        Me.btn_Reset = New System.Windows.Forms.Button
        Me.lbl_Teikyo = New System.Windows.Forms.Label
        Me.SheetView1 = New FarPoint.Win.Spread.SheetView
        Me.GcShortcut1 = New GrapeCity.Win.Editors.GcShortcut(Me.components)
        Me.spr_BeforeInvoiceSevenSO = New FarPoint.Win.Spread.FpSpread
        Me.tab_Before = New GrapeCity.Win.Containers.GcTabPage
        Me.tab_InvoiceSevenSO = New GrapeCity.Win.Containers.GcTabControl
        Me.GcDateValidator1 = New GrapeCity.Win.Editors.GcDateTimeValidator
        CType(Me.spr_AfterInvoiceSevenSO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_AfterInvoiceSevenSO_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_After.SuspendLayout()
        CType(Me.spr_BeforeInvoiceSevenSO_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tab_Left, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_Left.SuspendLayout()
        Me.tab_p_Guide.SuspendLayout()
        CType(Me.WebBrowser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_p_RiyousyaSelect.SuspendLayout()
        Me.grp_List.SuspendLayout()
        CType(Me.spr_ConditionInvoiceSevenSO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_ConditionInvoiceSevenSO_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_ServiceMonth.SuspendLayout()
        CType(Me.idt_ServiceMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_BeforeInvoiceSevenSO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_Before.SuspendLayout()
        CType(Me.tab_InvoiceSevenSO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_InvoiceSevenSO.SuspendLayout()
        Me.SuspendLayout()
        '
        'ColumnHeaderRenderer2
        '
        ColumnHeaderRenderer2.Name = "ColumnHeaderRenderer2"
        ColumnHeaderRenderer2.TextRotationAngle = 0R
        '
        'RowHeaderRenderer2
        '
        RowHeaderRenderer2.Name = "RowHeaderRenderer2"
        RowHeaderRenderer2.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer1
        '
        EnhancedColumnHeaderRenderer1.Name = "EnhancedColumnHeaderRenderer1"
        EnhancedColumnHeaderRenderer1.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer2
        '
        EnhancedColumnHeaderRenderer2.Name = "EnhancedColumnHeaderRenderer2"
        EnhancedColumnHeaderRenderer2.TextRotationAngle = 0R
        '
        'EnhancedRowHeaderRenderer1
        '
        EnhancedRowHeaderRenderer1.Name = "EnhancedRowHeaderRenderer1"
        EnhancedRowHeaderRenderer1.TextRotationAngle = 0R
        '
        'ColumnHeaderRenderer4
        '
        ColumnHeaderRenderer4.BackColor = System.Drawing.SystemColors.Control
        ColumnHeaderRenderer4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ColumnHeaderRenderer4.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderRenderer4.Name = "ColumnHeaderRenderer4"
        ColumnHeaderRenderer4.RightToLeft = System.Windows.Forms.RightToLeft.No
        ColumnHeaderRenderer4.TextRotationAngle = 0R
        '
        'RowHeaderRenderer4
        '
        RowHeaderRenderer4.BackColor = System.Drawing.SystemColors.Control
        RowHeaderRenderer4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        RowHeaderRenderer4.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderRenderer4.Name = "RowHeaderRenderer4"
        RowHeaderRenderer4.RightToLeft = System.Windows.Forms.RightToLeft.No
        RowHeaderRenderer4.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer11
        '
        EnhancedColumnHeaderRenderer11.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer11.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer11.Name = "EnhancedColumnHeaderRenderer11"
        EnhancedColumnHeaderRenderer11.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer11.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer12
        '
        EnhancedColumnHeaderRenderer12.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer12.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer12.Name = "EnhancedColumnHeaderRenderer12"
        EnhancedColumnHeaderRenderer12.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer12.TextRotationAngle = 0R
        '
        'EnhancedRowHeaderRenderer6
        '
        EnhancedRowHeaderRenderer6.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedRowHeaderRenderer6.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer6.Name = "EnhancedRowHeaderRenderer6"
        EnhancedRowHeaderRenderer6.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer6.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer13
        '
        EnhancedColumnHeaderRenderer13.Name = "EnhancedColumnHeaderRenderer13"
        EnhancedColumnHeaderRenderer13.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer14
        '
        EnhancedColumnHeaderRenderer14.Name = "EnhancedColumnHeaderRenderer14"
        EnhancedColumnHeaderRenderer14.TextRotationAngle = 0R
        '
        'EnhancedRowHeaderRenderer7
        '
        EnhancedRowHeaderRenderer7.Name = "EnhancedRowHeaderRenderer7"
        EnhancedRowHeaderRenderer7.TextRotationAngle = 0R
        '
        'ColumnHeaderRenderer6
        '
        ColumnHeaderRenderer6.BackColor = System.Drawing.SystemColors.Control
        ColumnHeaderRenderer6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ColumnHeaderRenderer6.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderRenderer6.Name = "ColumnHeaderRenderer6"
        ColumnHeaderRenderer6.RightToLeft = System.Windows.Forms.RightToLeft.No
        ColumnHeaderRenderer6.TextRotationAngle = 0R
        '
        'RowHeaderRenderer6
        '
        RowHeaderRenderer6.BackColor = System.Drawing.SystemColors.Control
        RowHeaderRenderer6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        RowHeaderRenderer6.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderRenderer6.Name = "RowHeaderRenderer6"
        RowHeaderRenderer6.RightToLeft = System.Windows.Forms.RightToLeft.No
        RowHeaderRenderer6.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer17
        '
        EnhancedColumnHeaderRenderer17.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer17.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer17.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer17.Name = "EnhancedColumnHeaderRenderer17"
        EnhancedColumnHeaderRenderer17.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer17.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer18
        '
        EnhancedColumnHeaderRenderer18.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer18.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer18.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer18.Name = "EnhancedColumnHeaderRenderer18"
        EnhancedColumnHeaderRenderer18.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer18.TextRotationAngle = 0R
        '
        'EnhancedRowHeaderRenderer9
        '
        EnhancedRowHeaderRenderer9.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedRowHeaderRenderer9.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer9.Name = "EnhancedRowHeaderRenderer9"
        EnhancedRowHeaderRenderer9.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer9.TextRotationAngle = 0R
        '
        'ColumnHeaderRenderer1
        '
        ColumnHeaderRenderer1.BackColor = System.Drawing.SystemColors.Control
        ColumnHeaderRenderer1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ColumnHeaderRenderer1.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderRenderer1.Name = "ColumnHeaderRenderer1"
        ColumnHeaderRenderer1.RightToLeft = System.Windows.Forms.RightToLeft.No
        ColumnHeaderRenderer1.TextRotationAngle = 0R
        '
        'RowHeaderRenderer1
        '
        RowHeaderRenderer1.BackColor = System.Drawing.SystemColors.Control
        RowHeaderRenderer1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        RowHeaderRenderer1.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderRenderer1.Name = "RowHeaderRenderer1"
        RowHeaderRenderer1.RightToLeft = System.Windows.Forms.RightToLeft.No
        RowHeaderRenderer1.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer3
        '
        EnhancedColumnHeaderRenderer3.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer3.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer3.Name = "EnhancedColumnHeaderRenderer3"
        EnhancedColumnHeaderRenderer3.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer3.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer4
        '
        EnhancedColumnHeaderRenderer4.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer4.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer4.Name = "EnhancedColumnHeaderRenderer4"
        EnhancedColumnHeaderRenderer4.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer4.TextRotationAngle = 0R
        '
        'EnhancedRowHeaderRenderer2
        '
        EnhancedRowHeaderRenderer2.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedRowHeaderRenderer2.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer2.Name = "EnhancedRowHeaderRenderer2"
        EnhancedRowHeaderRenderer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer2.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer5
        '
        EnhancedColumnHeaderRenderer5.Name = "EnhancedColumnHeaderRenderer5"
        EnhancedColumnHeaderRenderer5.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer6
        '
        EnhancedColumnHeaderRenderer6.Name = "EnhancedColumnHeaderRenderer6"
        EnhancedColumnHeaderRenderer6.TextRotationAngle = 0R
        '
        'EnhancedRowHeaderRenderer3
        '
        EnhancedRowHeaderRenderer3.Name = "EnhancedRowHeaderRenderer3"
        EnhancedRowHeaderRenderer3.TextRotationAngle = 0R
        '
        'ColumnHeaderRenderer5
        '
        ColumnHeaderRenderer5.BackColor = System.Drawing.SystemColors.Control
        ColumnHeaderRenderer5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ColumnHeaderRenderer5.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderRenderer5.Name = "ColumnHeaderRenderer5"
        ColumnHeaderRenderer5.RightToLeft = System.Windows.Forms.RightToLeft.No
        ColumnHeaderRenderer5.TextRotationAngle = 0R
        '
        'RowHeaderRenderer5
        '
        RowHeaderRenderer5.BackColor = System.Drawing.SystemColors.Control
        RowHeaderRenderer5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        RowHeaderRenderer5.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderRenderer5.Name = "RowHeaderRenderer5"
        RowHeaderRenderer5.RightToLeft = System.Windows.Forms.RightToLeft.No
        RowHeaderRenderer5.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer15
        '
        EnhancedColumnHeaderRenderer15.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer15.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer15.Name = "EnhancedColumnHeaderRenderer15"
        EnhancedColumnHeaderRenderer15.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer15.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer16
        '
        EnhancedColumnHeaderRenderer16.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer16.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer16.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer16.Name = "EnhancedColumnHeaderRenderer16"
        EnhancedColumnHeaderRenderer16.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer16.TextRotationAngle = 0R
        '
        'EnhancedRowHeaderRenderer8
        '
        EnhancedRowHeaderRenderer8.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedRowHeaderRenderer8.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer8.Name = "EnhancedRowHeaderRenderer8"
        EnhancedRowHeaderRenderer8.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer8.TextRotationAngle = 0R
        '
        'ColumnHeaderRenderer3
        '
        ColumnHeaderRenderer3.BackColor = System.Drawing.SystemColors.Control
        ColumnHeaderRenderer3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ColumnHeaderRenderer3.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderRenderer3.Name = "ColumnHeaderRenderer3"
        ColumnHeaderRenderer3.RightToLeft = System.Windows.Forms.RightToLeft.No
        ColumnHeaderRenderer3.TextRotationAngle = 0R
        '
        'RowHeaderRenderer3
        '
        RowHeaderRenderer3.BackColor = System.Drawing.SystemColors.Control
        RowHeaderRenderer3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        RowHeaderRenderer3.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderRenderer3.Name = "RowHeaderRenderer3"
        RowHeaderRenderer3.RightToLeft = System.Windows.Forms.RightToLeft.No
        RowHeaderRenderer3.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer7
        '
        EnhancedColumnHeaderRenderer7.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer7.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer7.Name = "EnhancedColumnHeaderRenderer7"
        EnhancedColumnHeaderRenderer7.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer7.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer8
        '
        EnhancedColumnHeaderRenderer8.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer8.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer8.Name = "EnhancedColumnHeaderRenderer8"
        EnhancedColumnHeaderRenderer8.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer8.TextRotationAngle = 0R
        '
        'EnhancedRowHeaderRenderer4
        '
        EnhancedRowHeaderRenderer4.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedRowHeaderRenderer4.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer4.Name = "EnhancedRowHeaderRenderer4"
        EnhancedRowHeaderRenderer4.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer4.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer9
        '
        EnhancedColumnHeaderRenderer9.Name = "EnhancedColumnHeaderRenderer9"
        EnhancedColumnHeaderRenderer9.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer10
        '
        EnhancedColumnHeaderRenderer10.Name = "EnhancedColumnHeaderRenderer10"
        EnhancedColumnHeaderRenderer10.TextRotationAngle = 0R
        '
        'EnhancedRowHeaderRenderer5
        '
        EnhancedRowHeaderRenderer5.Name = "EnhancedRowHeaderRenderer5"
        EnhancedRowHeaderRenderer5.TextRotationAngle = 0R
        '
        'ColumnHeaderRenderer8
        '
        ColumnHeaderRenderer8.BackColor = System.Drawing.SystemColors.Control
        ColumnHeaderRenderer8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ColumnHeaderRenderer8.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderRenderer8.Name = "ColumnHeaderRenderer8"
        ColumnHeaderRenderer8.RightToLeft = System.Windows.Forms.RightToLeft.No
        ColumnHeaderRenderer8.TextRotationAngle = 0R
        '
        'RowHeaderRenderer8
        '
        RowHeaderRenderer8.BackColor = System.Drawing.SystemColors.Control
        RowHeaderRenderer8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        RowHeaderRenderer8.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderRenderer8.Name = "RowHeaderRenderer8"
        RowHeaderRenderer8.RightToLeft = System.Windows.Forms.RightToLeft.No
        RowHeaderRenderer8.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer23
        '
        EnhancedColumnHeaderRenderer23.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer23.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer23.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer23.Name = "EnhancedColumnHeaderRenderer23"
        EnhancedColumnHeaderRenderer23.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer23.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer24
        '
        EnhancedColumnHeaderRenderer24.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer24.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer24.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer24.Name = "EnhancedColumnHeaderRenderer24"
        EnhancedColumnHeaderRenderer24.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer24.TextRotationAngle = 0R
        '
        'EnhancedRowHeaderRenderer12
        '
        EnhancedRowHeaderRenderer12.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedRowHeaderRenderer12.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer12.Name = "EnhancedRowHeaderRenderer12"
        EnhancedRowHeaderRenderer12.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer12.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer25
        '
        EnhancedColumnHeaderRenderer25.Name = "EnhancedColumnHeaderRenderer25"
        EnhancedColumnHeaderRenderer25.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer26
        '
        EnhancedColumnHeaderRenderer26.Name = "EnhancedColumnHeaderRenderer26"
        EnhancedColumnHeaderRenderer26.TextRotationAngle = 0R
        '
        'EnhancedRowHeaderRenderer13
        '
        EnhancedRowHeaderRenderer13.Name = "EnhancedRowHeaderRenderer13"
        EnhancedRowHeaderRenderer13.TextRotationAngle = 0R
        '
        'ColumnHeaderRenderer7
        '
        ColumnHeaderRenderer7.BackColor = System.Drawing.SystemColors.Control
        ColumnHeaderRenderer7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ColumnHeaderRenderer7.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderRenderer7.Name = "ColumnHeaderRenderer7"
        ColumnHeaderRenderer7.RightToLeft = System.Windows.Forms.RightToLeft.No
        ColumnHeaderRenderer7.TextRotationAngle = 0R
        '
        'RowHeaderRenderer7
        '
        RowHeaderRenderer7.BackColor = System.Drawing.SystemColors.Control
        RowHeaderRenderer7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        RowHeaderRenderer7.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderRenderer7.Name = "RowHeaderRenderer7"
        RowHeaderRenderer7.RightToLeft = System.Windows.Forms.RightToLeft.No
        RowHeaderRenderer7.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer19
        '
        EnhancedColumnHeaderRenderer19.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer19.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer19.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer19.Name = "EnhancedColumnHeaderRenderer19"
        EnhancedColumnHeaderRenderer19.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer19.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer20
        '
        EnhancedColumnHeaderRenderer20.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer20.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer20.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer20.Name = "EnhancedColumnHeaderRenderer20"
        EnhancedColumnHeaderRenderer20.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer20.TextRotationAngle = 0R
        '
        'EnhancedRowHeaderRenderer10
        '
        EnhancedRowHeaderRenderer10.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedRowHeaderRenderer10.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer10.Name = "EnhancedRowHeaderRenderer10"
        EnhancedRowHeaderRenderer10.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer10.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer21
        '
        EnhancedColumnHeaderRenderer21.Name = "EnhancedColumnHeaderRenderer21"
        EnhancedColumnHeaderRenderer21.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer22
        '
        EnhancedColumnHeaderRenderer22.Name = "EnhancedColumnHeaderRenderer22"
        EnhancedColumnHeaderRenderer22.TextRotationAngle = 0R
        '
        'EnhancedRowHeaderRenderer11
        '
        EnhancedRowHeaderRenderer11.Name = "EnhancedRowHeaderRenderer11"
        EnhancedRowHeaderRenderer11.TextRotationAngle = 0R
        '
        'ColumnHeaderRenderer9
        '
        ColumnHeaderRenderer9.BackColor = System.Drawing.SystemColors.Control
        ColumnHeaderRenderer9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ColumnHeaderRenderer9.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderRenderer9.Name = "ColumnHeaderRenderer9"
        ColumnHeaderRenderer9.RightToLeft = System.Windows.Forms.RightToLeft.No
        ColumnHeaderRenderer9.TextRotationAngle = 0R
        '
        'RowHeaderRenderer9
        '
        RowHeaderRenderer9.BackColor = System.Drawing.SystemColors.Control
        RowHeaderRenderer9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        RowHeaderRenderer9.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderRenderer9.Name = "RowHeaderRenderer9"
        RowHeaderRenderer9.RightToLeft = System.Windows.Forms.RightToLeft.No
        RowHeaderRenderer9.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer27
        '
        EnhancedColumnHeaderRenderer27.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer27.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer27.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer27.Name = "EnhancedColumnHeaderRenderer27"
        EnhancedColumnHeaderRenderer27.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer27.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer28
        '
        EnhancedColumnHeaderRenderer28.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer28.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer28.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer28.Name = "EnhancedColumnHeaderRenderer28"
        EnhancedColumnHeaderRenderer28.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer28.TextRotationAngle = 0R
        '
        'EnhancedRowHeaderRenderer14
        '
        EnhancedRowHeaderRenderer14.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedRowHeaderRenderer14.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer14.Name = "EnhancedRowHeaderRenderer14"
        EnhancedRowHeaderRenderer14.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer14.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer29
        '
        EnhancedColumnHeaderRenderer29.Name = "EnhancedColumnHeaderRenderer29"
        EnhancedColumnHeaderRenderer29.TextRotationAngle = 0R
        '
        'EnhancedColumnHeaderRenderer30
        '
        EnhancedColumnHeaderRenderer30.Name = "EnhancedColumnHeaderRenderer30"
        EnhancedColumnHeaderRenderer30.TextRotationAngle = 0R
        '
        'EnhancedRowHeaderRenderer15
        '
        EnhancedRowHeaderRenderer15.Name = "EnhancedRowHeaderRenderer15"
        EnhancedRowHeaderRenderer15.TextRotationAngle = 0R
        '
        'lbl_Kensu
        '
        Me.lbl_Kensu.Location = New System.Drawing.Point(278, 8)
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
        Me.btn_Reference.TabIndex = 11
        Me.btn_Reference.Text = "参照"
        '
        'spr_AfterInvoiceSevenSO
        '
        Me.spr_AfterInvoiceSevenSO.AccessibleDescription = "spr_AfterInvoiceSevenSO, Sheet1"
        Me.spr_AfterInvoiceSevenSO.AllowUserZoom = False
        Me.spr_AfterInvoiceSevenSO.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_AfterInvoiceSevenSO.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.spr_AfterInvoiceSevenSO.FocusRenderer = DefaultFocusIndicatorRenderer1
        Me.spr_AfterInvoiceSevenSO.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_AfterInvoiceSevenSO.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr_AfterInvoiceSevenSO.Location = New System.Drawing.Point(7, 28)
        Me.spr_AfterInvoiceSevenSO.Name = "spr_AfterInvoiceSevenSO"
        NamedStyle1.BackColor = System.Drawing.SystemColors.Control
        NamedStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle1.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle1.Renderer = ColumnHeaderRenderer4
        NamedStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle2.BackColor = System.Drawing.SystemColors.Control
        NamedStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle2.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle2.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle2.Renderer = RowHeaderRenderer4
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
        NamedStyle4.Renderer = EnhancedColumnHeaderRenderer14
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle5.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle5.Renderer = EnhancedColumnHeaderRenderer13
        NamedStyle5.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle6.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle6.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle6.Renderer = EnhancedRowHeaderRenderer7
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
        Me.spr_AfterInvoiceSevenSO.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4, NamedStyle5, NamedStyle6, NamedStyle7, NamedStyle8})
        Me.spr_AfterInvoiceSevenSO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr_AfterInvoiceSevenSO.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.spr_AfterInvoiceSevenSO.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Me.spr_AfterInvoiceSevenSO.SelectionBlockOptions = CType(((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns) _
                    Or FarPoint.Win.Spread.SelectionBlockOptions.Sheet), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.spr_AfterInvoiceSevenSO.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_AfterInvoiceSevenSO_Sheet1})
        Me.spr_AfterInvoiceSevenSO.Size = New System.Drawing.Size(496, 456)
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
        SpreadSkin1.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer
        Me.spr_AfterInvoiceSevenSO.Skin = SpreadSkin1
        Me.spr_AfterInvoiceSevenSO.TabIndex = 10
        Me.spr_AfterInvoiceSevenSO.SetActiveViewport(0, -1, -1)
        '
        'spr_AfterInvoiceSevenSO_Sheet1
        '
        Me.spr_AfterInvoiceSevenSO_Sheet1.Reset()
        Me.spr_AfterInvoiceSevenSO_Sheet1.SheetName = "Sheet1"
        Me.spr_AfterInvoiceSevenSO_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_AfterInvoiceSevenSO_Sheet1.ColumnCount = 5
        Me.spr_AfterInvoiceSevenSO_Sheet1.RowCount = 0
        Me.spr_AfterInvoiceSevenSO_Sheet1.ActiveColumnIndex = -1
        Me.spr_AfterInvoiceSevenSO_Sheet1.ActiveRowIndex = -1
        Me.spr_AfterInvoiceSevenSO_Sheet1.AlternatingRows.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_AfterInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "氏名"
        Me.spr_AfterInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "被保険者No."
        Me.spr_AfterInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "サービスコード"
        Me.spr_AfterInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "単位数"
        Me.spr_AfterInvoiceSevenSO_Sheet1.ColumnHeader.Rows.Get(0).Height = 32.0!
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.Black
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(0).Label = "氏名"
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(0).Locked = False
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(0).Resizable = False
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(0).Width = 220.0!
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.Black
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(1).Label = "被保険者No."
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(1).Locked = False
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(1).Resizable = False
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(1).Width = 85.0!
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.Black
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(2).Label = "サービスコード"
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(2).Locked = False
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(2).Resizable = False
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(2).Width = 70.0!
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(3).Label = "単位数"
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(3).Locked = False
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(3).Resizable = False
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(3).Width = 100.0!
        Me.spr_AfterInvoiceSevenSO_Sheet1.Columns.Get(4).Visible = False
        Me.spr_AfterInvoiceSevenSO_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_AfterInvoiceSevenSO_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.spr_AfterInvoiceSevenSO_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_AfterInvoiceSevenSO_Sheet1.RowHeader.Visible = False
        Me.spr_AfterInvoiceSevenSO_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.spr_AfterInvoiceSevenSO_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.spr_AfterInvoiceSevenSO_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.spr_AfterInvoiceSevenSO_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.spr_AfterInvoiceSevenSO_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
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
        Me.tlb_btn_Delete.ImageIndex = BASICDETAILCNT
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
        Me.ImageList1.Images.SetKeyName(BASICDETAILCNT, "Meu4")
        Me.ImageList1.Images.SetKeyName(15, "Meu5")
        '
        'lbl_AfterUserCount
        '
        Me.lbl_AfterUserCount.Location = New System.Drawing.Point(439, 8)
        Me.lbl_AfterUserCount.Name = "lbl_AfterUserCount"
        Me.lbl_AfterUserCount.Size = New System.Drawing.Size(54, 16)
        Me.lbl_AfterUserCount.TabIndex = 2
        Me.lbl_AfterUserCount.Text = "9999 件"
        Me.lbl_AfterUserCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_BeforeUserCount
        '
        Me.lbl_BeforeUserCount.AutoSize = True
        Me.lbl_BeforeUserCount.Location = New System.Drawing.Point(403, 8)
        Me.lbl_BeforeUserCount.Name = "lbl_BeforeUserCount"
        Me.lbl_BeforeUserCount.Size = New System.Drawing.Size(83, 12)
        Me.lbl_BeforeUserCount.TabIndex = 0
        Me.lbl_BeforeUserCount.Text = "9999／9999 名"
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
        Me.btn_Commit.TabIndex = 9
        Me.btn_Commit.Text = "作成"
        '
        'tab_After
        '
        Me.tab_After.Controls.Add(Me.lbl_AfterUserCount)
        Me.tab_After.Controls.Add(Me.lbl_Kensu)
        Me.tab_After.Controls.Add(Me.btn_Reference)
        Me.tab_After.Controls.Add(Me.spr_AfterInvoiceSevenSO)
        Me.tab_After.Location = New System.Drawing.Point(4, 22)
        Me.tab_After.Name = "tab_After"
        Me.tab_After.Size = New System.Drawing.Size(512, 532)
        Me.tab_After.TabIndex = 1
        Me.tab_After.Text = "作成結果一覧"
        '
        'spr_BeforeInvoiceSevenSO_Sheet1
        '
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Reset()
        Me.spr_BeforeInvoiceSevenSO_Sheet1.SheetName = "Sheet1"
        Me.spr_BeforeInvoiceSevenSO_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_BeforeInvoiceSevenSO_Sheet1.ColumnCount = 7
        Me.spr_BeforeInvoiceSevenSO_Sheet1.RowCount = 0
        Me.spr_BeforeInvoiceSevenSO_Sheet1.ActiveColumnIndex = -1
        Me.spr_BeforeInvoiceSevenSO_Sheet1.ActiveRowIndex = -1
        Me.spr_BeforeInvoiceSevenSO_Sheet1.AlternatingRows.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_BeforeInvoiceSevenSO_Sheet1.ColumnFooter.Columns.Default.Resizable = False
        Me.spr_BeforeInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "　"
        Me.spr_BeforeInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "氏名"
        Me.spr_BeforeInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "被保険者No."
        Me.spr_BeforeInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "要支援" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "状態区分"
        Me.spr_BeforeInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "施設所在" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "保険者番号"
        Me.spr_BeforeInvoiceSevenSO_Sheet1.ColumnHeader.Columns.Default.Resizable = False
        Me.spr_BeforeInvoiceSevenSO_Sheet1.ColumnHeader.Rows.Get(0).Height = 32.0!
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Default.Resizable = False
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(0).CellType = CheckBoxCellType1
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(0).Label = "　"
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(0).Width = 20.0!
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(1).CellType = TextCellType5
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.Black
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(1).Label = "氏名"
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(1).Locked = True
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(1).Width = 160.0!
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(2).CellType = TextCellType6
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.Black
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(2).Label = "被保険者No."
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(2).Locked = True
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(2).Width = 90.0!
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(3).CellType = TextCellType7
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(3).ForeColor = System.Drawing.Color.Black
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(3).Label = "要支援" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "状態区分"
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(3).Locked = True
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(3).Width = 86.0!
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(4).CellType = TextCellType8
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(4).ForeColor = System.Drawing.Color.Black
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(4).Label = "施設所在" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "保険者番号"
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(4).Locked = True
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(4).Width = 87.0!
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(5).Visible = False
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Columns.Get(6).Visible = False
        Me.spr_BeforeInvoiceSevenSO_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_BeforeInvoiceSevenSO_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_BeforeInvoiceSevenSO_Sheet1.RowHeader.Columns.Get(0).Width = 32.0!
        Me.spr_BeforeInvoiceSevenSO_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_BeforeInvoiceSevenSO_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr_BeforeInvoiceSevenSO_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_BeforeInvoiceSevenSO_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_BeforeInvoiceSevenSO_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BeforeInvoiceSevenSO_Sheet1.RowHeader.Rows.Default.Resizable = False
        Me.spr_BeforeInvoiceSevenSO_Sheet1.Rows.Default.Resizable = False
        Me.spr_BeforeInvoiceSevenSO_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.spr_BeforeInvoiceSevenSO_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.None
        Me.spr_BeforeInvoiceSevenSO_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btn_Input
        '
        Me.btn_Input.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Input.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Input.Location = New System.Drawing.Point(330, 498)
        Me.btn_Input.Name = "btn_Input"
        Me.btn_Input.Size = New System.Drawing.Size(80, 25)
        Me.btn_Input.TabIndex = 8
        Me.btn_Input.Text = "詳細設定"
        '
        'tab_Left
        '
        Me.tab_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.tab_Left.Location = New System.Drawing.Point(0, 67)
        Me.tab_Left.Name = "tab_Left"
        Me.tab_Left.NavigatorStyle = New GrapeCity.Win.Containers.NavigatorStyle(System.Drawing.Color.Empty, System.Drawing.Color.Empty, GrapeCity.Win.Containers.VisualStyle.Normal, GrapeCity.Win.Containers.TabNavigatorType.Both, New System.Drawing.Size(0, 0), "", "", "", "")
        Me.tab_Left.Size = New System.Drawing.Size(270, 558)
        Me.tab_Left.SizeMode = GrapeCity.Win.Containers.TabSizeMode.Fixed
        Me.tab_Left.TabIndex = 0
        Me.tab_Left.TabPages.Add(Me.tab_p_Guide)
        Me.tab_Left.TabPages.Add(Me.tab_p_RiyousyaSelect)
        Me.tab_Left.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, Nothing, GrapeCity.Win.Common.TextEffect.None, GrapeCity.Win.Common.TextHAlign.Default, GrapeCity.Win.Common.TextVAlign.Default, GrapeCity.Win.Common.ImageAlign.Default, GrapeCity.Win.Common.TextWrapMode.None, GrapeCity.Win.Common.EllipsisMode.None, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(125, 18))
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
        Me.tab_p_RiyousyaSelect.Controls.Add(Me.grp_List)
        Me.tab_p_RiyousyaSelect.Controls.Add(Me.grp_ServiceMonth)
        Me.tab_p_RiyousyaSelect.Location = New System.Drawing.Point(4, 22)
        Me.tab_p_RiyousyaSelect.Name = "tab_p_RiyousyaSelect"
        Me.tab_p_RiyousyaSelect.Size = New System.Drawing.Size(262, 532)
        Me.tab_p_RiyousyaSelect.TabIndex = 1
        Me.tab_p_RiyousyaSelect.Text = "作成情報"
        '
        'grp_List
        '
        Me.grp_List.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_List.Controls.Add(Me.spr_ConditionInvoiceSevenSO)
        Me.grp_List.Controls.Add(Me.btn_SetServiceCode)
        Me.grp_List.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_List.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_List.Location = New System.Drawing.Point(5, 88)
        Me.grp_List.Name = "grp_List"
        Me.grp_List.Size = New System.Drawing.Size(246, 439)
        Me.grp_List.TabIndex = 10
        Me.grp_List.TabStop = False
        Me.grp_List.Text = "作成条件"
        '
        'spr_ConditionInvoiceSevenSO
        '
        Me.spr_ConditionInvoiceSevenSO.AccessibleDescription = "spr_BeforeInvoiceSeven, Sheet1"
        Me.spr_ConditionInvoiceSevenSO.AllowUserZoom = False
        Me.spr_ConditionInvoiceSevenSO.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_ConditionInvoiceSevenSO.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.spr_ConditionInvoiceSevenSO.FocusRenderer = DefaultFocusIndicatorRenderer2
        Me.spr_ConditionInvoiceSevenSO.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_ConditionInvoiceSevenSO.Location = New System.Drawing.Point(10, 18)
        Me.spr_ConditionInvoiceSevenSO.Name = "spr_ConditionInvoiceSevenSO"
        NamedStyle9.BackColor = System.Drawing.SystemColors.Control
        NamedStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle9.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle9.NoteIndicatorColor = System.Drawing.Color.Red
        ColumnHeaderRenderer10.BackColor = System.Drawing.SystemColors.Control
        ColumnHeaderRenderer10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ColumnHeaderRenderer10.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderRenderer10.Name = ""
        ColumnHeaderRenderer10.RightToLeft = System.Windows.Forms.RightToLeft.No
        ColumnHeaderRenderer10.TextRotationAngle = 0R
        NamedStyle9.Renderer = ColumnHeaderRenderer10
        NamedStyle9.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle10.BackColor = System.Drawing.SystemColors.Control
        NamedStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle10.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle10.NoteIndicatorColor = System.Drawing.Color.Red
        RowHeaderRenderer10.BackColor = System.Drawing.SystemColors.Control
        RowHeaderRenderer10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        RowHeaderRenderer10.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderRenderer10.Name = ""
        RowHeaderRenderer10.RightToLeft = System.Windows.Forms.RightToLeft.No
        RowHeaderRenderer10.TextRotationAngle = 0R
        NamedStyle10.Renderer = RowHeaderRenderer10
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
        EnhancedColumnHeaderRenderer31.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer31.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer31.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer31.Name = ""
        EnhancedColumnHeaderRenderer31.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer31.TextRotationAngle = 0R
        NamedStyle12.Renderer = EnhancedColumnHeaderRenderer31
        NamedStyle12.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle13.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle13.NoteIndicatorColor = System.Drawing.Color.Red
        EnhancedColumnHeaderRenderer32.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer32.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer32.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer32.Name = ""
        EnhancedColumnHeaderRenderer32.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer32.TextRotationAngle = 0R
        NamedStyle13.Renderer = EnhancedColumnHeaderRenderer32
        NamedStyle13.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle14.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle14.NoteIndicatorColor = System.Drawing.Color.Red
        EnhancedRowHeaderRenderer16.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer16.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedRowHeaderRenderer16.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer16.Name = ""
        EnhancedRowHeaderRenderer16.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer16.TextRotationAngle = 0R
        NamedStyle14.Renderer = EnhancedRowHeaderRenderer16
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
        Me.spr_ConditionInvoiceSevenSO.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle9, NamedStyle10, NamedStyle11, NamedStyle12, NamedStyle13, NamedStyle14, NamedStyle15, NamedStyle16})
        Me.spr_ConditionInvoiceSevenSO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr_ConditionInvoiceSevenSO.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.spr_ConditionInvoiceSevenSO.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Me.spr_ConditionInvoiceSevenSO.SelectionBlockOptions = CType(((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns) _
                    Or FarPoint.Win.Spread.SelectionBlockOptions.Sheet), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.spr_ConditionInvoiceSevenSO.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_ConditionInvoiceSevenSO_Sheet1})
        Me.spr_ConditionInvoiceSevenSO.Size = New System.Drawing.Size(228, 378)
        NamedStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle17.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle17.NoteIndicatorColor = System.Drawing.Color.Red
        EnhancedColumnHeaderRenderer33.Name = ""
        EnhancedColumnHeaderRenderer33.TextRotationAngle = 0R
        NamedStyle17.Renderer = EnhancedColumnHeaderRenderer33
        NamedStyle17.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin2.ColumnFooterDefaultStyle = NamedStyle17
        NamedStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle18.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle18.NoteIndicatorColor = System.Drawing.Color.Red
        EnhancedColumnHeaderRenderer34.Name = ""
        EnhancedColumnHeaderRenderer34.TextRotationAngle = 0R
        NamedStyle18.Renderer = EnhancedColumnHeaderRenderer34
        NamedStyle18.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin2.ColumnHeaderDefaultStyle = NamedStyle18
        NamedStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle19.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle19.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle19.Renderer = EnhancedCornerRenderer3
        NamedStyle19.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin2.CornerDefaultStyle = NamedStyle19
        NamedStyle20.BackColor = System.Drawing.SystemColors.Window
        NamedStyle20.CellType = GeneralCellType3
        NamedStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle20.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle20.Renderer = GeneralCellType3
        SpreadSkin2.DefaultStyle = NamedStyle20
        SpreadSkin2.FocusRenderer = DefaultFocusIndicatorRenderer2
        EnhancedInterfaceRenderer2.GrayAreaColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        EnhancedInterfaceRenderer2.ScrollBoxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabLowerActiveColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabLowerNormalColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabUpperActiveColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabUpperNormalColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer2.TabStripBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        SpreadSkin2.InterfaceRenderer = EnhancedInterfaceRenderer2
        SpreadSkin2.Name = "CustomSkin1"
        NamedStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle21.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle21.NoteIndicatorColor = System.Drawing.Color.Red
        EnhancedRowHeaderRenderer17.Name = ""
        EnhancedRowHeaderRenderer17.TextRotationAngle = 0R
        NamedStyle21.Renderer = EnhancedRowHeaderRenderer17
        NamedStyle21.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin2.RowHeaderDefaultStyle = NamedStyle21
        SpreadSkin2.ScrollBarRenderer = EnhancedScrollBarRenderer2
        SpreadSkin2.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer
        Me.spr_ConditionInvoiceSevenSO.Skin = SpreadSkin2
        Me.spr_ConditionInvoiceSevenSO.TabIndex = 5
        '
        'spr_ConditionInvoiceSevenSO_Sheet1
        '
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Reset()
        Me.spr_ConditionInvoiceSevenSO_Sheet1.SheetName = "Sheet1"
        Me.spr_ConditionInvoiceSevenSO_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_ConditionInvoiceSevenSO_Sheet1.ColumnCount = 5
        Me.spr_ConditionInvoiceSevenSO_Sheet1.RowCount = 0
        Me.spr_ConditionInvoiceSevenSO_Sheet1.ActiveColumnIndex = -1
        Me.spr_ConditionInvoiceSevenSO_Sheet1.ActiveRowIndex = -1
        Me.spr_ConditionInvoiceSevenSO_Sheet1.AlternatingRows.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_ConditionInvoiceSevenSO_Sheet1.ColumnFooter.Columns.Default.Resizable = False
        Me.spr_ConditionInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "　"
        Me.spr_ConditionInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "ｺｰﾄﾞ"
        Me.spr_ConditionInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_ConditionInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "    サービス名称"
        Me.spr_ConditionInvoiceSevenSO_Sheet1.ColumnHeader.Columns.Default.Resizable = False
        Me.spr_ConditionInvoiceSevenSO_Sheet1.ColumnHeader.Rows.Get(0).Height = 32.0!
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Default.Resizable = False
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(0).CellType = CheckBoxCellType2
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(0).Label = "　"
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(0).Width = 30.0!
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(1).CellType = TextCellType9
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.Black
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(1).Label = "ｺｰﾄﾞ"
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(1).Locked = False
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(1).Width = 50.0!
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(2).CellType = TextCellType10
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.Black
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(2).Label = "    サービス名称"
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(2).Locked = True
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(2).Width = 210.0!
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(3).Visible = False
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Columns.Get(4).Visible = False
        Me.spr_ConditionInvoiceSevenSO_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_ConditionInvoiceSevenSO_Sheet1.RowHeader.Columns.Get(0).Width = 27.0!
        Me.spr_ConditionInvoiceSevenSO_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_ConditionInvoiceSevenSO_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr_ConditionInvoiceSevenSO_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_ConditionInvoiceSevenSO_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_ConditionInvoiceSevenSO_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ConditionInvoiceSevenSO_Sheet1.RowHeader.Rows.Default.Resizable = False
        Me.spr_ConditionInvoiceSevenSO_Sheet1.RowHeader.Visible = False
        Me.spr_ConditionInvoiceSevenSO_Sheet1.Rows.Default.Resizable = False
        Me.spr_ConditionInvoiceSevenSO_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.spr_ConditionInvoiceSevenSO_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.None
        Me.spr_ConditionInvoiceSevenSO_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btn_SetServiceCode
        '
        Me.btn_SetServiceCode.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_SetServiceCode.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_SetServiceCode.Location = New System.Drawing.Point(124, 408)
        Me.btn_SetServiceCode.Name = "btn_SetServiceCode"
        Me.btn_SetServiceCode.Size = New System.Drawing.Size(116, 25)
        Me.btn_SetServiceCode.TabIndex = 6
        Me.btn_SetServiceCode.Text = "サービスコード確定"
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
        DateLiteralDisplayField1.Text = "平成"
        DateEraYearDisplayField1.ShowLeadingZero = True
        DateLiteralDisplayField2.Text = "年"
        DateMonthDisplayField1.ShowLeadingZero = True
        DateLiteralDisplayField3.Text = "月"
        Me.idt_ServiceMonth.DisplayFields.AddRange(New GrapeCity.Win.Editors.Fields.DateDisplayField() {New GrapeCity.Win.Editors.Fields.DateEraDisplayField(), DateEraYearDisplayField1, DateLiteralDisplayField2, DateMonthDisplayField1, DateLiteralDisplayField3})
        Me.idt_ServiceMonth.DropDown.AllowDrop = False
        Me.idt_ServiceMonth.DropDownCalendar.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DateLiteralField1.Text = "平成"
        DateLiteralField2.Text = "年"
        DateLiteralField3.Text = "月"
        Me.idt_ServiceMonth.Fields.AddRange(New GrapeCity.Win.Editors.Fields.DateField() {New GrapeCity.Win.Editors.Fields.DateEraField(), DateEraYearField1, DateLiteralField2, DateMonthField1, DateLiteralField3})
        Me.idt_ServiceMonth.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.idt_ServiceMonth.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.idt_ServiceMonth.HighlightText = GrapeCity.Win.Editors.HighlightText.All
        Me.idt_ServiceMonth.Location = New System.Drawing.Point(75, 16)
        Me.idt_ServiceMonth.Name = "idt_ServiceMonth"
        Me.GcShortcut1.SetShortcuts(Me.idt_ServiceMonth, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {CType(Me.idt_ServiceMonth, Object)}, New String() {"ShortcutClear"}))
        Me.idt_ServiceMonth.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton1})
        Me.idt_ServiceMonth.Size = New System.Drawing.Size(82, 20)
        Me.idt_ServiceMonth.TabIndex = 2
        ValueProcess1.ValueProcessOption = GrapeCity.Win.Editors.ValueProcessOption.PreserveIncompleteValue
        Me.GcDateValidator1.GetValidateActions(Me.idt_ServiceMonth).AddRange(New GrapeCity.Win.Editors.ValidateAction() {ValueProcess1})
        Me.GcDateValidator1.GetValidateItems(Me.idt_ServiceMonth).AddRange(New Object() {InvalidRange1})
        Me.idt_ServiceMonth.Value = New Date(2005, 10, 27, 15, 22, 50, 0)
        '
        'DropDownButton1
        '
        Me.DropDownButton1.Name = "DropDownButton1"
        Me.DropDownButton1.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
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
        Me.SheetView1.Cells.Get(0, 0).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.SheetView1.Cells.Get(0, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.SheetView1.Cells.Get(0, 0).ParseFormatString = "n"
        Me.SheetView1.Cells.Get(0, 0).Value = "1111111111"
        Me.SheetView1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Cells.Get(0, 1).ParseFormatString = "G"
        Me.SheetView1.Cells.Get(0, 1).Value = "介護　太郎様"
        Me.SheetView1.Cells.Get(0, 2).ParseFormatString = "G"
        Me.SheetView1.Cells.Get(0, 2).Value = "43-2040"
        Me.SheetView1.Cells.Get(0, 3).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.SheetView1.Cells.Get(0, 3).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.SheetView1.Cells.Get(0, 3).ParseFormatString = "n"
        Me.SheetView1.Cells.Get(0, 3).Value = "9999"
        Me.SheetView1.Cells.Get(0, 4).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        Me.SheetView1.Cells.Get(0, 4).ParseFormatString = "N"
        Me.SheetView1.Cells.Get(0, 4).Value = "10.99"
        Me.SheetView1.Cells.Get(0, 5).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.SheetView1.Cells.Get(0, 5).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.SheetView1.Cells.Get(0, 5).ParseFormatString = "n"
        Me.SheetView1.Cells.Get(0, 5).Value = "999999"
        Me.SheetView1.Cells.Get(0, 6).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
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
        Me.SheetView1.Columns.Get(0).CellType = TextCellType11
        Me.SheetView1.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Underline)
        Me.SheetView1.Columns.Get(0).ForeColor = System.Drawing.Color.Navy
        Me.SheetView1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView1.Columns.Get(0).Label = "利用者"
        Me.SheetView1.Columns.Get(0).Locked = True
        Me.SheetView1.Columns.Get(0).Resizable = False
        Me.SheetView1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(0).Width = 70.0!
        Me.SheetView1.Columns.Get(1).CellType = TextCellType12
        Me.SheetView1.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Underline)
        Me.SheetView1.Columns.Get(1).ForeColor = System.Drawing.Color.Navy
        Me.SheetView1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView1.Columns.Get(1).Locked = True
        Me.SheetView1.Columns.Get(1).Resizable = False
        Me.SheetView1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(1).Width = 80.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"43-2040"}
        Me.SheetView1.Columns.Get(2).CellType = ComboBoxCellType1
        Me.SheetView1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView1.Columns.Get(2).Label = "サービスコード"
        Me.SheetView1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(2).Width = 70.0!
        Me.SheetView1.Columns.Get(3).CellType = TextCellType13
        Me.SheetView1.Columns.Get(3).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Underline)
        Me.SheetView1.Columns.Get(3).ForeColor = System.Drawing.Color.Navy
        Me.SheetView1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.SheetView1.Columns.Get(3).Label = "単位数"
        Me.SheetView1.Columns.Get(3).Locked = True
        Me.SheetView1.Columns.Get(3).Resizable = False
        Me.SheetView1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(3).Width = 40.0!
        Me.SheetView1.Columns.Get(4).CellType = TextCellType14
        Me.SheetView1.Columns.Get(4).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Underline)
        Me.SheetView1.Columns.Get(4).ForeColor = System.Drawing.Color.Navy
        Me.SheetView1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.SheetView1.Columns.Get(4).Label = "単価"
        Me.SheetView1.Columns.Get(4).Locked = True
        Me.SheetView1.Columns.Get(4).Resizable = False
        Me.SheetView1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(4).Width = 40.0!
        Me.SheetView1.Columns.Get(5).CellType = TextCellType15
        Me.SheetView1.Columns.Get(5).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Underline)
        Me.SheetView1.Columns.Get(5).ForeColor = System.Drawing.Color.Navy
        Me.SheetView1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.SheetView1.Columns.Get(5).Label = "請求額"
        Me.SheetView1.Columns.Get(5).Locked = True
        Me.SheetView1.Columns.Get(5).Resizable = False
        Me.SheetView1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(5).Width = 50.0!
        Me.SheetView1.Columns.Get(6).CellType = TextCellType16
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
        'spr_BeforeInvoiceSevenSO
        '
        Me.spr_BeforeInvoiceSevenSO.AccessibleDescription = "spr_BeforeInvoiceSevenSO, Sheet1"
        Me.spr_BeforeInvoiceSevenSO.AllowUserZoom = False
        Me.spr_BeforeInvoiceSevenSO.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_BeforeInvoiceSevenSO.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.spr_BeforeInvoiceSevenSO.FocusRenderer = DefaultFocusIndicatorRenderer3
        Me.spr_BeforeInvoiceSevenSO.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_BeforeInvoiceSevenSO.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr_BeforeInvoiceSevenSO.Location = New System.Drawing.Point(7, 28)
        Me.spr_BeforeInvoiceSevenSO.Name = "spr_BeforeInvoiceSevenSO"
        NamedStyle22.BackColor = System.Drawing.SystemColors.Control
        NamedStyle22.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle22.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle22.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle22.Renderer = ColumnHeaderRenderer9
        NamedStyle22.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle23.BackColor = System.Drawing.SystemColors.Control
        NamedStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle23.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle23.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle23.Renderer = RowHeaderRenderer9
        NamedStyle23.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle24.BackColor = System.Drawing.SystemColors.Control
        NamedStyle24.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle24.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle24.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle24.Renderer = CornerRenderer3
        NamedStyle24.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle25.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle25.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle25.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle25.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle25.Renderer = EnhancedColumnHeaderRenderer30
        NamedStyle25.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle26.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle26.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle26.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle26.Renderer = EnhancedColumnHeaderRenderer29
        NamedStyle26.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle27.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle27.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle27.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle27.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle27.Renderer = EnhancedRowHeaderRenderer15
        NamedStyle27.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle28.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle28.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle28.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle28.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle28.Renderer = EnhancedCornerRenderer4
        NamedStyle28.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle29.BackColor = System.Drawing.SystemColors.Window
        NamedStyle29.CellType = GeneralCellType4
        NamedStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle29.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle29.Renderer = GeneralCellType4
        Me.spr_BeforeInvoiceSevenSO.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle22, NamedStyle23, NamedStyle24, NamedStyle25, NamedStyle26, NamedStyle27, NamedStyle28, NamedStyle29})
        Me.spr_BeforeInvoiceSevenSO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr_BeforeInvoiceSevenSO.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.spr_BeforeInvoiceSevenSO.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Me.spr_BeforeInvoiceSevenSO.SelectionBlockOptions = CType(((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns) _
                    Or FarPoint.Win.Spread.SelectionBlockOptions.Sheet), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.spr_BeforeInvoiceSevenSO.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_BeforeInvoiceSevenSO_Sheet1})
        Me.spr_BeforeInvoiceSevenSO.Size = New System.Drawing.Size(496, 456)
        SpreadSkin3.ColumnFooterDefaultStyle = NamedStyle26
        SpreadSkin3.ColumnHeaderDefaultStyle = NamedStyle25
        SpreadSkin3.CornerDefaultStyle = NamedStyle28
        SpreadSkin3.DefaultStyle = NamedStyle29
        SpreadSkin3.FocusRenderer = DefaultFocusIndicatorRenderer3
        EnhancedInterfaceRenderer3.GrayAreaColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        EnhancedInterfaceRenderer3.ScrollBoxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        EnhancedInterfaceRenderer3.SheetTabLowerActiveColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer3.SheetTabLowerNormalColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer3.SheetTabUpperActiveColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer3.SheetTabUpperNormalColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer3.TabStripBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        SpreadSkin3.InterfaceRenderer = EnhancedInterfaceRenderer3
        SpreadSkin3.Name = "CustomSkin1"
        SpreadSkin3.RowHeaderDefaultStyle = NamedStyle27
        SpreadSkin3.ScrollBarRenderer = EnhancedScrollBarRenderer3
        SpreadSkin3.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer
        Me.spr_BeforeInvoiceSevenSO.Skin = SpreadSkin3
        Me.spr_BeforeInvoiceSevenSO.TabIndex = 7
        '
        'tab_Before
        '
        Me.tab_Before.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.tab_Before.Controls.Add(Me.lbl_BeforeUserCount)
        Me.tab_Before.Controls.Add(Me.lbl_Ninzu)
        Me.tab_Before.Controls.Add(Me.btn_Commit)
        Me.tab_Before.Controls.Add(Me.btn_Input)
        Me.tab_Before.Controls.Add(Me.spr_BeforeInvoiceSevenSO)
        Me.tab_Before.Location = New System.Drawing.Point(4, 22)
        Me.tab_Before.Name = "tab_Before"
        Me.tab_Before.Size = New System.Drawing.Size(512, 532)
        Me.tab_Before.TabIndex = 0
        Me.tab_Before.Text = "作成対象一覧"
        '
        'tab_InvoiceSevenSO
        '
        Me.tab_InvoiceSevenSO.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.tab_InvoiceSevenSO.Cursor = System.Windows.Forms.Cursors.Default
        Me.tab_InvoiceSevenSO.Location = New System.Drawing.Point(282, 67)
        Me.tab_InvoiceSevenSO.Name = "tab_InvoiceSevenSO"
        Me.tab_InvoiceSevenSO.Size = New System.Drawing.Size(520, 558)
        Me.tab_InvoiceSevenSO.SizeMode = GrapeCity.Win.Containers.TabSizeMode.Fixed
        Me.tab_InvoiceSevenSO.TabIndex = DETAILCNT
        Me.tab_InvoiceSevenSO.TabPages.Add(Me.tab_Before)
        Me.tab_InvoiceSevenSO.TabPages.Add(Me.tab_After)
        Me.tab_InvoiceSevenSO.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, Nothing, GrapeCity.Win.Common.TextEffect.None, GrapeCity.Win.Common.TextHAlign.Default, GrapeCity.Win.Common.TextVAlign.Default, GrapeCity.Win.Common.ImageAlign.Default, GrapeCity.Win.Common.TextWrapMode.None, GrapeCity.Win.Common.EllipsisMode.None, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(250, 18))
        Me.tab_InvoiceSevenSO.TransparentBackground = True
        '
        'InvoiceSevenSOUserListControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.Controls.Add(Me.tlb_Menu)
        Me.Controls.Add(Me.tab_Left)
        Me.Controls.Add(Me.tab_InvoiceSevenSO)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Location = New System.Drawing.Point(105, 0)
        Me.Name = "InvoiceSevenSOUserListControl"
        Me.Size = New System.Drawing.Size(814, 628)
        CType(Me.spr_AfterInvoiceSevenSO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_AfterInvoiceSevenSO_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_After.ResumeLayout(False)
        CType(Me.spr_BeforeInvoiceSevenSO_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tab_Left, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_Left.ResumeLayout(False)
        Me.tab_p_Guide.ResumeLayout(False)
        CType(Me.WebBrowser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_p_RiyousyaSelect.ResumeLayout(False)
        Me.grp_List.ResumeLayout(False)
        CType(Me.spr_ConditionInvoiceSevenSO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_ConditionInvoiceSevenSO_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_ServiceMonth.ResumeLayout(False)
        CType(Me.idt_ServiceMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_BeforeInvoiceSevenSO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_Before.ResumeLayout(False)
        Me.tab_Before.PerformLayout()
        CType(Me.tab_InvoiceSevenSO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_InvoiceSevenSO.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
End Namespace
