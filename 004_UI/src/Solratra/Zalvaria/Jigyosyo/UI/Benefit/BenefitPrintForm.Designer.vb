Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BenefitPrintForm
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ColumnHeaderRenderer1 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer1 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim DefaultFocusIndicatorRenderer1 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer
        Dim HeaderDefaultStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("HeaderDefault")
        Dim RowHeaderDefaultStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderDefault")
        Dim CornerDefaultStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerDefault")
        Dim CornerRenderer1 As FarPoint.Win.Spread.CellType.CornerRenderer = New FarPoint.Win.Spread.CellType.CornerRenderer
        Dim DataAreaDefaultStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim CustomSkin1 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin
        Dim ColumnFooterDefaultStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim ColumnHeaderDefaultStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim CornerDefaultStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer1 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer
        Dim DefaultStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim EnhancedInterfaceRenderer1 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer
        Dim RowHeaderDefaultStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim ScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.lbl_DummeyName = New System.Windows.Forms.Label
        Me.spr_HistoryList = New FarPoint.Win.Spread.FpSpread
        Me.spr_HistoryList_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.lbl_Nengetsu = New System.Windows.Forms.Label
        Me.rdo_UnTransmission = New System.Windows.Forms.RadioButton
        Me.grp_Taisyo = New System.Windows.Forms.GroupBox
        Me.rdo_Transmission = New System.Windows.Forms.RadioButton
        Me.btn_Open = New System.Windows.Forms.Button
        Me.lbl_Name = New System.Windows.Forms.Label
        Me.lbl_TeikyoNengetsu = New System.Windows.Forms.Label
        Me.grp_SakuseiJokyo = New System.Windows.Forms.GroupBox
        Me.lbl_HHNo = New System.Windows.Forms.Label
        Me.lbl_hed_Name = New System.Windows.Forms.Label
        Me.lbl_HHNum = New System.Windows.Forms.Label
        Me.btn_Select = New System.Windows.Forms.Button
        Me.btn_Cancel = New System.Windows.Forms.Button
        CType(Me.spr_HistoryList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_HistoryList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Taisyo.SuspendLayout()
        Me.grp_SakuseiJokyo.SuspendLayout()
        Me.SuspendLayout()
        '
        'ColumnHeaderRenderer1
        '
        ColumnHeaderRenderer1.Name = "ColumnHeaderRenderer1"
        ColumnHeaderRenderer1.TextRotationAngle = 0.0R
        '
        'RowHeaderRenderer1
        '
        RowHeaderRenderer1.Name = "RowHeaderRenderer1"
        RowHeaderRenderer1.TextRotationAngle = 0.0R
        '
        'lbl_DummeyName
        '
        Me.lbl_DummeyName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_DummeyName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_DummeyName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_DummeyName.ForeColor = System.Drawing.Color.Black
        Me.lbl_DummeyName.Location = New System.Drawing.Point(100, 64)
        Me.lbl_DummeyName.Name = "lbl_DummeyName"
        Me.lbl_DummeyName.Size = New System.Drawing.Size(232, 20)
        Me.lbl_DummeyName.TabIndex = 5
        Me.lbl_DummeyName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.spr_HistoryList.Location = New System.Drawing.Point(16, 92)
        Me.spr_HistoryList.Name = "spr_HistoryList"
        HeaderDefaultStyle1.BackColor = System.Drawing.SystemColors.Control
        HeaderDefaultStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        HeaderDefaultStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        HeaderDefaultStyle1.NoteIndicatorColor = System.Drawing.Color.Red
        HeaderDefaultStyle1.Renderer = ColumnHeaderRenderer1
        HeaderDefaultStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        RowHeaderDefaultStyle1.BackColor = System.Drawing.SystemColors.Control
        RowHeaderDefaultStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderDefaultStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        RowHeaderDefaultStyle1.NoteIndicatorColor = System.Drawing.Color.Red
        RowHeaderDefaultStyle1.Renderer = RowHeaderRenderer1
        RowHeaderDefaultStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CornerDefaultStyle1.BackColor = System.Drawing.SystemColors.Control
        CornerDefaultStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        CornerDefaultStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        CornerDefaultStyle1.NoteIndicatorColor = System.Drawing.Color.Red
        CornerDefaultStyle1.Renderer = CornerRenderer1
        CornerDefaultStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        DataAreaDefaultStyle1.BackColor = System.Drawing.SystemColors.Window
        DataAreaDefaultStyle1.CellType = GeneralCellType1
        DataAreaDefaultStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataAreaDefaultStyle1.NoteIndicatorColor = System.Drawing.Color.Red
        DataAreaDefaultStyle1.Renderer = GeneralCellType1
        Me.spr_HistoryList.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {HeaderDefaultStyle1, RowHeaderDefaultStyle1, CornerDefaultStyle1, DataAreaDefaultStyle1})
        Me.spr_HistoryList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr_HistoryList.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.spr_HistoryList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_HistoryList_Sheet1})
        Me.spr_HistoryList.Size = New System.Drawing.Size(222, 90)
        ColumnFooterDefaultStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        ColumnFooterDefaultStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnFooterDefaultStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        ColumnFooterDefaultStyle1.NoteIndicatorColor = System.Drawing.Color.Red
        EnhancedColumnHeaderRenderer1.Name = ""
        EnhancedColumnHeaderRenderer1.TextRotationAngle = 0.0R
        ColumnFooterDefaultStyle1.Renderer = EnhancedColumnHeaderRenderer1
        ColumnFooterDefaultStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CustomSkin1.ColumnFooterDefaultStyle = ColumnFooterDefaultStyle1
        ColumnHeaderDefaultStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        ColumnHeaderDefaultStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderDefaultStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        ColumnHeaderDefaultStyle1.NoteIndicatorColor = System.Drawing.Color.Red
        EnhancedColumnHeaderRenderer2.Name = ""
        EnhancedColumnHeaderRenderer2.TextRotationAngle = 0.0R
        ColumnHeaderDefaultStyle1.Renderer = EnhancedColumnHeaderRenderer2
        ColumnHeaderDefaultStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CustomSkin1.ColumnHeaderDefaultStyle = ColumnHeaderDefaultStyle1
        CornerDefaultStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        CornerDefaultStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        CornerDefaultStyle2.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        CornerDefaultStyle2.NoteIndicatorColor = System.Drawing.Color.Red
        CornerDefaultStyle2.Renderer = EnhancedCornerRenderer1
        CornerDefaultStyle2.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CustomSkin1.CornerDefaultStyle = CornerDefaultStyle2
        DefaultStyle1.BackColor = System.Drawing.SystemColors.Window
        DefaultStyle1.CellType = GeneralCellType2
        DefaultStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DefaultStyle1.NoteIndicatorColor = System.Drawing.Color.Red
        DefaultStyle1.Renderer = GeneralCellType2
        CustomSkin1.DefaultStyle = DefaultStyle1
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
        RowHeaderDefaultStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        RowHeaderDefaultStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderDefaultStyle2.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        RowHeaderDefaultStyle2.NoteIndicatorColor = System.Drawing.Color.Red
        EnhancedRowHeaderRenderer1.Name = ""
        EnhancedRowHeaderRenderer1.TextRotationAngle = 0.0R
        RowHeaderDefaultStyle2.Renderer = EnhancedRowHeaderRenderer1
        RowHeaderDefaultStyle2.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CustomSkin1.RowHeaderDefaultStyle = RowHeaderDefaultStyle2
        CustomSkin1.ScrollBarRenderer = ScrollBarRenderer1
        CustomSkin1.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer
        Me.spr_HistoryList.Skin = CustomSkin1
        Me.spr_HistoryList.TabIndex = 7
        Me.spr_HistoryList.SetActiveViewport(0, -1, -1)
        '
        'spr_HistoryList_Sheet1
        '
        Me.spr_HistoryList_Sheet1.Reset()
        Me.spr_HistoryList_Sheet1.SheetName = "Sheet1"
        Me.spr_HistoryList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_HistoryList_Sheet1.ColumnCount = 3
        Me.spr_HistoryList_Sheet1.RowCount = 0
        Me.spr_HistoryList_Sheet1.ActiveColumnIndex = -1
        Me.spr_HistoryList_Sheet1.ActiveRowIndex = -1
        Me.spr_HistoryList_Sheet1.AlternatingRows.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_HistoryList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "請求年月"
        Me.spr_HistoryList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "情報区分"
        Me.spr_HistoryList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HistoryList_Sheet1.Columns.Get(0).Label = "請求年月"
        Me.spr_HistoryList_Sheet1.Columns.Get(0).Resizable = False
        Me.spr_HistoryList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HistoryList_Sheet1.Columns.Get(0).Width = 100.0!
        Me.spr_HistoryList_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.spr_HistoryList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HistoryList_Sheet1.Columns.Get(1).Label = "情報区分"
        Me.spr_HistoryList_Sheet1.Columns.Get(1).Resizable = False
        Me.spr_HistoryList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HistoryList_Sheet1.Columns.Get(1).Width = 100.0!
        Me.spr_HistoryList_Sheet1.Columns.Get(2).Visible = False
        Me.spr_HistoryList_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.spr_HistoryList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_HistoryList_Sheet1.RowHeader.Visible = False
        Me.spr_HistoryList_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.spr_HistoryList_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.spr_HistoryList_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.spr_HistoryList_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.spr_HistoryList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lbl_Nengetsu
        '
        Me.lbl_Nengetsu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_Nengetsu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Nengetsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Nengetsu.ForeColor = System.Drawing.Color.Black
        Me.lbl_Nengetsu.Location = New System.Drawing.Point(100, 20)
        Me.lbl_Nengetsu.Name = "lbl_Nengetsu"
        Me.lbl_Nengetsu.Size = New System.Drawing.Size(84, 20)
        Me.lbl_Nengetsu.TabIndex = 1
        Me.lbl_Nengetsu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdo_UnTransmission
        '
        Me.rdo_UnTransmission.Checked = True
        Me.rdo_UnTransmission.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdo_UnTransmission.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdo_UnTransmission.Location = New System.Drawing.Point(66, 16)
        Me.rdo_UnTransmission.Name = "rdo_UnTransmission"
        Me.rdo_UnTransmission.Size = New System.Drawing.Size(120, 20)
        Me.rdo_UnTransmission.TabIndex = 0
        Me.rdo_UnTransmission.TabStop = True
        Me.rdo_UnTransmission.Text = "給付管理票作成済"
        '
        'grp_Taisyo
        '
        Me.grp_Taisyo.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_Taisyo.Controls.Add(Me.rdo_UnTransmission)
        Me.grp_Taisyo.Controls.Add(Me.rdo_Transmission)
        Me.grp_Taisyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_Taisyo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Taisyo.Location = New System.Drawing.Point(12, 4)
        Me.grp_Taisyo.Name = "grp_Taisyo"
        Me.grp_Taisyo.Size = New System.Drawing.Size(350, 44)
        Me.grp_Taisyo.TabIndex = 6
        Me.grp_Taisyo.TabStop = False
        Me.grp_Taisyo.Text = "選択/印刷対象"
        '
        'rdo_Transmission
        '
        Me.rdo_Transmission.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdo_Transmission.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdo_Transmission.Location = New System.Drawing.Point(202, 16)
        Me.rdo_Transmission.Name = "rdo_Transmission"
        Me.rdo_Transmission.Size = New System.Drawing.Size(140, 20)
        Me.rdo_Transmission.TabIndex = 1
        Me.rdo_Transmission.Text = "送付ファイル作成済"
        '
        'btn_Open
        '
        Me.btn_Open.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Open.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Open.Location = New System.Drawing.Point(113, 256)
        Me.btn_Open.Name = "btn_Open"
        Me.btn_Open.Size = New System.Drawing.Size(80, 25)
        Me.btn_Open.TabIndex = 9
        Me.btn_Open.Text = "開く"
        Me.btn_Open.UseVisualStyleBackColor = False
        Me.btn_Open.Visible = False
        '
        'lbl_Name
        '
        Me.lbl_Name.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_Name.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Name.ForeColor = System.Drawing.Color.Black
        Me.lbl_Name.Location = New System.Drawing.Point(101, 67)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(230, 15)
        Me.lbl_Name.TabIndex = 6
        Me.lbl_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_TeikyoNengetsu
        '
        Me.lbl_TeikyoNengetsu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_TeikyoNengetsu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TeikyoNengetsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_TeikyoNengetsu.ForeColor = System.Drawing.Color.Blue
        Me.lbl_TeikyoNengetsu.Location = New System.Drawing.Point(16, 20)
        Me.lbl_TeikyoNengetsu.Name = "lbl_TeikyoNengetsu"
        Me.lbl_TeikyoNengetsu.Size = New System.Drawing.Size(82, 20)
        Me.lbl_TeikyoNengetsu.TabIndex = 0
        Me.lbl_TeikyoNengetsu.Text = "提供年月"
        Me.lbl_TeikyoNengetsu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grp_SakuseiJokyo
        '
        Me.grp_SakuseiJokyo.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_SakuseiJokyo.Controls.Add(Me.lbl_Name)
        Me.grp_SakuseiJokyo.Controls.Add(Me.lbl_DummeyName)
        Me.grp_SakuseiJokyo.Controls.Add(Me.spr_HistoryList)
        Me.grp_SakuseiJokyo.Controls.Add(Me.lbl_Nengetsu)
        Me.grp_SakuseiJokyo.Controls.Add(Me.lbl_TeikyoNengetsu)
        Me.grp_SakuseiJokyo.Controls.Add(Me.lbl_HHNo)
        Me.grp_SakuseiJokyo.Controls.Add(Me.lbl_hed_Name)
        Me.grp_SakuseiJokyo.Controls.Add(Me.lbl_HHNum)
        Me.grp_SakuseiJokyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_SakuseiJokyo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_SakuseiJokyo.Location = New System.Drawing.Point(12, 54)
        Me.grp_SakuseiJokyo.Name = "grp_SakuseiJokyo"
        Me.grp_SakuseiJokyo.Size = New System.Drawing.Size(350, 194)
        Me.grp_SakuseiJokyo.TabIndex = 7
        Me.grp_SakuseiJokyo.TabStop = False
        Me.grp_SakuseiJokyo.Text = "作成状況"
        '
        'lbl_HHNo
        '
        Me.lbl_HHNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_HHNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HHNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_HHNo.ForeColor = System.Drawing.Color.Blue
        Me.lbl_HHNo.Location = New System.Drawing.Point(16, 42)
        Me.lbl_HHNo.Name = "lbl_HHNo"
        Me.lbl_HHNo.Size = New System.Drawing.Size(82, 20)
        Me.lbl_HHNo.TabIndex = 2
        Me.lbl_HHNo.Text = "被保険者番号"
        Me.lbl_HHNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_hed_Name
        '
        Me.lbl_hed_Name.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_hed_Name.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_hed_Name.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_hed_Name.ForeColor = System.Drawing.Color.Blue
        Me.lbl_hed_Name.Location = New System.Drawing.Point(16, 64)
        Me.lbl_hed_Name.Name = "lbl_hed_Name"
        Me.lbl_hed_Name.Size = New System.Drawing.Size(82, 20)
        Me.lbl_hed_Name.TabIndex = 4
        Me.lbl_hed_Name.Text = "氏名"
        Me.lbl_hed_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_HHNum
        '
        Me.lbl_HHNum.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_HHNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HHNum.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_HHNum.ForeColor = System.Drawing.Color.Black
        Me.lbl_HHNum.Location = New System.Drawing.Point(100, 42)
        Me.lbl_HHNum.Name = "lbl_HHNum"
        Me.lbl_HHNum.Size = New System.Drawing.Size(70, 20)
        Me.lbl_HHNum.TabIndex = 3
        Me.lbl_HHNum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_Select
        '
        Me.btn_Select.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Select.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Select.Location = New System.Drawing.Point(199, 256)
        Me.btn_Select.Name = "btn_Select"
        Me.btn_Select.Size = New System.Drawing.Size(80, 25)
        Me.btn_Select.TabIndex = 10
        Me.btn_Select.Text = "参照/印刷"
        Me.btn_Select.UseVisualStyleBackColor = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Cancel.Location = New System.Drawing.Point(286, 256)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(80, 25)
        Me.btn_Cancel.TabIndex = 11
        Me.btn_Cancel.Text = "キャンセル"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'BenefitPrintForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(378, 290)
        Me.ControlBox = False
        Me.Controls.Add(Me.grp_Taisyo)
        Me.Controls.Add(Me.btn_Open)
        Me.Controls.Add(Me.grp_SakuseiJokyo)
        Me.Controls.Add(Me.btn_Select)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BenefitPrintForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "選択/印刷"
        CType(Me.spr_HistoryList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_HistoryList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Taisyo.ResumeLayout(False)
        Me.grp_SakuseiJokyo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_DummeyName As System.Windows.Forms.Label
    Friend WithEvents spr_HistoryList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_HistoryList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lbl_Nengetsu As System.Windows.Forms.Label
    Friend WithEvents rdo_UnTransmission As System.Windows.Forms.RadioButton
    Friend WithEvents grp_Taisyo As System.Windows.Forms.GroupBox
    Friend WithEvents rdo_Transmission As System.Windows.Forms.RadioButton
    Friend WithEvents btn_Open As System.Windows.Forms.Button
    Friend WithEvents lbl_Name As System.Windows.Forms.Label
    Friend WithEvents lbl_TeikyoNengetsu As System.Windows.Forms.Label
    Friend WithEvents grp_SakuseiJokyo As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_HHNo As System.Windows.Forms.Label
    Friend WithEvents lbl_hed_Name As System.Windows.Forms.Label
    Friend WithEvents lbl_HHNum As System.Windows.Forms.Label
    Friend WithEvents btn_Select As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
End Class
End Namespace
