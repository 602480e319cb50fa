Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InvoiceSevenSODetailReferenceForm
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
        Dim ColumnHeaderRenderer4 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer()
        Dim RowHeaderRenderer4 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer11 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer12 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedRowHeaderRenderer6 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer13 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer14 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedRowHeaderRenderer7 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim ColumnHeaderRenderer5 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer()
        Dim RowHeaderRenderer5 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer15 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer16 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedRowHeaderRenderer8 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer17 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer18 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedRowHeaderRenderer9 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer19 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer20 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim RowHeaderRenderer6 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer10 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim ColumnHeaderRenderer6 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer()
        Dim ColumnHeaderRenderer7 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer()
        Dim RowHeaderRenderer7 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer21 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer22 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedRowHeaderRenderer11 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer23 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer24 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedRowHeaderRenderer12 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim DefaultFocusIndicatorRenderer1 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer()
        Dim NamedStyle25 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("HeaderDefault")
        Dim NamedStyle26 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderDefault")
        Dim NamedStyle27 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerDefault")
        Dim CornerRenderer1 As FarPoint.Win.Spread.CellType.CornerRenderer = New FarPoint.Win.Spread.CellType.CornerRenderer()
        Dim NamedStyle28 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim NamedStyle29 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim NamedStyle30 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim NamedStyle31 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer1 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle32 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim SpreadSkin1 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin()
        Dim EnhancedInterfaceRenderer1 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grp_User = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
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
        Me.lbl_YokaigodoBefore = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GcShortcut1 = New GrapeCity.Win.Editors.GcShortcut(Me.components)
        Me.btn_Commit = New System.Windows.Forms.Button()
        Me.grp_Service = New System.Windows.Forms.GroupBox()
        Me.ied_public_serviceUnitCount = New System.Windows.Forms.Label()
        Me.ied_public_unitPrice = New System.Windows.Forms.Label()
        Me.ied_public_benefitRate = New System.Windows.Forms.Label()
        Me.ied_public_request = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbl_GHeader2 = New System.Windows.Forms.Label()
        Me.lbl_GHeader1 = New System.Windows.Forms.Label()
        Me.ied_jigyo_serviceUnitCount = New System.Windows.Forms.Label()
        Me.ied_jigyo_unitPrice = New System.Windows.Forms.Label()
        Me.ied_jigyo_benefitRate = New System.Windows.Forms.Label()
        Me.ied_jigyo_request = New System.Windows.Forms.Label()
        Me.spr_ReferenceInvoiceSevenSO = New FarPoint.Win.Spread.FpSpread()
        Me.spr_ReferenceInvoiceSevenSO_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.grp_User.SuspendLayout()
        CType(Me.ied_NinteiYukoKikanTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_NinteiYukoKikanFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_Yokaigodo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_HihokensyaName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_JukyushaNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_FutansyaNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_HokensyaNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_HihokensyaNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Service.SuspendLayout()
        CType(Me.spr_ReferenceInvoiceSevenSO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_ReferenceInvoiceSevenSO_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'ColumnHeaderRenderer4
        '
        ColumnHeaderRenderer4.BackColor = System.Drawing.SystemColors.Control
        ColumnHeaderRenderer4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ColumnHeaderRenderer4.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderRenderer4.Name = "ColumnHeaderRenderer4"
        ColumnHeaderRenderer4.RightToLeft = System.Windows.Forms.RightToLeft.No
        ColumnHeaderRenderer4.TextRotationAngle = 0.0R
        '
        'RowHeaderRenderer4
        '
        RowHeaderRenderer4.BackColor = System.Drawing.SystemColors.Control
        RowHeaderRenderer4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        RowHeaderRenderer4.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderRenderer4.Name = "RowHeaderRenderer4"
        RowHeaderRenderer4.RightToLeft = System.Windows.Forms.RightToLeft.No
        RowHeaderRenderer4.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer11
        '
        EnhancedColumnHeaderRenderer11.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer11.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer11.Name = "EnhancedColumnHeaderRenderer11"
        EnhancedColumnHeaderRenderer11.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer11.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer12
        '
        EnhancedColumnHeaderRenderer12.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer12.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer12.Name = "EnhancedColumnHeaderRenderer12"
        EnhancedColumnHeaderRenderer12.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer12.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer6
        '
        EnhancedRowHeaderRenderer6.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedRowHeaderRenderer6.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer6.Name = "EnhancedRowHeaderRenderer6"
        EnhancedRowHeaderRenderer6.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer6.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer13
        '
        EnhancedColumnHeaderRenderer13.Name = "EnhancedColumnHeaderRenderer13"
        EnhancedColumnHeaderRenderer13.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer14
        '
        EnhancedColumnHeaderRenderer14.Name = "EnhancedColumnHeaderRenderer14"
        EnhancedColumnHeaderRenderer14.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer7
        '
        EnhancedRowHeaderRenderer7.Name = "EnhancedRowHeaderRenderer7"
        EnhancedRowHeaderRenderer7.TextRotationAngle = 0.0R
        '
        'ColumnHeaderRenderer5
        '
        ColumnHeaderRenderer5.BackColor = System.Drawing.SystemColors.Control
        ColumnHeaderRenderer5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ColumnHeaderRenderer5.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderRenderer5.Name = "ColumnHeaderRenderer25"
        ColumnHeaderRenderer5.RightToLeft = System.Windows.Forms.RightToLeft.No
        ColumnHeaderRenderer5.TextRotationAngle = 0.0R
        '
        'RowHeaderRenderer5
        '
        RowHeaderRenderer5.BackColor = System.Drawing.SystemColors.Control
        RowHeaderRenderer5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        RowHeaderRenderer5.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderRenderer5.Name = "RowHeaderRenderer25"
        RowHeaderRenderer5.RightToLeft = System.Windows.Forms.RightToLeft.No
        RowHeaderRenderer5.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer15
        '
        EnhancedColumnHeaderRenderer15.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer15.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer15.Name = "EnhancedColumnHeaderRenderer93"
        EnhancedColumnHeaderRenderer15.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer15.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer16
        '
        EnhancedColumnHeaderRenderer16.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer16.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer16.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer16.Name = "EnhancedColumnHeaderRenderer94"
        EnhancedColumnHeaderRenderer16.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer16.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer8
        '
        EnhancedRowHeaderRenderer8.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedRowHeaderRenderer8.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer8.Name = "EnhancedRowHeaderRenderer47"
        EnhancedRowHeaderRenderer8.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer8.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer17
        '
        EnhancedColumnHeaderRenderer17.Name = "EnhancedColumnHeaderRenderer95"
        EnhancedColumnHeaderRenderer17.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer18
        '
        EnhancedColumnHeaderRenderer18.Name = "EnhancedColumnHeaderRenderer96"
        EnhancedColumnHeaderRenderer18.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer9
        '
        EnhancedRowHeaderRenderer9.Name = "EnhancedRowHeaderRenderer48"
        EnhancedRowHeaderRenderer9.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer19
        '
        EnhancedColumnHeaderRenderer19.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer19.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer19.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer19.Name = "EnhancedColumnHeaderRenderer15"
        EnhancedColumnHeaderRenderer19.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer19.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer20
        '
        EnhancedColumnHeaderRenderer20.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer20.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer20.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer20.Name = "EnhancedColumnHeaderRenderer16"
        EnhancedColumnHeaderRenderer20.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer20.TextRotationAngle = 0.0R
        '
        'RowHeaderRenderer6
        '
        RowHeaderRenderer6.BackColor = System.Drawing.SystemColors.Control
        RowHeaderRenderer6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        RowHeaderRenderer6.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderRenderer6.Name = "RowHeaderRenderer5"
        RowHeaderRenderer6.RightToLeft = System.Windows.Forms.RightToLeft.No
        RowHeaderRenderer6.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer10
        '
        EnhancedRowHeaderRenderer10.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedRowHeaderRenderer10.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer10.Name = "EnhancedRowHeaderRenderer8"
        EnhancedRowHeaderRenderer10.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer10.TextRotationAngle = 0.0R
        '
        'ColumnHeaderRenderer6
        '
        ColumnHeaderRenderer6.BackColor = System.Drawing.SystemColors.Control
        ColumnHeaderRenderer6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ColumnHeaderRenderer6.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderRenderer6.Name = "ColumnHeaderRenderer5"
        ColumnHeaderRenderer6.RightToLeft = System.Windows.Forms.RightToLeft.No
        ColumnHeaderRenderer6.TextRotationAngle = 0.0R
        '
        'ColumnHeaderRenderer7
        '
        ColumnHeaderRenderer7.BackColor = System.Drawing.SystemColors.Control
        ColumnHeaderRenderer7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ColumnHeaderRenderer7.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderRenderer7.Name = "ColumnHeaderRenderer6"
        ColumnHeaderRenderer7.RightToLeft = System.Windows.Forms.RightToLeft.No
        ColumnHeaderRenderer7.TextRotationAngle = 0.0R
        '
        'RowHeaderRenderer7
        '
        RowHeaderRenderer7.BackColor = System.Drawing.SystemColors.Control
        RowHeaderRenderer7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        RowHeaderRenderer7.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderRenderer7.Name = "RowHeaderRenderer6"
        RowHeaderRenderer7.RightToLeft = System.Windows.Forms.RightToLeft.No
        RowHeaderRenderer7.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer21
        '
        EnhancedColumnHeaderRenderer21.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer21.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer21.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer21.Name = "EnhancedColumnHeaderRenderer17"
        EnhancedColumnHeaderRenderer21.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer21.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer22
        '
        EnhancedColumnHeaderRenderer22.BackColor = System.Drawing.SystemColors.Control
        EnhancedColumnHeaderRenderer22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedColumnHeaderRenderer22.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedColumnHeaderRenderer22.Name = "EnhancedColumnHeaderRenderer18"
        EnhancedColumnHeaderRenderer22.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedColumnHeaderRenderer22.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer11
        '
        EnhancedRowHeaderRenderer11.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        EnhancedRowHeaderRenderer11.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer11.Name = "EnhancedRowHeaderRenderer9"
        EnhancedRowHeaderRenderer11.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer11.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer23
        '
        EnhancedColumnHeaderRenderer23.Name = "EnhancedColumnHeaderRenderer19"
        EnhancedColumnHeaderRenderer23.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer24
        '
        EnhancedColumnHeaderRenderer24.Name = "EnhancedColumnHeaderRenderer20"
        EnhancedColumnHeaderRenderer24.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer12
        '
        EnhancedRowHeaderRenderer12.Name = "EnhancedRowHeaderRenderer10"
        EnhancedRowHeaderRenderer12.TextRotationAngle = 0.0R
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
        Me.grp_User.Controls.Add(Me.Label1)
        Me.grp_User.Controls.Add(Me.ied_NinteiYukoKikanTo)
        Me.grp_User.Controls.Add(Me.ied_NinteiYukoKikanFrom)
        Me.grp_User.Controls.Add(Me.ied_Yokaigodo)
        Me.grp_User.Controls.Add(Me.ied_HihokensyaName)
        Me.grp_User.Controls.Add(Me.ied_JukyushaNo)
        Me.grp_User.Controls.Add(Me.ied_FutansyaNo)
        Me.grp_User.Controls.Add(Me.ied_HokensyaNo)
        Me.grp_User.Controls.Add(Me.ied_HihokensyaNo)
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
        Me.grp_User.Size = New System.Drawing.Size(518, 121)
        Me.grp_User.TabIndex = 4
        Me.grp_User.TabStop = False
        Me.grp_User.Text = "被保険者情報"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(189, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 20)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "氏名"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ied_NinteiYukoKikanTo
        '
        Me.ied_NinteiYukoKikanTo.BackColor = System.Drawing.Color.White
        Me.ied_NinteiYukoKikanTo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_NinteiYukoKikanTo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_NinteiYukoKikanTo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_NinteiYukoKikanTo.Enabled = False
        Me.ied_NinteiYukoKikanTo.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.ied_NinteiYukoKikanTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_NinteiYukoKikanTo.Location = New System.Drawing.Point(404, 69)
        Me.ied_NinteiYukoKikanTo.Name = "ied_NinteiYukoKikanTo"
        Me.GcShortcut1.SetShortcuts(Me.ied_NinteiYukoKikanTo, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.ied_NinteiYukoKikanTo}, New String() {"ShortcutClear"}))
        Me.ied_NinteiYukoKikanTo.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton9})
        Me.ied_NinteiYukoKikanTo.Size = New System.Drawing.Size(105, 20)
        Me.ied_NinteiYukoKikanTo.TabIndex = 13
        '
        'DropDownButton9
        '
        Me.DropDownButton9.Enabled = False
        Me.DropDownButton9.Name = "DropDownButton9"
        Me.DropDownButton9.Visible = GrapeCity.Win.Editors.ButtonVisibility.Never
        '
        'ied_NinteiYukoKikanFrom
        '
        Me.ied_NinteiYukoKikanFrom.BackColor = System.Drawing.Color.White
        Me.ied_NinteiYukoKikanFrom.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_NinteiYukoKikanFrom.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_NinteiYukoKikanFrom.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_NinteiYukoKikanFrom.Enabled = False
        Me.ied_NinteiYukoKikanFrom.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.ied_NinteiYukoKikanFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_NinteiYukoKikanFrom.Location = New System.Drawing.Point(275, 69)
        Me.ied_NinteiYukoKikanFrom.Name = "ied_NinteiYukoKikanFrom"
        Me.GcShortcut1.SetShortcuts(Me.ied_NinteiYukoKikanFrom, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.ied_NinteiYukoKikanFrom}, New String() {"ShortcutClear"}))
        Me.ied_NinteiYukoKikanFrom.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton7})
        Me.ied_NinteiYukoKikanFrom.Size = New System.Drawing.Size(105, 20)
        Me.ied_NinteiYukoKikanFrom.TabIndex = 12
        '
        'DropDownButton7
        '
        Me.DropDownButton7.Enabled = False
        Me.DropDownButton7.Name = "DropDownButton7"
        Me.DropDownButton7.Visible = GrapeCity.Win.Editors.ButtonVisibility.Never
        '
        'ied_Yokaigodo
        '
        Me.ied_Yokaigodo.BackColor = System.Drawing.Color.White
        Me.ied_Yokaigodo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_Yokaigodo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_Yokaigodo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_Yokaigodo.Enabled = False
        Me.ied_Yokaigodo.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.ied_Yokaigodo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_Yokaigodo.Location = New System.Drawing.Point(275, 47)
        Me.ied_Yokaigodo.Name = "ied_Yokaigodo"
        Me.GcShortcut1.SetShortcuts(Me.ied_Yokaigodo, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.ied_Yokaigodo}, New String() {"ShortcutClear"}))
        Me.ied_Yokaigodo.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton3})
        Me.ied_Yokaigodo.Size = New System.Drawing.Size(130, 20)
        Me.ied_Yokaigodo.TabIndex = 6
        '
        'DropDownButton3
        '
        Me.DropDownButton3.Enabled = False
        Me.DropDownButton3.Name = "DropDownButton3"
        Me.DropDownButton3.Visible = GrapeCity.Win.Editors.ButtonVisibility.Never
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
        Me.ied_HihokensyaName.Location = New System.Drawing.Point(275, 26)
        Me.ied_HihokensyaName.Name = "ied_HihokensyaName"
        Me.GcShortcut1.SetShortcuts(Me.ied_HihokensyaName, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.ied_HihokensyaName}, New String() {"ShortcutClear"}))
        Me.ied_HihokensyaName.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton2})
        Me.ied_HihokensyaName.Size = New System.Drawing.Size(234, 20)
        Me.ied_HihokensyaName.TabIndex = 2
        '
        'DropDownButton2
        '
        Me.DropDownButton2.Enabled = False
        Me.DropDownButton2.Name = "DropDownButton2"
        Me.DropDownButton2.Visible = GrapeCity.Win.Editors.ButtonVisibility.Never
        '
        'ied_JukyushaNo
        '
        Me.ied_JukyushaNo.BackColor = System.Drawing.Color.White
        Me.ied_JukyushaNo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_JukyushaNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_JukyushaNo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_JukyushaNo.Enabled = False
        Me.ied_JukyushaNo.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.ied_JukyushaNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_JukyushaNo.Location = New System.Drawing.Point(117, 91)
        Me.ied_JukyushaNo.Name = "ied_JukyushaNo"
        Me.GcShortcut1.SetShortcuts(Me.ied_JukyushaNo, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.ied_JukyushaNo}, New String() {"ShortcutClear"}))
        Me.ied_JukyushaNo.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton8})
        Me.ied_JukyushaNo.Size = New System.Drawing.Size(70, 20)
        Me.ied_JukyushaNo.TabIndex = 10
        '
        'DropDownButton8
        '
        Me.DropDownButton8.Enabled = False
        Me.DropDownButton8.Name = "DropDownButton8"
        Me.DropDownButton8.Visible = GrapeCity.Win.Editors.ButtonVisibility.Never
        '
        'ied_FutansyaNo
        '
        Me.ied_FutansyaNo.BackColor = System.Drawing.Color.White
        Me.ied_FutansyaNo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_FutansyaNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_FutansyaNo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_FutansyaNo.Enabled = False
        Me.ied_FutansyaNo.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.ied_FutansyaNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_FutansyaNo.Location = New System.Drawing.Point(117, 69)
        Me.ied_FutansyaNo.Name = "ied_FutansyaNo"
        Me.GcShortcut1.SetShortcuts(Me.ied_FutansyaNo, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.ied_FutansyaNo}, New String() {"ShortcutClear"}))
        Me.ied_FutansyaNo.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton6})
        Me.ied_FutansyaNo.Size = New System.Drawing.Size(70, 20)
        Me.ied_FutansyaNo.TabIndex = 8
        '
        'DropDownButton6
        '
        Me.DropDownButton6.Enabled = False
        Me.DropDownButton6.Name = "DropDownButton6"
        Me.DropDownButton6.Visible = GrapeCity.Win.Editors.ButtonVisibility.Never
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
        Me.ied_HokensyaNo.Location = New System.Drawing.Point(117, 48)
        Me.ied_HokensyaNo.Name = "ied_HokensyaNo"
        Me.GcShortcut1.SetShortcuts(Me.ied_HokensyaNo, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.ied_HokensyaNo}, New String() {"ShortcutClear"}))
        Me.ied_HokensyaNo.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton5})
        Me.ied_HokensyaNo.Size = New System.Drawing.Size(70, 20)
        Me.ied_HokensyaNo.TabIndex = 4
        '
        'DropDownButton5
        '
        Me.DropDownButton5.Enabled = False
        Me.DropDownButton5.Name = "DropDownButton5"
        Me.DropDownButton5.Visible = GrapeCity.Win.Editors.ButtonVisibility.Never
        '
        'ied_HihokensyaNo
        '
        Me.ied_HihokensyaNo.BackColor = System.Drawing.Color.White
        Me.ied_HihokensyaNo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_HihokensyaNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_HihokensyaNo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_HihokensyaNo.Enabled = False
        Me.ied_HihokensyaNo.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Standard
        Me.ied_HihokensyaNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_HihokensyaNo.Location = New System.Drawing.Point(117, 26)
        Me.ied_HihokensyaNo.Name = "ied_HihokensyaNo"
        Me.GcShortcut1.SetShortcuts(Me.ied_HihokensyaNo, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {Me.ied_HihokensyaNo}, New String() {"ShortcutClear"}))
        Me.ied_HihokensyaNo.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton1})
        Me.ied_HihokensyaNo.Size = New System.Drawing.Size(70, 20)
        Me.ied_HihokensyaNo.TabIndex = 1
        '
        'DropDownButton1
        '
        Me.DropDownButton1.Enabled = False
        Me.DropDownButton1.Name = "DropDownButton1"
        Me.DropDownButton1.Visible = GrapeCity.Win.Editors.ButtonVisibility.Never
        '
        'lbl_YokaigodoBefore
        '
        Me.lbl_YokaigodoBefore.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_YokaigodoBefore.Location = New System.Drawing.Point(382, 69)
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
        Me.Label17.Size = New System.Drawing.Size(85, 20)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = "認定有効期間"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Commit
        '
        Me.btn_Commit.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Commit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Commit.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Commit.Location = New System.Drawing.Point(432, 416)
        Me.btn_Commit.Name = "btn_Commit"
        Me.btn_Commit.Size = New System.Drawing.Size(80, 25)
        Me.btn_Commit.TabIndex = 4
        Me.btn_Commit.Text = "保存"
        Me.btn_Commit.UseVisualStyleBackColor = False
        '
        'grp_Service
        '
        Me.grp_Service.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_Service.Controls.Add(Me.ied_public_serviceUnitCount)
        Me.grp_Service.Controls.Add(Me.ied_public_unitPrice)
        Me.grp_Service.Controls.Add(Me.ied_public_benefitRate)
        Me.grp_Service.Controls.Add(Me.ied_public_request)
        Me.grp_Service.Controls.Add(Me.Label7)
        Me.grp_Service.Controls.Add(Me.Label5)
        Me.grp_Service.Controls.Add(Me.Label2)
        Me.grp_Service.Controls.Add(Me.Label8)
        Me.grp_Service.Controls.Add(Me.lbl_GHeader2)
        Me.grp_Service.Controls.Add(Me.lbl_GHeader1)
        Me.grp_Service.Controls.Add(Me.ied_jigyo_serviceUnitCount)
        Me.grp_Service.Controls.Add(Me.ied_jigyo_unitPrice)
        Me.grp_Service.Controls.Add(Me.ied_jigyo_benefitRate)
        Me.grp_Service.Controls.Add(Me.ied_jigyo_request)
        Me.grp_Service.Controls.Add(Me.spr_ReferenceInvoiceSevenSO)
        Me.grp_Service.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_Service.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Service.Location = New System.Drawing.Point(10, 138)
        Me.grp_Service.Name = "grp_Service"
        Me.grp_Service.Size = New System.Drawing.Size(588, 272)
        Me.grp_Service.TabIndex = 5
        Me.grp_Service.TabStop = False
        Me.grp_Service.Text = "請求計算"
        '
        'ied_public_serviceUnitCount
        '
        Me.ied_public_serviceUnitCount.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_public_serviceUnitCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ied_public_serviceUnitCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.ied_public_serviceUnitCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.ied_public_serviceUnitCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ied_public_serviceUnitCount.Location = New System.Drawing.Point(104, 223)
        Me.ied_public_serviceUnitCount.Name = "ied_public_serviceUnitCount"
        Me.ied_public_serviceUnitCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ied_public_serviceUnitCount.Size = New System.Drawing.Size(102, 20)
        Me.ied_public_serviceUnitCount.TabIndex = 37
        Me.ied_public_serviceUnitCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ied_public_unitPrice
        '
        Me.ied_public_unitPrice.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_public_unitPrice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ied_public_unitPrice.Cursor = System.Windows.Forms.Cursors.Default
        Me.ied_public_unitPrice.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.ied_public_unitPrice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ied_public_unitPrice.Location = New System.Drawing.Point(206, 223)
        Me.ied_public_unitPrice.Name = "ied_public_unitPrice"
        Me.ied_public_unitPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ied_public_unitPrice.Size = New System.Drawing.Size(69, 20)
        Me.ied_public_unitPrice.TabIndex = 38
        Me.ied_public_unitPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ied_public_benefitRate
        '
        Me.ied_public_benefitRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_public_benefitRate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ied_public_benefitRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.ied_public_benefitRate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.ied_public_benefitRate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ied_public_benefitRate.Location = New System.Drawing.Point(275, 223)
        Me.ied_public_benefitRate.Name = "ied_public_benefitRate"
        Me.ied_public_benefitRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ied_public_benefitRate.Size = New System.Drawing.Size(45, 20)
        Me.ied_public_benefitRate.TabIndex = 39
        Me.ied_public_benefitRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ied_public_request
        '
        Me.ied_public_request.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_public_request.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ied_public_request.Cursor = System.Windows.Forms.Cursors.Default
        Me.ied_public_request.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.ied_public_request.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ied_public_request.Location = New System.Drawing.Point(320, 223)
        Me.ied_public_request.Name = "ied_public_request"
        Me.ied_public_request.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ied_public_request.Size = New System.Drawing.Size(84, 20)
        Me.ied_public_request.TabIndex = 40
        Me.ied_public_request.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(320, 182)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(84, 20)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "事業費請求額"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(275, 182)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(45, 20)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "給付率"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(206, 182)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(69, 20)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "単位数単価"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(104, 182)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(102, 20)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "ｻｰﾋﾞｽ単位数合計"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_GHeader2
        '
        Me.lbl_GHeader2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_GHeader2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_GHeader2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_GHeader2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl_GHeader2.ForeColor = System.Drawing.Color.Black
        Me.lbl_GHeader2.Location = New System.Drawing.Point(13, 223)
        Me.lbl_GHeader2.Name = "lbl_GHeader2"
        Me.lbl_GHeader2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_GHeader2.Size = New System.Drawing.Size(90, 20)
        Me.lbl_GHeader2.TabIndex = 33
        Me.lbl_GHeader2.Text = "公費分"
        Me.lbl_GHeader2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_GHeader1
        '
        Me.lbl_GHeader1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_GHeader1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_GHeader1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_GHeader1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl_GHeader1.ForeColor = System.Drawing.Color.Black
        Me.lbl_GHeader1.Location = New System.Drawing.Point(13, 203)
        Me.lbl_GHeader1.Name = "lbl_GHeader1"
        Me.lbl_GHeader1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_GHeader1.Size = New System.Drawing.Size(90, 20)
        Me.lbl_GHeader1.TabIndex = 28
        Me.lbl_GHeader1.Text = "事業分"
        Me.lbl_GHeader1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ied_jigyo_serviceUnitCount
        '
        Me.ied_jigyo_serviceUnitCount.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_jigyo_serviceUnitCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ied_jigyo_serviceUnitCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.ied_jigyo_serviceUnitCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.ied_jigyo_serviceUnitCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ied_jigyo_serviceUnitCount.Location = New System.Drawing.Point(104, 203)
        Me.ied_jigyo_serviceUnitCount.Name = "ied_jigyo_serviceUnitCount"
        Me.ied_jigyo_serviceUnitCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ied_jigyo_serviceUnitCount.Size = New System.Drawing.Size(102, 20)
        Me.ied_jigyo_serviceUnitCount.TabIndex = 29
        Me.ied_jigyo_serviceUnitCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ied_jigyo_unitPrice
        '
        Me.ied_jigyo_unitPrice.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_jigyo_unitPrice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ied_jigyo_unitPrice.Cursor = System.Windows.Forms.Cursors.Default
        Me.ied_jigyo_unitPrice.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.ied_jigyo_unitPrice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ied_jigyo_unitPrice.Location = New System.Drawing.Point(206, 203)
        Me.ied_jigyo_unitPrice.Name = "ied_jigyo_unitPrice"
        Me.ied_jigyo_unitPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ied_jigyo_unitPrice.Size = New System.Drawing.Size(69, 20)
        Me.ied_jigyo_unitPrice.TabIndex = 30
        Me.ied_jigyo_unitPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ied_jigyo_benefitRate
        '
        Me.ied_jigyo_benefitRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_jigyo_benefitRate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ied_jigyo_benefitRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.ied_jigyo_benefitRate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.ied_jigyo_benefitRate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ied_jigyo_benefitRate.Location = New System.Drawing.Point(275, 203)
        Me.ied_jigyo_benefitRate.Name = "ied_jigyo_benefitRate"
        Me.ied_jigyo_benefitRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ied_jigyo_benefitRate.Size = New System.Drawing.Size(45, 20)
        Me.ied_jigyo_benefitRate.TabIndex = 31
        Me.ied_jigyo_benefitRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ied_jigyo_request
        '
        Me.ied_jigyo_request.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_jigyo_request.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ied_jigyo_request.Cursor = System.Windows.Forms.Cursors.Default
        Me.ied_jigyo_request.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.ied_jigyo_request.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ied_jigyo_request.Location = New System.Drawing.Point(320, 203)
        Me.ied_jigyo_request.Name = "ied_jigyo_request"
        Me.ied_jigyo_request.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ied_jigyo_request.Size = New System.Drawing.Size(84, 20)
        Me.ied_jigyo_request.TabIndex = 32
        Me.ied_jigyo_request.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'spr_ReferenceInvoiceSevenSO
        '
        Me.spr_ReferenceInvoiceSevenSO.AccessibleDescription = "spr_Kinkyu, Sheet1"
        Me.spr_ReferenceInvoiceSevenSO.AllowUserZoom = False
        Me.spr_ReferenceInvoiceSevenSO.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_ReferenceInvoiceSevenSO.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Single
        Me.spr_ReferenceInvoiceSevenSO.FocusRenderer = DefaultFocusIndicatorRenderer1
        Me.spr_ReferenceInvoiceSevenSO.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_ReferenceInvoiceSevenSO.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr_ReferenceInvoiceSevenSO.Location = New System.Drawing.Point(6, 19)
        Me.spr_ReferenceInvoiceSevenSO.Name = "spr_ReferenceInvoiceSevenSO"
        NamedStyle25.BackColor = System.Drawing.SystemColors.Control
        NamedStyle25.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle25.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle25.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle25.Renderer = ColumnHeaderRenderer7
        NamedStyle25.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle26.BackColor = System.Drawing.SystemColors.Control
        NamedStyle26.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle26.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle26.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle26.Renderer = RowHeaderRenderer7
        NamedStyle26.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle27.BackColor = System.Drawing.SystemColors.Control
        NamedStyle27.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle27.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle27.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle27.Renderer = CornerRenderer1
        NamedStyle27.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle28.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle28.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle28.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle28.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle28.Renderer = EnhancedColumnHeaderRenderer24
        NamedStyle28.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle29.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle29.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle29.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle29.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle29.Renderer = EnhancedColumnHeaderRenderer23
        NamedStyle29.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle30.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle30.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle30.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle30.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle30.Renderer = EnhancedRowHeaderRenderer12
        NamedStyle30.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle31.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle31.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle31.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle31.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle31.Renderer = EnhancedCornerRenderer1
        NamedStyle31.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle32.BackColor = System.Drawing.SystemColors.Window
        NamedStyle32.CellType = GeneralCellType1
        NamedStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle32.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle32.Renderer = GeneralCellType1
        Me.spr_ReferenceInvoiceSevenSO.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle25, NamedStyle26, NamedStyle27, NamedStyle28, NamedStyle29, NamedStyle30, NamedStyle31, NamedStyle32})
        Me.spr_ReferenceInvoiceSevenSO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr_ReferenceInvoiceSevenSO.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Single
        Me.spr_ReferenceInvoiceSevenSO.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Me.spr_ReferenceInvoiceSevenSO.SelectionBlockOptions = CType(((FarPoint.Win.Spread.SelectionBlockOptions.Rows Or FarPoint.Win.Spread.SelectionBlockOptions.Columns) _
            Or FarPoint.Win.Spread.SelectionBlockOptions.Cells), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.spr_ReferenceInvoiceSevenSO.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_ReferenceInvoiceSevenSO_Sheet1})
        Me.spr_ReferenceInvoiceSevenSO.Size = New System.Drawing.Size(576, 145)
        SpreadSkin1.ColumnFooterDefaultStyle = NamedStyle29
        SpreadSkin1.ColumnHeaderDefaultStyle = NamedStyle28
        SpreadSkin1.CornerDefaultStyle = NamedStyle31
        SpreadSkin1.DefaultStyle = NamedStyle32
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
        SpreadSkin1.RowHeaderDefaultStyle = NamedStyle30
        SpreadSkin1.ScrollBarRenderer = EnhancedScrollBarRenderer1
        SpreadSkin1.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer()
        Me.spr_ReferenceInvoiceSevenSO.Skin = SpreadSkin1
        Me.spr_ReferenceInvoiceSevenSO.TabIndex = 14
        '
        'spr_ReferenceInvoiceSevenSO_Sheet1
        '
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Reset()
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.ColumnCount = 12
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.RowCount = 0
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.ActiveColumnIndex = -1
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.ActiveRowIndex = -1
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.AlternatingRows.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "ｻｰﾋﾞｽ ｺｰﾄﾞ"
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 2
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "" & Global.Microsoft.VisualBasic.ChrW(12288) & "サービス名称"
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "単位数"
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "回数"
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = " ｻｰﾋﾞｽ 単位数"
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "公費分回数"
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "公費対象単位数"
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "施設所在" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "保険者番号"
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "摘要"
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.ColumnHeader.Rows.Get(0).Height = 32.0!
        TextCellType1.ReadOnly = True
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.Black
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(0).Label = "ｻｰﾋﾞｽ ｺｰﾄﾞ"
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(0).Locked = False
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(0).Resizable = False
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(0).TabStop = False
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(0).Width = 50.0!
        TextCellType2.ReadOnly = True
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.Black
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(1).Label = "" & Global.Microsoft.VisualBasic.ChrW(12288) & "サービス名称"
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(1).Locked = False
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(1).TabStop = False
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(1).Width = 90.0!
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(2).Width = 81.0!
        TextCellType3.ReadOnly = True
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(3).CellType = TextCellType3
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(3).ForeColor = System.Drawing.Color.Black
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(3).Label = "単位数"
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(3).Locked = False
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(3).Resizable = False
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(3).TabStop = False
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(3).Width = 52.0!
        TextCellType4.ReadOnly = True
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(4).CellType = TextCellType4
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(4).Label = "回数"
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(4).Locked = False
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(4).Resizable = False
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(4).Width = 40.0!
        TextCellType5.ReadOnly = True
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(5).CellType = TextCellType5
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(5).ForeColor = System.Drawing.Color.Black
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(5).Label = " ｻｰﾋﾞｽ 単位数"
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(5).Resizable = False
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(5).TabStop = False
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(5).Width = 50.0!
        TextCellType6.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType6.MaxLength = 20
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(6).CellType = TextCellType6
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(6).Label = "公費分回数"
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(6).Locked = False
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(6).Resizable = False
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(6).Width = 50.0!
        TextCellType7.ReadOnly = True
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(7).CellType = TextCellType7
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(7).ForeColor = System.Drawing.Color.Black
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(7).Label = "公費対象単位数"
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(7).TabStop = False
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType8.ReadOnly = True
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(8).CellType = TextCellType8
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(8).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(8).ForeColor = System.Drawing.Color.Black
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(8).Label = "施設所在" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "保険者番号"
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(8).TabStop = False
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(8).Width = 70.0!
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(9).CellType = TextCellType9
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(9).Label = "摘要"
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(9).Resizable = False
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(9).Width = 285.0!
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(10).Visible = False
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.Columns.Get(11).Visible = False
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.RowHeader.Visible = False
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.Both
        Me.spr_ReferenceInvoiceSevenSO_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Cancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Cancel.Location = New System.Drawing.Point(518, 416)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(80, 25)
        Me.btn_Cancel.TabIndex = 5
        Me.btn_Cancel.Text = "キャンセル"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'InvoiceSevenSODetailReferenceForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(609, 451)
        Me.ControlBox = False
        Me.Controls.Add(Me.grp_User)
        Me.Controls.Add(Me.btn_Commit)
        Me.Controls.Add(Me.grp_Service)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InvoiceSevenSODetailReferenceForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "参照"
        Me.grp_User.ResumeLayout(False)
        CType(Me.ied_NinteiYukoKikanTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_NinteiYukoKikanFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_Yokaigodo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_HihokensyaName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_JukyushaNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_FutansyaNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_HokensyaNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_HihokensyaNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Service.ResumeLayout(False)
        CType(Me.spr_ReferenceInvoiceSevenSO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_ReferenceInvoiceSevenSO_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GcShortcut1 As GrapeCity.Win.Editors.GcShortcut
    Friend WithEvents Label15 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents grp_User As GroupBox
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
    Friend WithEvents lbl_YokaigodoBefore As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents btn_Commit As Button
    Friend WithEvents grp_Service As GroupBox
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents spr_ReferenceInvoiceSevenSO As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_ReferenceInvoiceSevenSO_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label1 As Label
    Public WithEvents Label8 As Label
    Public WithEvents lbl_GHeader2 As Label
    Public WithEvents lbl_GHeader1 As Label
    Public WithEvents ied_jigyo_serviceUnitCount As Label
    Public WithEvents ied_jigyo_unitPrice As Label
    Public WithEvents ied_jigyo_benefitRate As Label
    Public WithEvents ied_jigyo_request As Label
    Public WithEvents Label7 As Label
    Public WithEvents Label5 As Label
    Public WithEvents Label2 As Label
    Public WithEvents ied_public_serviceUnitCount As Label
    Public WithEvents ied_public_unitPrice As Label
    Public WithEvents ied_public_benefitRate As Label
    Public WithEvents ied_public_request As Label
End Class
End Namespace
