Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InvoiceSevenDetailReferenceForm2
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
        Me.components = New System.ComponentModel.Container()
        Dim ColumnHeaderRenderer1 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer()
        Dim RowHeaderRenderer1 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim ColumnHeaderRenderer2 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer()
        Dim RowHeaderRenderer2 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer4 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedRowHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer5 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer6 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedRowHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim ColumnHeaderRenderer3 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer()
        Dim RowHeaderRenderer3 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer7 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer8 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedRowHeaderRenderer4 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer9 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer10 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedRowHeaderRenderer5 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim DefaultFocusIndicatorRenderer1 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer()
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("HeaderDefault")
        Dim ColumnHeaderRenderer4 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer()
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderDefault")
        Dim RowHeaderRenderer4 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer()
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerDefault")
        Dim CornerRenderer1 As FarPoint.Win.Spread.CellType.CornerRenderer = New FarPoint.Win.Spread.CellType.CornerRenderer()
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer11 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer12 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer6 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer1 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim SpreadSkin1 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin()
        Dim NamedStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer13 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle10 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer14 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle11 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer2 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle12 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim EnhancedInterfaceRenderer1 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer()
        Dim NamedStyle13 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer7 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.DropDownButton4 = New GrapeCity.Win.Editors.DropDownButton()
        Me.ied_SeikyuuGaku = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.ied_TanisuuTanka = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton17 = New GrapeCity.Win.Editors.DropDownButton()
        Me.DropDownButton16 = New GrapeCity.Win.Editors.DropDownButton()
        Me.ied_Tannisuu = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grp_User = New System.Windows.Forms.GroupBox()
        Me.ied_CareManagerName = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton12 = New GrapeCity.Win.Editors.DropDownButton()
        Me.ied_CareManagerNo = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton11 = New GrapeCity.Win.Editors.DropDownButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ied_SakuseiIraiTodokedeDate = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton10 = New GrapeCity.Win.Editors.DropDownButton()
        Me.ied_NinteiYukoKikanTo = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton9 = New GrapeCity.Win.Editors.DropDownButton()
        Me.ied_NinteiYukoKikanFrom = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton7 = New GrapeCity.Win.Editors.DropDownButton()
        Me.ied_Yokaigodo = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton3 = New GrapeCity.Win.Editors.DropDownButton()
        Me.ied_HihokensyaName = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton2 = New GrapeCity.Win.Editors.DropDownButton()
        Me.ied_JukyushaNo = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton8 = New GrapeCity.Win.Editors.DropDownButton()
        Me.ied_FutansyaNo = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton6 = New GrapeCity.Win.Editors.DropDownButton()
        Me.ied_HokensyaNo = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton5 = New GrapeCity.Win.Editors.DropDownButton()
        Me.ied_HihokensyaNo = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton1 = New GrapeCity.Win.Editors.DropDownButton()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lbl_YokaigodoBefore = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GcShortcut1 = New GrapeCity.Win.Editors.GcShortcut(Me.components)
        Me.btn_Commit = New System.Windows.Forms.Button()
        Me.lbl_21 = New System.Windows.Forms.Label()
        Me.lbl_20 = New System.Windows.Forms.Label()
        Me.lbl_19 = New System.Windows.Forms.Label()
        Me.lbl_18 = New System.Windows.Forms.Label()
        Me.lbl_17 = New System.Windows.Forms.Label()
        Me.grp_Service = New System.Windows.Forms.GroupBox()
        Me.spr_Kinkyu = New FarPoint.Win.Spread.FpSpread()
        Me.spr_Kinkyu_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        CType(Me.ied_SeikyuuGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_TanisuuTanka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_Tannisuu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_User.SuspendLayout()
        CType(Me.ied_CareManagerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_CareManagerNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_SakuseiIraiTodokedeDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_NinteiYukoKikanTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_NinteiYukoKikanFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_Yokaigodo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_HihokensyaName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_JukyushaNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_FutansyaNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_HokensyaNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_HihokensyaNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Service.SuspendLayout()
        CType(Me.spr_Kinkyu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_Kinkyu_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'EnhancedColumnHeaderRenderer1
        '
        EnhancedColumnHeaderRenderer1.Name = "EnhancedColumnHeaderRenderer1"
        EnhancedColumnHeaderRenderer1.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer2
        '
        EnhancedColumnHeaderRenderer2.Name = "EnhancedColumnHeaderRenderer2"
        EnhancedColumnHeaderRenderer2.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer1
        '
        EnhancedRowHeaderRenderer1.Name = "EnhancedRowHeaderRenderer1"
        EnhancedRowHeaderRenderer1.TextRotationAngle = 0.0R
        '
        'ColumnHeaderRenderer2
        '
        ColumnHeaderRenderer2.BackColor = System.Drawing.SystemColors.Control
        ColumnHeaderRenderer2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ColumnHeaderRenderer2.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderRenderer2.Name = "ColumnHeaderRenderer2"
        ColumnHeaderRenderer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        ColumnHeaderRenderer2.TextRotationAngle = 0.0R
        '
        'RowHeaderRenderer2
        '
        RowHeaderRenderer2.BackColor = System.Drawing.SystemColors.Control
        RowHeaderRenderer2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        RowHeaderRenderer2.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderRenderer2.Name = "RowHeaderRenderer2"
        RowHeaderRenderer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        RowHeaderRenderer2.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer3
        '
        EnhancedColumnHeaderRenderer3.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer3.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer3.Name = "EnhancedColumnHeaderRenderer3"
        EnhancedColumnHeaderRenderer3.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer3.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer4
        '
        EnhancedColumnHeaderRenderer4.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer4.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer4.Name = "EnhancedColumnHeaderRenderer4"
        EnhancedColumnHeaderRenderer4.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer4.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer2
        '
        EnhancedRowHeaderRenderer2.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedRowHeaderRenderer2.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer2.Name = "EnhancedRowHeaderRenderer2"
        EnhancedRowHeaderRenderer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer2.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer5
        '
        EnhancedColumnHeaderRenderer5.Name = "EnhancedColumnHeaderRenderer5"
        EnhancedColumnHeaderRenderer5.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer6
        '
        EnhancedColumnHeaderRenderer6.Name = "EnhancedColumnHeaderRenderer6"
        EnhancedColumnHeaderRenderer6.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer3
        '
        EnhancedRowHeaderRenderer3.Name = "EnhancedRowHeaderRenderer3"
        EnhancedRowHeaderRenderer3.TextRotationAngle = 0.0R
        '
        'ColumnHeaderRenderer3
        '
        ColumnHeaderRenderer3.BackColor = System.Drawing.SystemColors.Control
        ColumnHeaderRenderer3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ColumnHeaderRenderer3.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderRenderer3.Name = "ColumnHeaderRenderer3"
        ColumnHeaderRenderer3.RightToLeft = System.Windows.Forms.RightToLeft.No
        ColumnHeaderRenderer3.TextRotationAngle = 0.0R
        '
        'RowHeaderRenderer3
        '
        RowHeaderRenderer3.BackColor = System.Drawing.SystemColors.Control
        RowHeaderRenderer3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        RowHeaderRenderer3.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderRenderer3.Name = "RowHeaderRenderer3"
        RowHeaderRenderer3.RightToLeft = System.Windows.Forms.RightToLeft.No
        RowHeaderRenderer3.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer7
        '
        EnhancedColumnHeaderRenderer7.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer7.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer7.Name = "EnhancedColumnHeaderRenderer7"
        EnhancedColumnHeaderRenderer7.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer7.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer8
        '
        EnhancedColumnHeaderRenderer8.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer8.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer8.Name = "EnhancedColumnHeaderRenderer8"
        EnhancedColumnHeaderRenderer8.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer8.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer4
        '
        EnhancedRowHeaderRenderer4.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedRowHeaderRenderer4.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer4.Name = "EnhancedRowHeaderRenderer4"
        EnhancedRowHeaderRenderer4.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer4.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer9
        '
        EnhancedColumnHeaderRenderer9.Name = "EnhancedColumnHeaderRenderer9"
        EnhancedColumnHeaderRenderer9.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer10
        '
        EnhancedColumnHeaderRenderer10.Name = "EnhancedColumnHeaderRenderer10"
        EnhancedColumnHeaderRenderer10.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer5
        '
        EnhancedRowHeaderRenderer5.Name = "EnhancedRowHeaderRenderer5"
        EnhancedRowHeaderRenderer5.TextRotationAngle = 0.0R
        '
        'DropDownButton4
        '
        Me.DropDownButton4.Enabled = False
        Me.DropDownButton4.Name = "DropDownButton4"
        Me.DropDownButton4.Visible = CType(0, GrapeCity.Win.Editors.ButtonVisibility)
        '
        'ied_SeikyuuGaku
        '
        Me.ied_SeikyuuGaku.BackColor = System.Drawing.Color.White
        Me.ied_SeikyuuGaku.ContentAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.ied_SeikyuuGaku.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_SeikyuuGaku.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_SeikyuuGaku.Enabled = False
        Me.ied_SeikyuuGaku.FlatStyle = CType(0, GrapeCity.Win.Editors.FlatStyleEx)
        Me.ied_SeikyuuGaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_SeikyuuGaku.Location = New System.Drawing.Point(260, 191)
        Me.ied_SeikyuuGaku.Name = "ied_SeikyuuGaku"
        Me.GcShortcut1.SetShortcuts(Me.ied_SeikyuuGaku, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {CType(Me.ied_SeikyuuGaku, Object)}, New String() {"ShortcutClear"}))
        Me.ied_SeikyuuGaku.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton4})
        Me.ied_SeikyuuGaku.Size = New System.Drawing.Size(59, 20)
        Me.ied_SeikyuuGaku.TabIndex = 13
        '
        'ied_TanisuuTanka
        '
        Me.ied_TanisuuTanka.BackColor = System.Drawing.Color.White
        Me.ied_TanisuuTanka.ContentAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.ied_TanisuuTanka.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_TanisuuTanka.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_TanisuuTanka.Enabled = False
        Me.ied_TanisuuTanka.FlatStyle = CType(0, GrapeCity.Win.Editors.FlatStyleEx)
        Me.ied_TanisuuTanka.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_TanisuuTanka.Location = New System.Drawing.Point(154, 191)
        Me.ied_TanisuuTanka.Name = "ied_TanisuuTanka"
        Me.GcShortcut1.SetShortcuts(Me.ied_TanisuuTanka, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {CType(Me.ied_TanisuuTanka, Object)}, New String() {"ShortcutClear"}))
        Me.ied_TanisuuTanka.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton17})
        Me.ied_TanisuuTanka.Size = New System.Drawing.Size(39, 20)
        Me.ied_TanisuuTanka.TabIndex = 10
        '
        'DropDownButton17
        '
        Me.DropDownButton17.Enabled = False
        Me.DropDownButton17.Name = "DropDownButton17"
        Me.DropDownButton17.Visible = CType(0, GrapeCity.Win.Editors.ButtonVisibility)
        '
        'DropDownButton16
        '
        Me.DropDownButton16.Enabled = False
        Me.DropDownButton16.Name = "DropDownButton16"
        Me.DropDownButton16.Visible = CType(0, GrapeCity.Win.Editors.ButtonVisibility)
        '
        'ied_Tannisuu
        '
        Me.ied_Tannisuu.BackColor = System.Drawing.Color.White
        Me.ied_Tannisuu.ContentAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.ied_Tannisuu.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_Tannisuu.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_Tannisuu.Enabled = False
        Me.ied_Tannisuu.FlatStyle = CType(0, GrapeCity.Win.Editors.FlatStyleEx)
        Me.ied_Tannisuu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_Tannisuu.Location = New System.Drawing.Point(40, 191)
        Me.ied_Tannisuu.Name = "ied_Tannisuu"
        Me.GcShortcut1.SetShortcuts(Me.ied_Tannisuu, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {CType(Me.ied_Tannisuu, Object)}, New String() {"ShortcutClear"}))
        Me.ied_Tannisuu.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton16})
        Me.ied_Tannisuu.Size = New System.Drawing.Size(54, 20)
        Me.ied_Tannisuu.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(189, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(85, 20)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "要介護状態"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(10, 26)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(105, 20)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "被保険者番号"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(10, 91)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 20)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "公費受給者番号"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(10, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 20)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "公費負担者番号"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(10, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "保険者"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grp_User
        '
        Me.grp_User.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_User.Controls.Add(Me.ied_CareManagerName)
        Me.grp_User.Controls.Add(Me.ied_CareManagerNo)
        Me.grp_User.Controls.Add(Me.Label2)
        Me.grp_User.Controls.Add(Me.ied_SakuseiIraiTodokedeDate)
        Me.grp_User.Controls.Add(Me.ied_NinteiYukoKikanTo)
        Me.grp_User.Controls.Add(Me.ied_NinteiYukoKikanFrom)
        Me.grp_User.Controls.Add(Me.ied_Yokaigodo)
        Me.grp_User.Controls.Add(Me.ied_HihokensyaName)
        Me.grp_User.Controls.Add(Me.ied_JukyushaNo)
        Me.grp_User.Controls.Add(Me.ied_FutansyaNo)
        Me.grp_User.Controls.Add(Me.ied_HokensyaNo)
        Me.grp_User.Controls.Add(Me.ied_HihokensyaNo)
        Me.grp_User.Controls.Add(Me.Label20)
        Me.grp_User.Controls.Add(Me.lbl_YokaigodoBefore)
        Me.grp_User.Controls.Add(Me.Label17)
        Me.grp_User.Controls.Add(Me.Label15)
        Me.grp_User.Controls.Add(Me.Label12)
        Me.grp_User.Controls.Add(Me.Label6)
        Me.grp_User.Controls.Add(Me.Label3)
        Me.grp_User.Controls.Add(Me.Label4)
        Me.grp_User.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_User.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_User.Location = New System.Drawing.Point(10, 11)
        Me.grp_User.Name = "grp_User"
        Me.grp_User.Size = New System.Drawing.Size(416, 168)
        Me.grp_User.TabIndex = 4
        Me.grp_User.TabStop = False
        Me.grp_User.Text = "被保険者情報"
        '
        'ied_CareManagerName
        '
        Me.ied_CareManagerName.BackColor = System.Drawing.Color.White
        Me.ied_CareManagerName.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_CareManagerName.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_CareManagerName.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_CareManagerName.Enabled = False
        Me.ied_CareManagerName.FlatStyle = CType(0, GrapeCity.Win.Editors.FlatStyleEx)
        Me.ied_CareManagerName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_CareManagerName.Location = New System.Drawing.Point(189, 135)
        Me.ied_CareManagerName.Name = "ied_CareManagerName"
        Me.GcShortcut1.SetShortcuts(Me.ied_CareManagerName, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {CType(Me.ied_CareManagerName, Object)}, New String() {"ShortcutClear"}))
        Me.ied_CareManagerName.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton12})
        Me.ied_CareManagerName.Size = New System.Drawing.Size(216, 20)
        Me.ied_CareManagerName.TabIndex = 19
        '
        'DropDownButton12
        '
        Me.DropDownButton12.Enabled = False
        Me.DropDownButton12.Name = "DropDownButton12"
        Me.DropDownButton12.Visible = CType(0, GrapeCity.Win.Editors.ButtonVisibility)
        '
        'ied_CareManagerNo
        '
        Me.ied_CareManagerNo.BackColor = System.Drawing.Color.White
        Me.ied_CareManagerNo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_CareManagerNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_CareManagerNo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_CareManagerNo.Enabled = False
        Me.ied_CareManagerNo.FlatStyle = CType(0, GrapeCity.Win.Editors.FlatStyleEx)
        Me.ied_CareManagerNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_CareManagerNo.Location = New System.Drawing.Point(117, 135)
        Me.ied_CareManagerNo.Name = "ied_CareManagerNo"
        Me.GcShortcut1.SetShortcuts(Me.ied_CareManagerNo, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {CType(Me.ied_CareManagerNo, Object)}, New String() {"ShortcutClear"}))
        Me.ied_CareManagerNo.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton11})
        Me.ied_CareManagerNo.Size = New System.Drawing.Size(70, 20)
        Me.ied_CareManagerNo.TabIndex = 18
        '
        'DropDownButton11
        '
        Me.DropDownButton11.Enabled = False
        Me.DropDownButton11.Name = "DropDownButton11"
        Me.DropDownButton11.Visible = CType(0, GrapeCity.Win.Editors.ButtonVisibility)
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(10, 135)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 20)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "介護支援専門員"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ied_SakuseiIraiTodokedeDate
        '
        Me.ied_SakuseiIraiTodokedeDate.BackColor = System.Drawing.Color.White
        Me.ied_SakuseiIraiTodokedeDate.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_SakuseiIraiTodokedeDate.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_SakuseiIraiTodokedeDate.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_SakuseiIraiTodokedeDate.Enabled = False
        Me.ied_SakuseiIraiTodokedeDate.FlatStyle = CType(0, GrapeCity.Win.Editors.FlatStyleEx)
        Me.ied_SakuseiIraiTodokedeDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_SakuseiIraiTodokedeDate.Location = New System.Drawing.Point(275, 113)
        Me.ied_SakuseiIraiTodokedeDate.Name = "ied_SakuseiIraiTodokedeDate"
        Me.GcShortcut1.SetShortcuts(Me.ied_SakuseiIraiTodokedeDate, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {CType(Me.ied_SakuseiIraiTodokedeDate, Object)}, New String() {"ShortcutClear"}))
        Me.ied_SakuseiIraiTodokedeDate.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton10})
        Me.ied_SakuseiIraiTodokedeDate.Size = New System.Drawing.Size(105, 20)
        Me.ied_SakuseiIraiTodokedeDate.TabIndex = 16
        '
        'DropDownButton10
        '
        Me.DropDownButton10.Enabled = False
        Me.DropDownButton10.Name = "DropDownButton10"
        Me.DropDownButton10.Visible = CType(0, GrapeCity.Win.Editors.ButtonVisibility)
        '
        'ied_NinteiYukoKikanTo
        '
        Me.ied_NinteiYukoKikanTo.BackColor = System.Drawing.Color.White
        Me.ied_NinteiYukoKikanTo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_NinteiYukoKikanTo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_NinteiYukoKikanTo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_NinteiYukoKikanTo.Enabled = False
        Me.ied_NinteiYukoKikanTo.FlatStyle = CType(0, GrapeCity.Win.Editors.FlatStyleEx)
        Me.ied_NinteiYukoKikanTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_NinteiYukoKikanTo.Location = New System.Drawing.Point(275, 91)
        Me.ied_NinteiYukoKikanTo.Name = "ied_NinteiYukoKikanTo"
        Me.GcShortcut1.SetShortcuts(Me.ied_NinteiYukoKikanTo, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {CType(Me.ied_NinteiYukoKikanTo, Object)}, New String() {"ShortcutClear"}))
        Me.ied_NinteiYukoKikanTo.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton9})
        Me.ied_NinteiYukoKikanTo.Size = New System.Drawing.Size(105, 20)
        Me.ied_NinteiYukoKikanTo.TabIndex = 13
        '
        'DropDownButton9
        '
        Me.DropDownButton9.Enabled = False
        Me.DropDownButton9.Name = "DropDownButton9"
        Me.DropDownButton9.Visible = CType(0, GrapeCity.Win.Editors.ButtonVisibility)
        '
        'ied_NinteiYukoKikanFrom
        '
        Me.ied_NinteiYukoKikanFrom.BackColor = System.Drawing.Color.White
        Me.ied_NinteiYukoKikanFrom.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_NinteiYukoKikanFrom.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_NinteiYukoKikanFrom.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_NinteiYukoKikanFrom.Enabled = False
        Me.ied_NinteiYukoKikanFrom.FlatStyle = CType(0, GrapeCity.Win.Editors.FlatStyleEx)
        Me.ied_NinteiYukoKikanFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_NinteiYukoKikanFrom.Location = New System.Drawing.Point(275, 69)
        Me.ied_NinteiYukoKikanFrom.Name = "ied_NinteiYukoKikanFrom"
        Me.GcShortcut1.SetShortcuts(Me.ied_NinteiYukoKikanFrom, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {CType(Me.ied_NinteiYukoKikanFrom, Object)}, New String() {"ShortcutClear"}))
        Me.ied_NinteiYukoKikanFrom.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton7})
        Me.ied_NinteiYukoKikanFrom.Size = New System.Drawing.Size(105, 20)
        Me.ied_NinteiYukoKikanFrom.TabIndex = 12
        '
        'DropDownButton7
        '
        Me.DropDownButton7.Enabled = False
        Me.DropDownButton7.Name = "DropDownButton7"
        Me.DropDownButton7.Visible = CType(0, GrapeCity.Win.Editors.ButtonVisibility)
        '
        'ied_Yokaigodo
        '
        Me.ied_Yokaigodo.BackColor = System.Drawing.Color.White
        Me.ied_Yokaigodo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_Yokaigodo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_Yokaigodo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_Yokaigodo.Enabled = False
        Me.ied_Yokaigodo.FlatStyle = CType(0, GrapeCity.Win.Editors.FlatStyleEx)
        Me.ied_Yokaigodo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_Yokaigodo.Location = New System.Drawing.Point(275, 47)
        Me.ied_Yokaigodo.Name = "ied_Yokaigodo"
        Me.GcShortcut1.SetShortcuts(Me.ied_Yokaigodo, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {CType(Me.ied_Yokaigodo, Object)}, New String() {"ShortcutClear"}))
        Me.ied_Yokaigodo.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton3})
        Me.ied_Yokaigodo.Size = New System.Drawing.Size(130, 20)
        Me.ied_Yokaigodo.TabIndex = 6
        '
        'DropDownButton3
        '
        Me.DropDownButton3.Enabled = False
        Me.DropDownButton3.Name = "DropDownButton3"
        Me.DropDownButton3.Visible = CType(0, GrapeCity.Win.Editors.ButtonVisibility)
        '
        'ied_HihokensyaName
        '
        Me.ied_HihokensyaName.BackColor = System.Drawing.Color.White
        Me.ied_HihokensyaName.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_HihokensyaName.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_HihokensyaName.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_HihokensyaName.Enabled = False
        Me.ied_HihokensyaName.FlatStyle = CType(0, GrapeCity.Win.Editors.FlatStyleEx)
        Me.ied_HihokensyaName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_HihokensyaName.Location = New System.Drawing.Point(189, 26)
        Me.ied_HihokensyaName.Name = "ied_HihokensyaName"
        Me.GcShortcut1.SetShortcuts(Me.ied_HihokensyaName, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {CType(Me.ied_HihokensyaName, Object)}, New String() {"ShortcutClear"}))
        Me.ied_HihokensyaName.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton2})
        Me.ied_HihokensyaName.Size = New System.Drawing.Size(216, 20)
        Me.ied_HihokensyaName.TabIndex = 2
        '
        'DropDownButton2
        '
        Me.DropDownButton2.Enabled = False
        Me.DropDownButton2.Name = "DropDownButton2"
        Me.DropDownButton2.Visible = CType(0, GrapeCity.Win.Editors.ButtonVisibility)
        '
        'ied_JukyushaNo
        '
        Me.ied_JukyushaNo.BackColor = System.Drawing.Color.White
        Me.ied_JukyushaNo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_JukyushaNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_JukyushaNo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_JukyushaNo.Enabled = False
        Me.ied_JukyushaNo.FlatStyle = CType(0, GrapeCity.Win.Editors.FlatStyleEx)
        Me.ied_JukyushaNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_JukyushaNo.Location = New System.Drawing.Point(117, 91)
        Me.ied_JukyushaNo.Name = "ied_JukyushaNo"
        Me.GcShortcut1.SetShortcuts(Me.ied_JukyushaNo, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {CType(Me.ied_JukyushaNo, Object)}, New String() {"ShortcutClear"}))
        Me.ied_JukyushaNo.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton8})
        Me.ied_JukyushaNo.Size = New System.Drawing.Size(70, 20)
        Me.ied_JukyushaNo.TabIndex = 10
        '
        'DropDownButton8
        '
        Me.DropDownButton8.Enabled = False
        Me.DropDownButton8.Name = "DropDownButton8"
        Me.DropDownButton8.Visible = CType(0, GrapeCity.Win.Editors.ButtonVisibility)
        '
        'ied_FutansyaNo
        '
        Me.ied_FutansyaNo.BackColor = System.Drawing.Color.White
        Me.ied_FutansyaNo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_FutansyaNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_FutansyaNo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_FutansyaNo.Enabled = False
        Me.ied_FutansyaNo.FlatStyle = CType(0, GrapeCity.Win.Editors.FlatStyleEx)
        Me.ied_FutansyaNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_FutansyaNo.Location = New System.Drawing.Point(117, 69)
        Me.ied_FutansyaNo.Name = "ied_FutansyaNo"
        Me.GcShortcut1.SetShortcuts(Me.ied_FutansyaNo, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {CType(Me.ied_FutansyaNo, Object)}, New String() {"ShortcutClear"}))
        Me.ied_FutansyaNo.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton6})
        Me.ied_FutansyaNo.Size = New System.Drawing.Size(70, 20)
        Me.ied_FutansyaNo.TabIndex = 8
        '
        'DropDownButton6
        '
        Me.DropDownButton6.Enabled = False
        Me.DropDownButton6.Name = "DropDownButton6"
        Me.DropDownButton6.Visible = CType(0, GrapeCity.Win.Editors.ButtonVisibility)
        '
        'ied_HokensyaNo
        '
        Me.ied_HokensyaNo.BackColor = System.Drawing.Color.White
        Me.ied_HokensyaNo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_HokensyaNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_HokensyaNo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_HokensyaNo.Enabled = False
        Me.ied_HokensyaNo.FlatStyle = CType(0, GrapeCity.Win.Editors.FlatStyleEx)
        Me.ied_HokensyaNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_HokensyaNo.Location = New System.Drawing.Point(117, 48)
        Me.ied_HokensyaNo.Name = "ied_HokensyaNo"
        Me.GcShortcut1.SetShortcuts(Me.ied_HokensyaNo, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {CType(Me.ied_HokensyaNo, Object)}, New String() {"ShortcutClear"}))
        Me.ied_HokensyaNo.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton5})
        Me.ied_HokensyaNo.Size = New System.Drawing.Size(70, 20)
        Me.ied_HokensyaNo.TabIndex = 4
        '
        'DropDownButton5
        '
        Me.DropDownButton5.Enabled = False
        Me.DropDownButton5.Name = "DropDownButton5"
        Me.DropDownButton5.Visible = CType(0, GrapeCity.Win.Editors.ButtonVisibility)
        '
        'ied_HihokensyaNo
        '
        Me.ied_HihokensyaNo.BackColor = System.Drawing.Color.White
        Me.ied_HihokensyaNo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_HihokensyaNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_HihokensyaNo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_HihokensyaNo.Enabled = False
        Me.ied_HihokensyaNo.FlatStyle = CType(0, GrapeCity.Win.Editors.FlatStyleEx)
        Me.ied_HihokensyaNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_HihokensyaNo.Location = New System.Drawing.Point(117, 26)
        Me.ied_HihokensyaNo.Name = "ied_HihokensyaNo"
        Me.GcShortcut1.SetShortcuts(Me.ied_HihokensyaNo, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {CType(Me.ied_HihokensyaNo, Object)}, New String() {"ShortcutClear"}))
        Me.ied_HihokensyaNo.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton1})
        Me.ied_HihokensyaNo.Size = New System.Drawing.Size(70, 20)
        Me.ied_HihokensyaNo.TabIndex = 1
        '
        'DropDownButton1
        '
        Me.DropDownButton1.Enabled = False
        Me.DropDownButton1.Name = "DropDownButton1"
        Me.DropDownButton1.Visible = CType(0, GrapeCity.Win.Editors.ButtonVisibility)
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(10, 113)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(264, 20)
        Me.Label20.TabIndex = 15
        Me.Label20.Text = "サービス計画作成依頼届出年月日"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_YokaigodoBefore
        '
        Me.lbl_YokaigodoBefore.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_YokaigodoBefore.Location = New System.Drawing.Point(381, 69)
        Me.lbl_YokaigodoBefore.Name = "lbl_YokaigodoBefore"
        Me.lbl_YokaigodoBefore.Size = New System.Drawing.Size(21, 20)
        Me.lbl_YokaigodoBefore.TabIndex = 14
        Me.lbl_YokaigodoBefore.Text = "～"
        Me.lbl_YokaigodoBefore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(189, 69)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(85, 42)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = "認定有効期間"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Commit
        '
        Me.btn_Commit.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Commit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Commit.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Commit.Location = New System.Drawing.Point(261, 416)
        Me.btn_Commit.Name = "btn_Commit"
        Me.btn_Commit.Size = New System.Drawing.Size(80, 25)
        Me.btn_Commit.TabIndex = 6
        Me.btn_Commit.Text = "保存"
        Me.btn_Commit.UseVisualStyleBackColor = False
        '
        'lbl_21
        '
        Me.lbl_21.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_21.Location = New System.Drawing.Point(211, 191)
        Me.lbl_21.Name = "lbl_21"
        Me.lbl_21.Size = New System.Drawing.Size(40, 20)
        Me.lbl_21.TabIndex = 11
        Me.lbl_21.Text = "＝"
        Me.lbl_21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_20
        '
        Me.lbl_20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_20.Location = New System.Drawing.Point(101, 191)
        Me.lbl_20.Name = "lbl_20"
        Me.lbl_20.Size = New System.Drawing.Size(40, 20)
        Me.lbl_20.TabIndex = 8
        Me.lbl_20.Text = "×"
        Me.lbl_20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_19
        '
        Me.lbl_19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_19.ForeColor = System.Drawing.Color.Blue
        Me.lbl_19.Location = New System.Drawing.Point(256, 170)
        Me.lbl_19.Name = "lbl_19"
        Me.lbl_19.Size = New System.Drawing.Size(70, 20)
        Me.lbl_19.TabIndex = 12
        Me.lbl_19.Text = "請求額合計"
        Me.lbl_19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_18
        '
        Me.lbl_18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_18.ForeColor = System.Drawing.Color.Blue
        Me.lbl_18.Location = New System.Drawing.Point(143, 170)
        Me.lbl_18.Name = "lbl_18"
        Me.lbl_18.Size = New System.Drawing.Size(68, 20)
        Me.lbl_18.TabIndex = 9
        Me.lbl_18.Text = "単位数単価"
        Me.lbl_18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_17
        '
        Me.lbl_17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_17.ForeColor = System.Drawing.Color.Blue
        Me.lbl_17.Location = New System.Drawing.Point(8, 170)
        Me.lbl_17.Name = "lbl_17"
        Me.lbl_17.Size = New System.Drawing.Size(120, 20)
        Me.lbl_17.TabIndex = 6
        Me.lbl_17.Text = "サービス単位数合計"
        Me.lbl_17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp_Service
        '
        Me.grp_Service.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_Service.Controls.Add(Me.spr_Kinkyu)
        Me.grp_Service.Controls.Add(Me.ied_SeikyuuGaku)
        Me.grp_Service.Controls.Add(Me.ied_TanisuuTanka)
        Me.grp_Service.Controls.Add(Me.ied_Tannisuu)
        Me.grp_Service.Controls.Add(Me.lbl_21)
        Me.grp_Service.Controls.Add(Me.lbl_20)
        Me.grp_Service.Controls.Add(Me.lbl_19)
        Me.grp_Service.Controls.Add(Me.lbl_18)
        Me.grp_Service.Controls.Add(Me.lbl_17)
        Me.grp_Service.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_Service.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Service.Location = New System.Drawing.Point(10, 187)
        Me.grp_Service.Name = "grp_Service"
        Me.grp_Service.Size = New System.Drawing.Size(416, 223)
        Me.grp_Service.TabIndex = 5
        Me.grp_Service.TabStop = False
        Me.grp_Service.Text = "請求計算"
        '
        'spr_Kinkyu
        '
        Me.spr_Kinkyu.AccessibleDescription = "spr_Kinkyu, Sheet1"
        Me.spr_Kinkyu.AllowUserZoom = False
        Me.spr_Kinkyu.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_Kinkyu.ColumnSplitBoxPolicy = CType(1, FarPoint.Win.Spread.SplitBoxPolicy)
        Me.spr_Kinkyu.FocusRenderer = DefaultFocusIndicatorRenderer1
        Me.spr_Kinkyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_Kinkyu.Location = New System.Drawing.Point(6, 19)
        Me.spr_Kinkyu.Name = "spr_Kinkyu"
        NamedStyle1.BackColor = System.Drawing.SystemColors.Control
        NamedStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle1.NoteIndicatorColor = System.Drawing.Color.Red
        ColumnHeaderRenderer4.BackColor = System.Drawing.SystemColors.Control
        ColumnHeaderRenderer4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ColumnHeaderRenderer4.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderRenderer4.Name = ""
        ColumnHeaderRenderer4.RightToLeft = System.Windows.Forms.RightToLeft.No
        ColumnHeaderRenderer4.TextRotationAngle = 0.0R
        NamedStyle1.Renderer = ColumnHeaderRenderer4
        NamedStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle2.BackColor = System.Drawing.SystemColors.Control
        NamedStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle2.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle2.NoteIndicatorColor = System.Drawing.Color.Red
        RowHeaderRenderer4.BackColor = System.Drawing.SystemColors.Control
        RowHeaderRenderer4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        RowHeaderRenderer4.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderRenderer4.Name = ""
        RowHeaderRenderer4.RightToLeft = System.Windows.Forms.RightToLeft.No
        RowHeaderRenderer4.TextRotationAngle = 0.0R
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
        EnhancedColumnHeaderRenderer11.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer11.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer11.Name = ""
        EnhancedColumnHeaderRenderer11.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer11.TextRotationAngle = 0.0R
        NamedStyle4.Renderer = EnhancedColumnHeaderRenderer11
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle5.NoteIndicatorColor = System.Drawing.Color.Red
        EnhancedColumnHeaderRenderer12.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer12.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer12.Name = ""
        EnhancedColumnHeaderRenderer12.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer12.TextRotationAngle = 0.0R
        NamedStyle5.Renderer = EnhancedColumnHeaderRenderer12
        NamedStyle5.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle6.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle6.NoteIndicatorColor = System.Drawing.Color.Red
        EnhancedRowHeaderRenderer6.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedRowHeaderRenderer6.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer6.Name = ""
        EnhancedRowHeaderRenderer6.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer6.TextRotationAngle = 0.0R
        NamedStyle6.Renderer = EnhancedRowHeaderRenderer6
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
        Me.spr_Kinkyu.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4, NamedStyle5, NamedStyle6, NamedStyle7, NamedStyle8})
        Me.spr_Kinkyu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr_Kinkyu.RowSplitBoxPolicy = CType(1, FarPoint.Win.Spread.SplitBoxPolicy)
        Me.spr_Kinkyu.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Me.spr_Kinkyu.SelectionBlockOptions = CType(((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns) _
            Or FarPoint.Win.Spread.SelectionBlockOptions.Sheet), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.spr_Kinkyu.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_Kinkyu_Sheet1})
        Me.spr_Kinkyu.Size = New System.Drawing.Size(399, 145)
        NamedStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle9.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle9.NoteIndicatorColor = System.Drawing.Color.Red
        EnhancedColumnHeaderRenderer13.Name = ""
        EnhancedColumnHeaderRenderer13.TextRotationAngle = 0.0R
        NamedStyle9.Renderer = EnhancedColumnHeaderRenderer13
        NamedStyle9.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin1.ColumnFooterDefaultStyle = NamedStyle9
        NamedStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle10.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle10.NoteIndicatorColor = System.Drawing.Color.Red
        EnhancedColumnHeaderRenderer14.Name = ""
        EnhancedColumnHeaderRenderer14.TextRotationAngle = 0.0R
        NamedStyle10.Renderer = EnhancedColumnHeaderRenderer14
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
        NamedStyle12.CellType = GeneralCellType2
        NamedStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle12.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle12.Renderer = GeneralCellType2
        SpreadSkin1.DefaultStyle = NamedStyle12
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
        NamedStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle13.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle13.NoteIndicatorColor = System.Drawing.Color.Red
        EnhancedRowHeaderRenderer7.Name = ""
        EnhancedRowHeaderRenderer7.TextRotationAngle = 0.0R
        NamedStyle13.Renderer = EnhancedRowHeaderRenderer7
        NamedStyle13.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin1.RowHeaderDefaultStyle = NamedStyle13
        SpreadSkin1.ScrollBarRenderer = EnhancedScrollBarRenderer1
        SpreadSkin1.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer()
        Me.spr_Kinkyu.Skin = SpreadSkin1
        Me.spr_Kinkyu.TabIndex = 14
        '
        'spr_Kinkyu_Sheet1
        '
        Me.spr_Kinkyu_Sheet1.Reset()
        Me.spr_Kinkyu_Sheet1.SheetName = "Sheet1"
        Me.spr_Kinkyu_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_Kinkyu_Sheet1.ColumnCount = 9
        Me.spr_Kinkyu_Sheet1.RowCount = 0
        Me.spr_Kinkyu_Sheet1.ActiveColumnIndex = -1
        Me.spr_Kinkyu_Sheet1.ActiveRowIndex = -1
        Me.spr_Kinkyu_Sheet1.AlternatingRows.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_Kinkyu_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "ｻｰﾋﾞｽ ｺｰﾄﾞ"
        Me.spr_Kinkyu_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 2
        Me.spr_Kinkyu_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_Kinkyu_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "サービス名称"
        Me.spr_Kinkyu_Sheet1.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Kinkyu_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "単位数"
        Me.spr_Kinkyu_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "回数"
        Me.spr_Kinkyu_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = " ｻｰﾋﾞｽ 単位数"
        Me.spr_Kinkyu_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "摘要"
        Me.spr_Kinkyu_Sheet1.ColumnHeader.Rows.Get(0).Height = 32.0!
        TextCellType1.ReadOnly = True
        Me.spr_Kinkyu_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.spr_Kinkyu_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_Kinkyu_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.Black
        Me.spr_Kinkyu_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_Kinkyu_Sheet1.Columns.Get(0).Label = "ｻｰﾋﾞｽ ｺｰﾄﾞ"
        Me.spr_Kinkyu_Sheet1.Columns.Get(0).Locked = False
        Me.spr_Kinkyu_Sheet1.Columns.Get(0).Resizable = False
        Me.spr_Kinkyu_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Kinkyu_Sheet1.Columns.Get(0).Width = 50.0!
        TextCellType2.ReadOnly = True
        Me.spr_Kinkyu_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.spr_Kinkyu_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_Kinkyu_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.Black
        Me.spr_Kinkyu_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_Kinkyu_Sheet1.Columns.Get(1).Label = "サービス名称"
        Me.spr_Kinkyu_Sheet1.Columns.Get(1).Locked = False
        Me.spr_Kinkyu_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Kinkyu_Sheet1.Columns.Get(1).Width = 81.0!
        Me.spr_Kinkyu_Sheet1.Columns.Get(2).Width = 81.0!
        TextCellType3.ReadOnly = True
        Me.spr_Kinkyu_Sheet1.Columns.Get(3).CellType = TextCellType3
        Me.spr_Kinkyu_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.spr_Kinkyu_Sheet1.Columns.Get(3).ForeColor = System.Drawing.Color.Black
        Me.spr_Kinkyu_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_Kinkyu_Sheet1.Columns.Get(3).Label = "単位数"
        Me.spr_Kinkyu_Sheet1.Columns.Get(3).Locked = False
        Me.spr_Kinkyu_Sheet1.Columns.Get(3).Resizable = False
        Me.spr_Kinkyu_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Kinkyu_Sheet1.Columns.Get(3).Width = 52.0!
        TextCellType4.ReadOnly = True
        Me.spr_Kinkyu_Sheet1.Columns.Get(4).CellType = TextCellType4
        Me.spr_Kinkyu_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_Kinkyu_Sheet1.Columns.Get(4).Label = "回数"
        Me.spr_Kinkyu_Sheet1.Columns.Get(4).Locked = False
        Me.spr_Kinkyu_Sheet1.Columns.Get(4).Resizable = False
        Me.spr_Kinkyu_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Kinkyu_Sheet1.Columns.Get(4).Width = 40.0!
        TextCellType5.ReadOnly = True
        Me.spr_Kinkyu_Sheet1.Columns.Get(5).CellType = TextCellType5
        Me.spr_Kinkyu_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_Kinkyu_Sheet1.Columns.Get(5).ForeColor = System.Drawing.Color.Black
        Me.spr_Kinkyu_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_Kinkyu_Sheet1.Columns.Get(5).Label = " ｻｰﾋﾞｽ 単位数"
        Me.spr_Kinkyu_Sheet1.Columns.Get(5).Resizable = False
        Me.spr_Kinkyu_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Kinkyu_Sheet1.Columns.Get(5).Width = 50.0!
        TextCellType6.CharacterSet = CType(2, FarPoint.Win.Spread.CellType.CharacterSet)
        TextCellType6.MaxLength = 20
        Me.spr_Kinkyu_Sheet1.Columns.Get(6).CellType = TextCellType6
        Me.spr_Kinkyu_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.spr_Kinkyu_Sheet1.Columns.Get(6).ForeColor = System.Drawing.Color.Black
        Me.spr_Kinkyu_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_Kinkyu_Sheet1.Columns.Get(6).Label = "摘要"
        Me.spr_Kinkyu_Sheet1.Columns.Get(6).Locked = False
        Me.spr_Kinkyu_Sheet1.Columns.Get(6).Resizable = False
        Me.spr_Kinkyu_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Kinkyu_Sheet1.Columns.Get(6).Width = 236.0!
        Me.spr_Kinkyu_Sheet1.Columns.Get(7).Visible = False
        Me.spr_Kinkyu_Sheet1.Columns.Get(7).Width = 11.0!
        Me.spr_Kinkyu_Sheet1.Columns.Get(8).Visible = False
        Me.spr_Kinkyu_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_Kinkyu_Sheet1.RowHeader.Visible = False
        Me.spr_Kinkyu_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.spr_Kinkyu_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.Both
        Me.spr_Kinkyu_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Cancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Cancel.Location = New System.Drawing.Point(347, 416)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(80, 25)
        Me.btn_Cancel.TabIndex = 7
        Me.btn_Cancel.Text = "キャンセル"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'InvoiceSevenDetailReferenceForm2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(436, 451)
        Me.ControlBox = False
        Me.Controls.Add(Me.grp_User)
        Me.Controls.Add(Me.btn_Commit)
        Me.Controls.Add(Me.grp_Service)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InvoiceSevenDetailReferenceForm2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "参照"
        CType(Me.ied_SeikyuuGaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_TanisuuTanka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_Tannisuu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_User.ResumeLayout(False)
        CType(Me.ied_CareManagerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_CareManagerNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_SakuseiIraiTodokedeDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_NinteiYukoKikanTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_NinteiYukoKikanFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_Yokaigodo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_HihokensyaName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_JukyushaNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_FutansyaNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_HokensyaNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_HihokensyaNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Service.ResumeLayout(False)
        CType(Me.spr_Kinkyu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_Kinkyu_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DropDownButton4 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents ied_SeikyuuGaku As GrapeCity.Win.Editors.GcTextBox
    Friend WithEvents GcShortcut1 As GrapeCity.Win.Editors.GcShortcut
    Friend WithEvents ied_TanisuuTanka As GrapeCity.Win.Editors.GcTextBox
    Friend WithEvents DropDownButton17 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents DropDownButton16 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents ied_Tannisuu As GrapeCity.Win.Editors.GcTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents grp_User As System.Windows.Forms.GroupBox
    Friend WithEvents ied_CareManagerName As GrapeCity.Win.Editors.GcTextBox
    Friend WithEvents DropDownButton12 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents ied_CareManagerNo As GrapeCity.Win.Editors.GcTextBox
    Friend WithEvents DropDownButton11 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ied_SakuseiIraiTodokedeDate As GrapeCity.Win.Editors.GcTextBox
    Friend WithEvents DropDownButton10 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents ied_NinteiYukoKikanTo As GrapeCity.Win.Editors.GcTextBox
    Friend WithEvents DropDownButton9 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents ied_NinteiYukoKikanFrom As GrapeCity.Win.Editors.GcTextBox
    Friend WithEvents DropDownButton7 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents ied_Yokaigodo As GrapeCity.Win.Editors.GcTextBox
    Friend WithEvents DropDownButton3 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents ied_HihokensyaName As GrapeCity.Win.Editors.GcTextBox
    Friend WithEvents DropDownButton2 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents ied_JukyushaNo As GrapeCity.Win.Editors.GcTextBox
    Friend WithEvents DropDownButton8 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents ied_FutansyaNo As GrapeCity.Win.Editors.GcTextBox
    Friend WithEvents DropDownButton6 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents ied_HokensyaNo As GrapeCity.Win.Editors.GcTextBox
    Friend WithEvents DropDownButton5 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents ied_HihokensyaNo As GrapeCity.Win.Editors.GcTextBox
    Friend WithEvents DropDownButton1 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lbl_YokaigodoBefore As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btn_Commit As System.Windows.Forms.Button
    Friend WithEvents lbl_21 As System.Windows.Forms.Label
    Friend WithEvents lbl_20 As System.Windows.Forms.Label
    Friend WithEvents lbl_19 As System.Windows.Forms.Label
    Friend WithEvents lbl_18 As System.Windows.Forms.Label
    Friend WithEvents lbl_17 As System.Windows.Forms.Label
    Friend WithEvents grp_Service As System.Windows.Forms.GroupBox
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents spr_Kinkyu As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_Kinkyu_Sheet1 As FarPoint.Win.Spread.SheetView

End Class
End Namespace
