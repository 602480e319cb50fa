Namespace UI.Benefit
Partial Class BenefitInputControl
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BenefitInputControl))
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
        Me.spr_JigyosyoList = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grp_Sakusei = New System.Windows.Forms.GroupBox()
        Me.ied_Date = New CustomControl.CustomTextBox()
        Me.lbl_02 = New System.Windows.Forms.Label()
        Me.icmb_InfoKbn = New CustomControl.CustomComboBox()
        Me.lbl_01 = New System.Windows.Forms.Label()
        Me.grp_Copy = New System.Windows.Forms.GroupBox()
        Me.btn_Cancellation = New System.Windows.Forms.Button()
        Me.btn_Correction = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.idt_GendoKikanTo = New CustomControl.CustomDateTime()
        Me.idt_GendoKikanFrom = New CustomControl.CustomDateTime()
        Me.icmb_CareManager = New CustomControl.CustomComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ied_SakuseiKbn = New CustomControl.CustomTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.icmb_Yokaigodo = New CustomControl.CustomComboBox()
        Me.ied_HihokensyaName = New CustomControl.CustomTextBox()
        Me.ied_HokensyaNo = New CustomControl.CustomTextBox()
        Me.grp_Consignment = New System.Windows.Forms.GroupBox()
        Me.icmb_ConsignmentCareManager = New CustomControl.CustomComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.icmb_ConsignmentOffice = New CustomControl.CustomComboBox()
        Me.lbl_ConsignmentOffceNo = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_10 = New System.Windows.Forms.Label()
        Me.lbl_09 = New System.Windows.Forms.Label()
        Me.lbl_03 = New System.Windows.Forms.Label()
        Me.ied_SikyuuGendo = New System.Windows.Forms.Label()
        Me.ied_SikyuuGendo1 = New CustomControl.CustomTextBox()
        Me.btn_Commit = New System.Windows.Forms.Button()
        Me.btn_Return = New System.Windows.Forms.Button()
        Me.grp_ServiceInput = New System.Windows.Forms.GroupBox()
        Me.inm_Tanisuu = New CustomControl.CustomNumber()
        Me.ied_ServiceSyuruiName = New CustomControl.CustomTextBox()
        Me.ied_ServiceSyuruiCode = New CustomControl.CustomTextBox()
        Me.ied_SiteiKijunKubun = New CustomControl.CustomTextBox()
        Me.ied_JigyosyoName = New CustomControl.CustomTextBox()
        Me.ied_JigyoshoNo = New CustomControl.CustomTextBox()
        Me.lbl_16 = New System.Windows.Forms.Label()
        Me.lbl_15 = New System.Windows.Forms.Label()
        Me.lbl_14 = New System.Windows.Forms.Label()
        Me.lbl_13 = New System.Windows.Forms.Label()
        Me.grp_ServiceList = New System.Windows.Forms.GroupBox()
        Me.lbl_24 = New System.Windows.Forms.Label()
        Me.ied_Goukei = New System.Windows.Forms.Label()
        Me.ied_Goukei1 = New CustomControl.CustomTextBox()
        Me.spr_ServiceList = New System.Windows.Forms.DataGridView()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_Delete = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_Right = New System.Windows.Forms.Button()
        Me.btn_Down = New System.Windows.Forms.Button()
        Me.btn_Up = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Manual = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_UserLedgerForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_InsuranceLedgerForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_OfficeLedgerControl = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.spr_JigyosyoList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Sakusei.SuspendLayout()
        Me.grp_Copy.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grp_Consignment.SuspendLayout()
        Me.grp_ServiceInput.SuspendLayout()
        Me.grp_ServiceList.SuspendLayout()
        CType(Me.spr_ServiceList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'spr_JigyosyoList
        '
        Me.spr_JigyosyoList.AllowUserToAddRows = False
        Me.spr_JigyosyoList.AllowUserToDeleteRows = False
        Me.spr_JigyosyoList.AllowUserToResizeColumns = False
        Me.spr_JigyosyoList.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_JigyosyoList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.spr_JigyosyoList.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.spr_JigyosyoList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.spr_JigyosyoList.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spr_JigyosyoList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.spr_JigyosyoList.ColumnHeadersHeight = 22
        Me.spr_JigyosyoList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.spr_JigyosyoList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        Me.spr_JigyosyoList.EnableHeadersVisualStyles = False
        Me.spr_JigyosyoList.Location = New System.Drawing.Point(16, 101)
        Me.spr_JigyosyoList.MultiSelect = False
        Me.spr_JigyosyoList.Name = "spr_JigyosyoList"
        Me.spr_JigyosyoList.ReadOnly = True
        Me.spr_JigyosyoList.RowHeadersVisible = False
        DataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.spr_JigyosyoList.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.spr_JigyosyoList.RowTemplate.Height = 21
        Me.spr_JigyosyoList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.spr_JigyosyoList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.spr_JigyosyoList.Size = New System.Drawing.Size(285, 380)
        Me.spr_JigyosyoList.StandardTab = True
        Me.spr_JigyosyoList.TabIndex = 2
        '
        'Column1
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column1.HeaderText = "事業所番号"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column2
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column2.HeaderText = "事業所名称"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 170
        '
        'Column3
        '
        Me.Column3.HeaderText = "Column3"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Visible = False
        Me.Column3.Width = 5
        '
        'grp_Sakusei
        '
        Me.grp_Sakusei.Controls.Add(Me.ied_Date)
        Me.grp_Sakusei.Controls.Add(Me.lbl_02)
        Me.grp_Sakusei.Controls.Add(Me.icmb_InfoKbn)
        Me.grp_Sakusei.Controls.Add(Me.lbl_01)
        Me.grp_Sakusei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_Sakusei.Location = New System.Drawing.Point(10, 30)
        Me.grp_Sakusei.Name = "grp_Sakusei"
        Me.grp_Sakusei.Size = New System.Drawing.Size(310, 568)
        Me.grp_Sakusei.TabIndex = 1
        Me.grp_Sakusei.TabStop = False
        Me.grp_Sakusei.Text = "作成情報"
        '
        'ied_Date
        '
        Me.ied_Date.AllowSpace = CustomControl.CustomTextBox.DataType.共通
        Me.ied_Date.Canhyphen = False
        Me.ied_Date.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ied_Date.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_Date.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_Date.Format = Nothing
        Me.ied_Date.Location = New System.Drawing.Point(112, 43)
        Me.ied_Date.MaxLength = 6
        Me.ied_Date.Name = "ied_Date"
        Me.ied_Date.Size = New System.Drawing.Size(115, 20)
        Me.ied_Date.TabIndex = 0
        Me.ied_Date.TabStop = False
        '
        'lbl_02
        '
        Me.lbl_02.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_02.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_02.ForeColor = System.Drawing.Color.Blue
        Me.lbl_02.Location = New System.Drawing.Point(6, 43)
        Me.lbl_02.Name = "lbl_02"
        Me.lbl_02.Size = New System.Drawing.Size(105, 21)
        Me.lbl_02.TabIndex = 0
        Me.lbl_02.Text = "提供年月"
        Me.lbl_02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'icmb_InfoKbn
        '
        Me.icmb_InfoKbn.AllowSpace = CustomControl.CustomComboBox.DataType.共通
        Me.icmb_InfoKbn.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_InfoKbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_InfoKbn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_InfoKbn.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_InfoKbn.FormattingEnabled = True
        Me.icmb_InfoKbn.IntegralHeight = False
        Me.icmb_InfoKbn.ItemHeight = 13
        Me.icmb_InfoKbn.Location = New System.Drawing.Point(112, 20)
        Me.icmb_InfoKbn.Name = "icmb_InfoKbn"
        Me.icmb_InfoKbn.Size = New System.Drawing.Size(115, 21)
        Me.icmb_InfoKbn.SubItems = CType(resources.GetObject("icmb_InfoKbn.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_InfoKbn.TabIndex = 1
        '
        'lbl_01
        '
        Me.lbl_01.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_01.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_01.ForeColor = System.Drawing.Color.Blue
        Me.lbl_01.Location = New System.Drawing.Point(6, 20)
        Me.lbl_01.Name = "lbl_01"
        Me.lbl_01.Size = New System.Drawing.Size(105, 21)
        Me.lbl_01.TabIndex = 0
        Me.lbl_01.Text = "情報区分"
        Me.lbl_01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grp_Copy
        '
        Me.grp_Copy.Controls.Add(Me.btn_Cancellation)
        Me.grp_Copy.Controls.Add(Me.btn_Correction)
        Me.grp_Copy.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_Copy.Location = New System.Drawing.Point(16, 489)
        Me.grp_Copy.Name = "grp_Copy"
        Me.grp_Copy.Size = New System.Drawing.Size(285, 98)
        Me.grp_Copy.TabIndex = 3
        Me.grp_Copy.TabStop = False
        Me.grp_Copy.Text = "参照中の給付管理票から複写作成"
        '
        'btn_Cancellation
        '
        Me.btn_Cancellation.BackColor = System.Drawing.Color.Transparent
        Me.btn_Cancellation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Cancellation.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Cancellation.Location = New System.Drawing.Point(6, 57)
        Me.btn_Cancellation.Name = "btn_Cancellation"
        Me.btn_Cancellation.Size = New System.Drawing.Size(273, 30)
        Me.btn_Cancellation.TabIndex = 4
        Me.btn_Cancellation.Text = "情報区分「取消」で作成"
        Me.btn_Cancellation.UseVisualStyleBackColor = False
        '
        'btn_Correction
        '
        Me.btn_Correction.BackColor = System.Drawing.Color.Transparent
        Me.btn_Correction.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Correction.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Correction.Location = New System.Drawing.Point(6, 19)
        Me.btn_Correction.Name = "btn_Correction"
        Me.btn_Correction.Size = New System.Drawing.Size(273, 30)
        Me.btn_Correction.TabIndex = 3
        Me.btn_Correction.Text = "情報区分「修正」で作成"
        Me.btn_Correction.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.idt_GendoKikanTo)
        Me.GroupBox1.Controls.Add(Me.idt_GendoKikanFrom)
        Me.GroupBox1.Controls.Add(Me.icmb_CareManager)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.ied_SakuseiKbn)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.icmb_Yokaigodo)
        Me.GroupBox1.Controls.Add(Me.ied_HihokensyaName)
        Me.GroupBox1.Controls.Add(Me.ied_HokensyaNo)
        Me.GroupBox1.Controls.Add(Me.grp_Consignment)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lbl_10)
        Me.GroupBox1.Controls.Add(Me.lbl_09)
        Me.GroupBox1.Controls.Add(Me.lbl_03)
        Me.GroupBox1.Controls.Add(Me.ied_SikyuuGendo)
        Me.GroupBox1.Controls.Add(Me.ied_SikyuuGendo1)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(330, 30)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(720, 185)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "被保険者情報"
        '
        'idt_GendoKikanTo
        '
        Me.idt_GendoKikanTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.idt_GendoKikanTo.CalendarType = CustomControl.JapaneseCalendarInfo.JapaneseCalendarGetType.矢印
        Me.idt_GendoKikanTo.ComboColor = System.Drawing.Color.White
        Me.idt_GendoKikanTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.idt_GendoKikanTo.Format = CustomControl.CustomDateTime.FormatType.年月日
        Me.idt_GendoKikanTo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.idt_GendoKikanTo.InitialDate = "20150401"
        Me.idt_GendoKikanTo.Location = New System.Drawing.Point(337, 64)
        Me.idt_GendoKikanTo.Name = "idt_GendoKikanTo"
        Me.idt_GendoKikanTo.Size = New System.Drawing.Size(193, 21)
        Me.idt_GendoKikanTo.TabIndex = 9
        '
        'idt_GendoKikanFrom
        '
        Me.idt_GendoKikanFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.idt_GendoKikanFrom.CalendarType = CustomControl.JapaneseCalendarInfo.JapaneseCalendarGetType.左右
        Me.idt_GendoKikanFrom.ComboColor = System.Drawing.Color.White
        Me.idt_GendoKikanFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.idt_GendoKikanFrom.Format = CustomControl.CustomDateTime.FormatType.年月日
        Me.idt_GendoKikanFrom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.idt_GendoKikanFrom.InitialDate = ""
        Me.idt_GendoKikanFrom.Location = New System.Drawing.Point(127, 64)
        Me.idt_GendoKikanFrom.Name = "idt_GendoKikanFrom"
        Me.idt_GendoKikanFrom.Size = New System.Drawing.Size(193, 21)
        Me.idt_GendoKikanFrom.TabIndex = 6
        '
        'icmb_CareManager
        '
        Me.icmb_CareManager.AllowSpace = CustomControl.CustomComboBox.DataType.共通
        Me.icmb_CareManager.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_CareManager.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_CareManager.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_CareManager.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_CareManager.FormattingEnabled = True
        Me.icmb_CareManager.IntegralHeight = False
        Me.icmb_CareManager.ItemHeight = 13
        Me.icmb_CareManager.Location = New System.Drawing.Point(127, 108)
        Me.icmb_CareManager.Name = "icmb_CareManager"
        Me.icmb_CareManager.Size = New System.Drawing.Size(583, 21)
        Me.icmb_CareManager.SubItems = CType(resources.GetObject("icmb_CareManager.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_CareManager.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(10, 108)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(115, 21)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "介護支援専門員"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ied_SakuseiKbn
        '
        Me.ied_SakuseiKbn.AllowSpace = CustomControl.CustomTextBox.DataType.共通
        Me.ied_SakuseiKbn.Canhyphen = False
        Me.ied_SakuseiKbn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ied_SakuseiKbn.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_SakuseiKbn.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_SakuseiKbn.Format = Nothing
        Me.ied_SakuseiKbn.Location = New System.Drawing.Point(127, 86)
        Me.ied_SakuseiKbn.Name = "ied_SakuseiKbn"
        Me.ied_SakuseiKbn.Size = New System.Drawing.Size(343, 20)
        Me.ied_SakuseiKbn.TabIndex = 0
        Me.ied_SakuseiKbn.TabStop = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(317, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 21)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "～"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(238, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "支給限度額"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'icmb_Yokaigodo
        '
        Me.icmb_Yokaigodo.AllowSpace = CustomControl.CustomComboBox.DataType.共通
        Me.icmb_Yokaigodo.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_Yokaigodo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_Yokaigodo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_Yokaigodo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_Yokaigodo.FormattingEnabled = True
        Me.icmb_Yokaigodo.IntegralHeight = False
        Me.icmb_Yokaigodo.ItemHeight = 13
        Me.icmb_Yokaigodo.Location = New System.Drawing.Point(127, 42)
        Me.icmb_Yokaigodo.Name = "icmb_Yokaigodo"
        Me.icmb_Yokaigodo.Size = New System.Drawing.Size(100, 21)
        Me.icmb_Yokaigodo.SubItems = CType(resources.GetObject("icmb_Yokaigodo.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_Yokaigodo.TabIndex = 5
        '
        'ied_HihokensyaName
        '
        Me.ied_HihokensyaName.AllowSpace = CustomControl.CustomTextBox.DataType.共通
        Me.ied_HihokensyaName.Canhyphen = False
        Me.ied_HihokensyaName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ied_HihokensyaName.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_HihokensyaName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_HihokensyaName.Format = Nothing
        Me.ied_HihokensyaName.Location = New System.Drawing.Point(355, 20)
        Me.ied_HihokensyaName.Name = "ied_HihokensyaName"
        Me.ied_HihokensyaName.Size = New System.Drawing.Size(250, 20)
        Me.ied_HihokensyaName.TabIndex = 0
        Me.ied_HihokensyaName.TabStop = False
        '
        'ied_HokensyaNo
        '
        Me.ied_HokensyaNo.AllowSpace = CustomControl.CustomTextBox.DataType.共通
        Me.ied_HokensyaNo.Canhyphen = False
        Me.ied_HokensyaNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ied_HokensyaNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_HokensyaNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_HokensyaNo.Format = Nothing
        Me.ied_HokensyaNo.Location = New System.Drawing.Point(127, 20)
        Me.ied_HokensyaNo.MaxLength = 10
        Me.ied_HokensyaNo.Name = "ied_HokensyaNo"
        Me.ied_HokensyaNo.Size = New System.Drawing.Size(100, 20)
        Me.ied_HokensyaNo.TabIndex = 0
        Me.ied_HokensyaNo.TabStop = False
        '
        'grp_Consignment
        '
        Me.grp_Consignment.Controls.Add(Me.icmb_ConsignmentCareManager)
        Me.grp_Consignment.Controls.Add(Me.Label10)
        Me.grp_Consignment.Controls.Add(Me.icmb_ConsignmentOffice)
        Me.grp_Consignment.Controls.Add(Me.lbl_ConsignmentOffceNo)
        Me.grp_Consignment.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Consignment.Location = New System.Drawing.Point(10, 134)
        Me.grp_Consignment.Name = "grp_Consignment"
        Me.grp_Consignment.Size = New System.Drawing.Size(700, 44)
        Me.grp_Consignment.TabIndex = 13
        Me.grp_Consignment.TabStop = False
        Me.grp_Consignment.Text = "委託先"
        '
        'icmb_ConsignmentCareManager
        '
        Me.icmb_ConsignmentCareManager.AllowSpace = CustomControl.CustomComboBox.DataType.共通
        Me.icmb_ConsignmentCareManager.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_ConsignmentCareManager.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_ConsignmentCareManager.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_ConsignmentCareManager.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_ConsignmentCareManager.FormattingEnabled = True
        Me.icmb_ConsignmentCareManager.IntegralHeight = False
        Me.icmb_ConsignmentCareManager.ItemHeight = 13
        Me.icmb_ConsignmentCareManager.Location = New System.Drawing.Point(450, 15)
        Me.icmb_ConsignmentCareManager.Name = "icmb_ConsignmentCareManager"
        Me.icmb_ConsignmentCareManager.Size = New System.Drawing.Size(244, 21)
        Me.icmb_ConsignmentCareManager.SubItems = CType(resources.GetObject("icmb_ConsignmentCareManager.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_ConsignmentCareManager.TabIndex = 14
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(333, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(115, 21)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "介護支援専門員"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'icmb_ConsignmentOffice
        '
        Me.icmb_ConsignmentOffice.AllowSpace = CustomControl.CustomComboBox.DataType.共通
        Me.icmb_ConsignmentOffice.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_ConsignmentOffice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_ConsignmentOffice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_ConsignmentOffice.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_ConsignmentOffice.FormattingEnabled = True
        Me.icmb_ConsignmentOffice.IntegralHeight = False
        Me.icmb_ConsignmentOffice.ItemHeight = 13
        Me.icmb_ConsignmentOffice.Location = New System.Drawing.Point(117, 15)
        Me.icmb_ConsignmentOffice.Name = "icmb_ConsignmentOffice"
        Me.icmb_ConsignmentOffice.Size = New System.Drawing.Size(210, 21)
        Me.icmb_ConsignmentOffice.SubItems = CType(resources.GetObject("icmb_ConsignmentOffice.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_ConsignmentOffice.TabIndex = 13
        '
        'lbl_ConsignmentOffceNo
        '
        Me.lbl_ConsignmentOffceNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_ConsignmentOffceNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ConsignmentOffceNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_ConsignmentOffceNo.ForeColor = System.Drawing.Color.Blue
        Me.lbl_ConsignmentOffceNo.Location = New System.Drawing.Point(6, 15)
        Me.lbl_ConsignmentOffceNo.Name = "lbl_ConsignmentOffceNo"
        Me.lbl_ConsignmentOffceNo.Size = New System.Drawing.Size(109, 21)
        Me.lbl_ConsignmentOffceNo.TabIndex = 0
        Me.lbl_ConsignmentOffceNo.Text = "支援事業所"
        Me.lbl_ConsignmentOffceNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(10, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(115, 21)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "作成区分"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(238, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 21)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "氏名"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_10
        '
        Me.lbl_10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_10.ForeColor = System.Drawing.Color.Blue
        Me.lbl_10.Location = New System.Drawing.Point(10, 64)
        Me.lbl_10.Name = "lbl_10"
        Me.lbl_10.Size = New System.Drawing.Size(115, 21)
        Me.lbl_10.TabIndex = 0
        Me.lbl_10.Text = "限度額適用期間"
        Me.lbl_10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_09
        '
        Me.lbl_09.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_09.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_09.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_09.ForeColor = System.Drawing.Color.Blue
        Me.lbl_09.Location = New System.Drawing.Point(10, 42)
        Me.lbl_09.Name = "lbl_09"
        Me.lbl_09.Size = New System.Drawing.Size(115, 21)
        Me.lbl_09.TabIndex = 0
        Me.lbl_09.Text = "要介護状態"
        Me.lbl_09.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_03
        '
        Me.lbl_03.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_03.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_03.ForeColor = System.Drawing.Color.Blue
        Me.lbl_03.Location = New System.Drawing.Point(10, 20)
        Me.lbl_03.Name = "lbl_03"
        Me.lbl_03.Size = New System.Drawing.Size(115, 21)
        Me.lbl_03.TabIndex = 0
        Me.lbl_03.Text = "被保険者番号"
        Me.lbl_03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ied_SikyuuGendo
        '
        Me.ied_SikyuuGendo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_SikyuuGendo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_SikyuuGendo.ForeColor = System.Drawing.Color.Black
        Me.ied_SikyuuGendo.Location = New System.Drawing.Point(356, 43)
        Me.ied_SikyuuGendo.Name = "ied_SikyuuGendo"
        Me.ied_SikyuuGendo.Size = New System.Drawing.Size(80, 17)
        Me.ied_SikyuuGendo.TabIndex = 15
        Me.ied_SikyuuGendo.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'ied_SikyuuGendo1
        '
        Me.ied_SikyuuGendo1.AllowSpace = CustomControl.CustomTextBox.DataType.共通
        Me.ied_SikyuuGendo1.Canhyphen = False
        Me.ied_SikyuuGendo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ied_SikyuuGendo1.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_SikyuuGendo1.Enabled = False
        Me.ied_SikyuuGendo1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_SikyuuGendo1.Format = Nothing
        Me.ied_SikyuuGendo1.Location = New System.Drawing.Point(355, 42)
        Me.ied_SikyuuGendo1.Name = "ied_SikyuuGendo1"
        Me.ied_SikyuuGendo1.Size = New System.Drawing.Size(82, 20)
        Me.ied_SikyuuGendo1.TabIndex = 0
        Me.ied_SikyuuGendo1.TabStop = False
        Me.ied_SikyuuGendo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btn_Commit
        '
        Me.btn_Commit.BackColor = System.Drawing.Color.Transparent
        Me.btn_Commit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Commit.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Commit.Location = New System.Drawing.Point(826, 604)
        Me.btn_Commit.Name = "btn_Commit"
        Me.btn_Commit.Size = New System.Drawing.Size(100, 30)
        Me.btn_Commit.TabIndex = 24
        Me.btn_Commit.Text = "保存"
        Me.btn_Commit.UseVisualStyleBackColor = False
        '
        'btn_Return
        '
        Me.btn_Return.BackColor = System.Drawing.Color.Transparent
        Me.btn_Return.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Return.Location = New System.Drawing.Point(943, 604)
        Me.btn_Return.Name = "btn_Return"
        Me.btn_Return.Size = New System.Drawing.Size(100, 30)
        Me.btn_Return.TabIndex = 23
        Me.btn_Return.Text = "キャンセル"
        Me.btn_Return.UseVisualStyleBackColor = False
        '
        'grp_ServiceInput
        '
        Me.grp_ServiceInput.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_ServiceInput.Controls.Add(Me.inm_Tanisuu)
        Me.grp_ServiceInput.Controls.Add(Me.ied_ServiceSyuruiName)
        Me.grp_ServiceInput.Controls.Add(Me.ied_ServiceSyuruiCode)
        Me.grp_ServiceInput.Controls.Add(Me.ied_SiteiKijunKubun)
        Me.grp_ServiceInput.Controls.Add(Me.ied_JigyosyoName)
        Me.grp_ServiceInput.Controls.Add(Me.ied_JigyoshoNo)
        Me.grp_ServiceInput.Controls.Add(Me.lbl_16)
        Me.grp_ServiceInput.Controls.Add(Me.lbl_15)
        Me.grp_ServiceInput.Controls.Add(Me.lbl_14)
        Me.grp_ServiceInput.Controls.Add(Me.lbl_13)
        Me.grp_ServiceInput.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_ServiceInput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_ServiceInput.Location = New System.Drawing.Point(435, 225)
        Me.grp_ServiceInput.Name = "grp_ServiceInput"
        Me.grp_ServiceInput.Size = New System.Drawing.Size(615, 120)
        Me.grp_ServiceInput.TabIndex = 16
        Me.grp_ServiceInput.TabStop = False
        Me.grp_ServiceInput.Text = "サービス情報入力"
        '
        'inm_Tanisuu
        '
        Me.inm_Tanisuu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.inm_Tanisuu.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.inm_Tanisuu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.inm_Tanisuu.ForeColor = System.Drawing.Color.Black
        Me.inm_Tanisuu.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.inm_Tanisuu.IsHyouji = True
        Me.inm_Tanisuu.Location = New System.Drawing.Point(120, 90)
        Me.inm_Tanisuu.MaxLength = 6
        Me.inm_Tanisuu.Name = "inm_Tanisuu"
        Me.inm_Tanisuu.NegativeColor = System.Drawing.Color.Red
        Me.inm_Tanisuu.ShortcutsEnabled = False
        Me.inm_Tanisuu.Size = New System.Drawing.Size(113, 20)
        Me.inm_Tanisuu.TabIndex = 18
        Me.inm_Tanisuu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.inm_Tanisuu.UseNegativeColor = True
        Me.inm_Tanisuu.ValueSign = CustomControl.CustomNumber.DataType.プラス
        '
        'ied_ServiceSyuruiName
        '
        Me.ied_ServiceSyuruiName.AllowSpace = CustomControl.CustomTextBox.DataType.共通
        Me.ied_ServiceSyuruiName.Canhyphen = False
        Me.ied_ServiceSyuruiName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ied_ServiceSyuruiName.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_ServiceSyuruiName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_ServiceSyuruiName.Format = Nothing
        Me.ied_ServiceSyuruiName.Location = New System.Drawing.Point(157, 68)
        Me.ied_ServiceSyuruiName.Name = "ied_ServiceSyuruiName"
        Me.ied_ServiceSyuruiName.Size = New System.Drawing.Size(427, 20)
        Me.ied_ServiceSyuruiName.TabIndex = 17
        Me.ied_ServiceSyuruiName.TabStop = False
        '
        'ied_ServiceSyuruiCode
        '
        Me.ied_ServiceSyuruiCode.AllowSpace = CustomControl.CustomTextBox.DataType.共通
        Me.ied_ServiceSyuruiCode.Canhyphen = False
        Me.ied_ServiceSyuruiCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ied_ServiceSyuruiCode.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_ServiceSyuruiCode.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_ServiceSyuruiCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ied_ServiceSyuruiCode.Format = "A9^IOQ"
        Me.ied_ServiceSyuruiCode.Location = New System.Drawing.Point(120, 68)
        Me.ied_ServiceSyuruiCode.MaxLength = 2
        Me.ied_ServiceSyuruiCode.Name = "ied_ServiceSyuruiCode"
        Me.ied_ServiceSyuruiCode.Size = New System.Drawing.Size(35, 20)
        Me.ied_ServiceSyuruiCode.TabIndex = 16
        '
        'ied_SiteiKijunKubun
        '
        Me.ied_SiteiKijunKubun.AllowSpace = CustomControl.CustomTextBox.DataType.共通
        Me.ied_SiteiKijunKubun.Canhyphen = False
        Me.ied_SiteiKijunKubun.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ied_SiteiKijunKubun.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_SiteiKijunKubun.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_SiteiKijunKubun.Format = Nothing
        Me.ied_SiteiKijunKubun.Location = New System.Drawing.Point(120, 46)
        Me.ied_SiteiKijunKubun.MaxLength = 10
        Me.ied_SiteiKijunKubun.Name = "ied_SiteiKijunKubun"
        Me.ied_SiteiKijunKubun.Size = New System.Drawing.Size(113, 20)
        Me.ied_SiteiKijunKubun.TabIndex = 0
        Me.ied_SiteiKijunKubun.TabStop = False
        '
        'ied_JigyosyoName
        '
        Me.ied_JigyosyoName.AllowSpace = CustomControl.CustomTextBox.DataType.共通
        Me.ied_JigyosyoName.Canhyphen = False
        Me.ied_JigyosyoName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ied_JigyosyoName.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_JigyosyoName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_JigyosyoName.Format = Nothing
        Me.ied_JigyosyoName.Location = New System.Drawing.Point(235, 24)
        Me.ied_JigyosyoName.Name = "ied_JigyosyoName"
        Me.ied_JigyosyoName.Size = New System.Drawing.Size(349, 20)
        Me.ied_JigyosyoName.TabIndex = 0
        Me.ied_JigyosyoName.TabStop = False
        '
        'ied_JigyoshoNo
        '
        Me.ied_JigyoshoNo.AllowSpace = CustomControl.CustomTextBox.DataType.共通
        Me.ied_JigyoshoNo.Canhyphen = False
        Me.ied_JigyoshoNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ied_JigyoshoNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_JigyoshoNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_JigyoshoNo.Format = Nothing
        Me.ied_JigyoshoNo.Location = New System.Drawing.Point(120, 24)
        Me.ied_JigyoshoNo.MaxLength = 10
        Me.ied_JigyoshoNo.Name = "ied_JigyoshoNo"
        Me.ied_JigyoshoNo.Size = New System.Drawing.Size(113, 20)
        Me.ied_JigyoshoNo.TabIndex = 0
        Me.ied_JigyoshoNo.TabStop = False
        '
        'lbl_16
        '
        Me.lbl_16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_16.ForeColor = System.Drawing.Color.Blue
        Me.lbl_16.Location = New System.Drawing.Point(8, 90)
        Me.lbl_16.Name = "lbl_16"
        Me.lbl_16.Size = New System.Drawing.Size(110, 21)
        Me.lbl_16.TabIndex = 0
        Me.lbl_16.Text = "給付単位数"
        Me.lbl_16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_15
        '
        Me.lbl_15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_15.ForeColor = System.Drawing.Color.Blue
        Me.lbl_15.Location = New System.Drawing.Point(8, 68)
        Me.lbl_15.Name = "lbl_15"
        Me.lbl_15.Size = New System.Drawing.Size(110, 21)
        Me.lbl_15.TabIndex = 0
        Me.lbl_15.Text = "サービス種類"
        Me.lbl_15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_14
        '
        Me.lbl_14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_14.ForeColor = System.Drawing.Color.Blue
        Me.lbl_14.Location = New System.Drawing.Point(8, 46)
        Me.lbl_14.Name = "lbl_14"
        Me.lbl_14.Size = New System.Drawing.Size(110, 21)
        Me.lbl_14.TabIndex = 0
        Me.lbl_14.Text = "サービス識別"
        Me.lbl_14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_13
        '
        Me.lbl_13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_13.ForeColor = System.Drawing.Color.Blue
        Me.lbl_13.Location = New System.Drawing.Point(8, 24)
        Me.lbl_13.Name = "lbl_13"
        Me.lbl_13.Size = New System.Drawing.Size(110, 21)
        Me.lbl_13.TabIndex = 0
        Me.lbl_13.Text = "サービス事業所"
        Me.lbl_13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grp_ServiceList
        '
        Me.grp_ServiceList.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_ServiceList.Controls.Add(Me.lbl_24)
        Me.grp_ServiceList.Controls.Add(Me.ied_Goukei)
        Me.grp_ServiceList.Controls.Add(Me.ied_Goukei1)
        Me.grp_ServiceList.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_ServiceList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_ServiceList.Location = New System.Drawing.Point(330, 384)
        Me.grp_ServiceList.Name = "grp_ServiceList"
        Me.grp_ServiceList.Size = New System.Drawing.Size(720, 214)
        Me.grp_ServiceList.TabIndex = 20
        Me.grp_ServiceList.TabStop = False
        Me.grp_ServiceList.Text = "サービス情報一覧"
        '
        'lbl_24
        '
        Me.lbl_24.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_24.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_24.ForeColor = System.Drawing.Color.Blue
        Me.lbl_24.Location = New System.Drawing.Point(555, 189)
        Me.lbl_24.Name = "lbl_24"
        Me.lbl_24.Size = New System.Drawing.Size(50, 21)
        Me.lbl_24.TabIndex = 0
        Me.lbl_24.Text = "合計"
        Me.lbl_24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ied_Goukei
        '
        Me.ied_Goukei.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_Goukei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_Goukei.ForeColor = System.Drawing.Color.Black
        Me.ied_Goukei.Location = New System.Drawing.Point(607, 190)
        Me.ied_Goukei.Name = "ied_Goukei"
        Me.ied_Goukei.Size = New System.Drawing.Size(84, 17)
        Me.ied_Goukei.TabIndex = 25
        Me.ied_Goukei.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'ied_Goukei1
        '
        Me.ied_Goukei1.AllowSpace = CustomControl.CustomTextBox.DataType.共通
        Me.ied_Goukei1.Canhyphen = False
        Me.ied_Goukei1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ied_Goukei1.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_Goukei1.Enabled = False
        Me.ied_Goukei1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_Goukei1.Format = Nothing
        Me.ied_Goukei1.Location = New System.Drawing.Point(606, 189)
        Me.ied_Goukei1.MaxLength = 6
        Me.ied_Goukei1.Name = "ied_Goukei1"
        Me.ied_Goukei1.Size = New System.Drawing.Size(86, 20)
        Me.ied_Goukei1.TabIndex = 0
        Me.ied_Goukei1.TabStop = False
        Me.ied_Goukei1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'spr_ServiceList
        '
        Me.spr_ServiceList.AllowUserToAddRows = False
        Me.spr_ServiceList.AllowUserToDeleteRows = False
        Me.spr_ServiceList.AllowUserToResizeColumns = False
        Me.spr_ServiceList.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_ServiceList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.spr_ServiceList.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.spr_ServiceList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.spr_ServiceList.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spr_ServiceList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.spr_ServiceList.ColumnHeadersHeight = 22
        Me.spr_ServiceList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.spr_ServiceList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10})
        Me.spr_ServiceList.EnableHeadersVisualStyles = False
        Me.spr_ServiceList.Location = New System.Drawing.Point(340, 402)
        Me.spr_ServiceList.MultiSelect = False
        Me.spr_ServiceList.Name = "spr_ServiceList"
        Me.spr_ServiceList.ReadOnly = True
        Me.spr_ServiceList.RowHeadersVisible = False
        DataGridViewCellStyle8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.spr_ServiceList.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.spr_ServiceList.RowTemplate.Height = 21
        Me.spr_ServiceList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.spr_ServiceList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.spr_ServiceList.Size = New System.Drawing.Size(695, 168)
        Me.spr_ServiceList.StandardTab = True
        Me.spr_ServiceList.TabIndex = 20
        '
        'Column4
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column4.HeaderText = ""
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 120
        '
        'Column5
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column5.HeaderText = ""
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 160
        '
        'Column6
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column6.HeaderText = "サービス識別"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column6.Width = 140
        '
        'Column7
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column7.HeaderText = ""
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 50
        '
        'Column8
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle13
        Me.Column8.HeaderText = ""
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Width = 140
        '
        'Column9
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "###,##0"
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle14
        Me.Column9.HeaderText = "単位数"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column9.Width = 70
        '
        'Column10
        '
        Me.Column10.HeaderText = "Column10"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column10.Visible = False
        Me.Column10.Width = 5
        '
        'btn_Delete
        '
        Me.btn_Delete.BackColor = System.Drawing.Color.Transparent
        Me.btn_Delete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Delete.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Delete.Location = New System.Drawing.Point(920, 352)
        Me.btn_Delete.Name = "btn_Delete"
        Me.btn_Delete.Size = New System.Drawing.Size(100, 30)
        Me.btn_Delete.TabIndex = 22
        Me.btn_Delete.Text = "行削除"
        Me.btn_Delete.UseVisualStyleBackColor = False
        '
        'DataGridView1
        '
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridView1.ColumnHeadersHeight = 22
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column11})
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(341, 403)
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridView1.Size = New System.Drawing.Size(280, 21)
        Me.DataGridView1.TabIndex = 0
        Me.DataGridView1.TabStop = False
        '
        'Column11
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle17
        Me.Column11.HeaderText = "サービス事業所"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column11.Width = 280
        '
        'DataGridView2
        '
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.DataGridView2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridView2.ColumnHeadersHeight = 22
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1})
        Me.DataGridView2.EnableHeadersVisualStyles = False
        Me.DataGridView2.Location = New System.Drawing.Point(761, 403)
        Me.DataGridView2.Name = "DataGridView2"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.RowTemplate.Height = 21
        Me.DataGridView2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridView2.Size = New System.Drawing.Size(190, 21)
        Me.DataGridView2.TabIndex = 0
        Me.DataGridView2.TabStop = False
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn1.HeaderText = "サービス種類"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 190
        '
        'btn_Right
        '
        Me.btn_Right.BackColor = System.Drawing.Color.Transparent
        Me.btn_Right.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Right.Image = Global.My.Resources.Resources.btn_right_2
        Me.btn_Right.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_Right.Location = New System.Drawing.Point(361, 266)
        Me.btn_Right.Name = "btn_Right"
        Me.btn_Right.Size = New System.Drawing.Size(43, 48)
        Me.btn_Right.TabIndex = 15
        Me.btn_Right.Text = "選択"
        Me.btn_Right.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Right.UseVisualStyleBackColor = False
        '
        'btn_Down
        '
        Me.btn_Down.BackColor = System.Drawing.Color.Transparent
        Me.btn_Down.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Down.Image = Global.My.Resources.Resources.btn_down_touroku
        Me.btn_Down.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Down.Location = New System.Drawing.Point(560, 352)
        Me.btn_Down.Name = "btn_Down"
        Me.btn_Down.Size = New System.Drawing.Size(113, 30)
        Me.btn_Down.TabIndex = 19
        Me.btn_Down.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Down.UseVisualStyleBackColor = False
        '
        'btn_Up
        '
        Me.btn_Up.BackColor = System.Drawing.Color.Transparent
        Me.btn_Up.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Up.Image = Global.My.Resources.Resources.btn_up_syusei
        Me.btn_Up.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Up.Location = New System.Drawing.Point(687, 352)
        Me.btn_Up.Name = "btn_Up"
        Me.btn_Up.Size = New System.Drawing.Size(113, 30)
        Me.btn_Up.TabIndex = 21
        Me.btn_Up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Up.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackgroundImage = Global.My.Resources.Resources.MenuStrip_BackImage
        Me.MenuStrip1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem, Me.mnu_UserLedgerForm, Me.mnu_InsuranceLedgerForm, Me.mnu_OfficeLedgerControl})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(1064, 22)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem
        '
        Me.ToolStripMenuItem.AutoSize = False
        Me.ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_Manual})
        Me.ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, -2, 0, 0)
        Me.ToolStripMenuItem.Name = "ToolStripMenuItem"
        Me.ToolStripMenuItem.Size = New System.Drawing.Size(64, 20)
        Me.ToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        'mnu_Manual
        '
        Me.mnu_Manual.Name = "mnu_Manual"
        Me.mnu_Manual.Size = New System.Drawing.Size(156, 22)
        Me.mnu_Manual.Text = "マニュアル(&M)"
        '
        'mnu_UserLedgerForm
        '
        Me.mnu_UserLedgerForm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnu_UserLedgerForm.AutoSize = False
        Me.mnu_UserLedgerForm.Margin = New System.Windows.Forms.Padding(0, -2, 0, 0)
        Me.mnu_UserLedgerForm.Name = "mnu_UserLedgerForm"
        Me.mnu_UserLedgerForm.Size = New System.Drawing.Size(118, 20)
        Me.mnu_UserLedgerForm.Text = "利用者台帳を参照"
        '
        'mnu_InsuranceLedgerForm
        '
        Me.mnu_InsuranceLedgerForm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnu_InsuranceLedgerForm.AutoSize = False
        Me.mnu_InsuranceLedgerForm.Margin = New System.Windows.Forms.Padding(0, -2, 0, 0)
        Me.mnu_InsuranceLedgerForm.Name = "mnu_InsuranceLedgerForm"
        Me.mnu_InsuranceLedgerForm.Size = New System.Drawing.Size(118, 20)
        Me.mnu_InsuranceLedgerForm.Text = "保険者台帳を参照"
        '
        'mnu_OfficeLedgerControl
        '
        Me.mnu_OfficeLedgerControl.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnu_OfficeLedgerControl.AutoSize = False
        Me.mnu_OfficeLedgerControl.Margin = New System.Windows.Forms.Padding(0, -2, 0, 0)
        Me.mnu_OfficeLedgerControl.Name = "mnu_OfficeLedgerControl"
        Me.mnu_OfficeLedgerControl.Size = New System.Drawing.Size(118, 20)
        Me.mnu_OfficeLedgerControl.Text = "事業所台帳を参照"
        '
        'BenefitInputControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1064, 642)
        Me.Controls.Add(Me.grp_Copy)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.btn_Right)
        Me.Controls.Add(Me.btn_Down)
        Me.Controls.Add(Me.btn_Up)
        Me.Controls.Add(Me.btn_Delete)
        Me.Controls.Add(Me.spr_ServiceList)
        Me.Controls.Add(Me.spr_JigyosyoList)
        Me.Controls.Add(Me.grp_Sakusei)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_Commit)
        Me.Controls.Add(Me.btn_Return)
        Me.Controls.Add(Me.grp_ServiceInput)
        Me.Controls.Add(Me.grp_ServiceList)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "BenefitInputControl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "簡易入力ソフト "
        CType(Me.spr_JigyosyoList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Sakusei.ResumeLayout(False)
        Me.grp_Sakusei.PerformLayout()
        Me.grp_Copy.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grp_Consignment.ResumeLayout(False)
        Me.grp_ServiceInput.ResumeLayout(False)
        Me.grp_ServiceInput.PerformLayout()
        Me.grp_ServiceList.ResumeLayout(False)
        Me.grp_ServiceList.PerformLayout()
        CType(Me.spr_ServiceList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
