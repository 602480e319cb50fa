Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InvoiceSevenSOHistoryForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ColumnHeaderRenderer3 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer()
        Dim RowHeaderRenderer3 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer()
        Dim DefaultFocusIndicatorRenderer1 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer()
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("HeaderDefault")
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderDefault")
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerDefault")
        Dim CornerRenderer1 As FarPoint.Win.Spread.CellType.CornerRenderer = New FarPoint.Win.Spread.CellType.CornerRenderer()
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType3 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim SpreadSkin1 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin()
        Dim NamedStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle10 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer4 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle11 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer2 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle12 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType4 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim EnhancedInterfaceRenderer2 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer()
        Dim NamedStyle13 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.rdo_UnTransmission = New System.Windows.Forms.RadioButton()
        Me.grp_Taisyo = New System.Windows.Forms.GroupBox()
        Me.rdo_Transmission = New System.Windows.Forms.RadioButton()
        Me.lbl_TeikyoNengetsu = New System.Windows.Forms.Label()
        Me.btn_Select = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.spr_HistoryList = New FarPoint.Win.Spread.FpSpread()
        Me.spr_HistoryList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grp_SakuseiJokyo = New System.Windows.Forms.GroupBox()
        Me.lbl_ServiceMonth = New System.Windows.Forms.Label()
        Me.grp_Taisyo.SuspendLayout()
        CType(Me.spr_HistoryList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_HistoryList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_SakuseiJokyo.SuspendLayout()
        Me.SuspendLayout()
        '
        'ColumnHeaderRenderer3
        '
        CType(ColumnHeaderRenderer3, Control).Name = "ColumnHeaderRenderer1"
        CType(ColumnHeaderRenderer3, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer3
        '
        CType(RowHeaderRenderer3, Control).Name = "RowHeaderRenderer1"
        CType(RowHeaderRenderer3, FarPoint.Win.FpButton).TextRotationAngle = 0.0R
        '
        'rdo_UnTransmission
        '
        Me.rdo_UnTransmission.Checked = True
        Me.rdo_UnTransmission.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdo_UnTransmission.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdo_UnTransmission.Location = New System.Drawing.Point(66, 16)
        Me.rdo_UnTransmission.Name = "rdo_UnTransmission"
        Me.rdo_UnTransmission.Size = New System.Drawing.Size(94, 20)
        Me.rdo_UnTransmission.TabIndex = 0
        Me.rdo_UnTransmission.TabStop = True
        Me.rdo_UnTransmission.Text = "明細書作成済"
        '
        'grp_Taisyo
        '
        Me.grp_Taisyo.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_Taisyo.Controls.Add(Me.rdo_UnTransmission)
        Me.grp_Taisyo.Controls.Add(Me.rdo_Transmission)
        Me.grp_Taisyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_Taisyo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Taisyo.Location = New System.Drawing.Point(12, 8)
        Me.grp_Taisyo.Name = "grp_Taisyo"
        Me.grp_Taisyo.Size = New System.Drawing.Size(350, 44)
        Me.grp_Taisyo.TabIndex = 4
        Me.grp_Taisyo.TabStop = False
        Me.grp_Taisyo.Text = "選択対象"
        '
        'rdo_Transmission
        '
        Me.rdo_Transmission.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdo_Transmission.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdo_Transmission.Location = New System.Drawing.Point(200, 16)
        Me.rdo_Transmission.Name = "rdo_Transmission"
        Me.rdo_Transmission.Size = New System.Drawing.Size(134, 20)
        Me.rdo_Transmission.TabIndex = 1
        Me.rdo_Transmission.Text = "送付ファイル作成済"
        '
        'lbl_TeikyoNengetsu
        '
        Me.lbl_TeikyoNengetsu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_TeikyoNengetsu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TeikyoNengetsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_TeikyoNengetsu.ForeColor = System.Drawing.Color.Blue
        Me.lbl_TeikyoNengetsu.Location = New System.Drawing.Point(18, 18)
        Me.lbl_TeikyoNengetsu.Name = "lbl_TeikyoNengetsu"
        Me.lbl_TeikyoNengetsu.Size = New System.Drawing.Size(82, 20)
        Me.lbl_TeikyoNengetsu.TabIndex = 0
        Me.lbl_TeikyoNengetsu.Text = "提供年月"
        Me.lbl_TeikyoNengetsu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Select
        '
        Me.btn_Select.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Select.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Select.Location = New System.Drawing.Point(198, 206)
        Me.btn_Select.Name = "btn_Select"
        Me.btn_Select.Size = New System.Drawing.Size(80, 25)
        Me.btn_Select.TabIndex = 6
        Me.btn_Select.Text = "選択"
        Me.btn_Select.UseVisualStyleBackColor = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Cancel.Location = New System.Drawing.Point(286, 206)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(80, 25)
        Me.btn_Cancel.TabIndex = 7
        Me.btn_Cancel.Text = "キャンセル"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'spr_HistoryList
        '
        Me.spr_HistoryList.AccessibleDescription = "spr_HistoryList, Sheet1, Row 0, Column 0, "
        Me.spr_HistoryList.AllowUserZoom = False
        Me.spr_HistoryList.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_HistoryList.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.spr_HistoryList.FocusRenderer = DefaultFocusIndicatorRenderer1
        Me.spr_HistoryList.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_HistoryList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr_HistoryList.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.spr_HistoryList.Location = New System.Drawing.Point(18, 50)
        CType(Me.spr_HistoryList, Control).Name = "spr_HistoryList"
        NamedStyle5.BackColor = System.Drawing.SystemColors.Control
        NamedStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle5.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle5.Renderer = ColumnHeaderRenderer3
        NamedStyle5.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle6.BackColor = System.Drawing.SystemColors.Control
        NamedStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle6.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle6.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle6.Renderer = RowHeaderRenderer3
        NamedStyle6.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle7.BackColor = System.Drawing.SystemColors.Control
        NamedStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle7.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle7.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle7.Renderer = CornerRenderer1
        NamedStyle7.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle8.BackColor = System.Drawing.SystemColors.Window
        NamedStyle8.CellType = GeneralCellType3
        NamedStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle8.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle8.Renderer = GeneralCellType3
        Me.spr_HistoryList.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle5, NamedStyle6, NamedStyle7, NamedStyle8})
        Me.spr_HistoryList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr_HistoryList.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.spr_HistoryList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_HistoryList_Sheet1})
        Me.spr_HistoryList.Size = New System.Drawing.Size(316, 84)
        NamedStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle9.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle9.NoteIndicatorColor = System.Drawing.Color.Red
        CType(EnhancedColumnHeaderRenderer3, Control).Name = ""
        CType(EnhancedColumnHeaderRenderer3, FarPoint.Win.FpButton).TextRotationAngle = 0
        NamedStyle9.Renderer = EnhancedColumnHeaderRenderer3
        NamedStyle9.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin1.ColumnFooterDefaultStyle = NamedStyle9
        NamedStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle10.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle10.NoteIndicatorColor = System.Drawing.Color.Red
        CType(EnhancedColumnHeaderRenderer4, Control).Name = ""
        CType(EnhancedColumnHeaderRenderer4, FarPoint.Win.FpButton).TextRotationAngle = 0
        NamedStyle10.Renderer = EnhancedColumnHeaderRenderer4
        NamedStyle10.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin1.ColumnHeaderDefaultStyle = NamedStyle10
        NamedStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle11.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle11.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle11.Renderer = EnhancedCornerRenderer2
        NamedStyle11.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin1.CornerDefaultStyle = NamedStyle11
        NamedStyle12.BackColor = System.Drawing.SystemColors.Window
        NamedStyle12.CellType = GeneralCellType4
        NamedStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle12.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle12.Renderer = GeneralCellType4
        SpreadSkin1.DefaultStyle = NamedStyle12
        SpreadSkin1.FocusRenderer = DefaultFocusIndicatorRenderer1
        EnhancedInterfaceRenderer2.GrayAreaColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        EnhancedInterfaceRenderer2.ScrollBoxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabLowerActiveColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabLowerNormalColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabUpperActiveColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabUpperNormalColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer2.TabStripBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        SpreadSkin1.InterfaceRenderer = EnhancedInterfaceRenderer2
        SpreadSkin1.Name = "CustomSkin1"
        NamedStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle13.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle13.NoteIndicatorColor = System.Drawing.Color.Red
        CType(EnhancedRowHeaderRenderer2, Control).Name = ""
        CType(EnhancedRowHeaderRenderer2, FarPoint.Win.FpButton).TextRotationAngle = 0
        NamedStyle13.Renderer = EnhancedRowHeaderRenderer2
        NamedStyle13.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin1.RowHeaderDefaultStyle = NamedStyle13
        SpreadSkin1.ScrollBarRenderer = EnhancedScrollBarRenderer2
        SpreadSkin1.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer()
        Me.spr_HistoryList.Skin = SpreadSkin1
        Me.spr_HistoryList.TabIndex = 2
        Me.spr_HistoryList.SetActiveViewport(0, -1, -1)
        '
        'spr_HistoryList_Sheet1
        '
        Me.spr_HistoryList_Sheet1.Reset()
        Me.spr_HistoryList_Sheet1.SheetName = "Sheet1"
        '  formula related properties
        Me.spr_HistoryList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_HistoryList_Sheet1.ColumnCount = 3
        Me.spr_HistoryList_Sheet1.RowCount = 0
        Me.spr_HistoryList_Sheet1.ActiveColumnIndex = -1
        Me.spr_HistoryList_Sheet1.ActiveRowIndex = -1
        Me.spr_HistoryList_Sheet1.AlternatingRows.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_HistoryList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "請求年月"
        Me.spr_HistoryList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "完了日時"
        Me.spr_HistoryList_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.spr_HistoryList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HistoryList_Sheet1.Columns.Get(0).Label = "請求年月"
        Me.spr_HistoryList_Sheet1.Columns.Get(0).Resizable = False
        Me.spr_HistoryList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HistoryList_Sheet1.Columns.Get(0).Width = 100.0!
        Me.spr_HistoryList_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.spr_HistoryList_Sheet1.Columns.Get(1).ForeColor = System.Drawing.SystemColors.WindowText
        Me.spr_HistoryList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HistoryList_Sheet1.Columns.Get(1).Label = "完了日時"
        Me.spr_HistoryList_Sheet1.Columns.Get(1).Resizable = False
        Me.spr_HistoryList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HistoryList_Sheet1.Columns.Get(1).Width = 195.0!
        Me.spr_HistoryList_Sheet1.Columns.Get(2).Visible = False
        Me.spr_HistoryList_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.spr_HistoryList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_HistoryList_Sheet1.RowHeader.Visible = False
        Me.spr_HistoryList_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.spr_HistoryList_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.spr_HistoryList_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.spr_HistoryList_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        '  formula related properties
        Me.spr_HistoryList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grp_SakuseiJokyo
        '
        Me.grp_SakuseiJokyo.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_SakuseiJokyo.Controls.Add(Me.spr_HistoryList)
        Me.grp_SakuseiJokyo.Controls.Add(Me.lbl_ServiceMonth)
        Me.grp_SakuseiJokyo.Controls.Add(Me.lbl_TeikyoNengetsu)
        Me.grp_SakuseiJokyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_SakuseiJokyo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_SakuseiJokyo.Location = New System.Drawing.Point(12, 54)
        Me.grp_SakuseiJokyo.Name = "grp_SakuseiJokyo"
        Me.grp_SakuseiJokyo.Size = New System.Drawing.Size(350, 144)
        Me.grp_SakuseiJokyo.TabIndex = 5
        Me.grp_SakuseiJokyo.TabStop = False
        Me.grp_SakuseiJokyo.Text = "作成状況"
        '
        'lbl_ServiceMonth
        '
        Me.lbl_ServiceMonth.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_ServiceMonth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ServiceMonth.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_ServiceMonth.ForeColor = System.Drawing.Color.Black
        Me.lbl_ServiceMonth.Location = New System.Drawing.Point(102, 18)
        Me.lbl_ServiceMonth.Name = "lbl_ServiceMonth"
        Me.lbl_ServiceMonth.Size = New System.Drawing.Size(84, 20)
        Me.lbl_ServiceMonth.TabIndex = 1
        Me.lbl_ServiceMonth.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InvoiceSevenSOHistoryForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(378, 238)
        Me.ControlBox = False
        Me.Controls.Add(Me.grp_Taisyo)
        Me.Controls.Add(Me.btn_Select)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.grp_SakuseiJokyo)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InvoiceSevenHistoryForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "選択"
        Me.grp_Taisyo.ResumeLayout(False)
        CType(Me.spr_HistoryList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_HistoryList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_SakuseiJokyo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rdo_UnTransmission As System.Windows.Forms.RadioButton
    Friend WithEvents grp_Taisyo As System.Windows.Forms.GroupBox
    Friend WithEvents rdo_Transmission As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_TeikyoNengetsu As System.Windows.Forms.Label
    Friend WithEvents btn_Select As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents spr_HistoryList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_HistoryList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grp_SakuseiJokyo As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_ServiceMonth As System.Windows.Forms.Label

End Class
End Namespace
