Namespace UI.Benefit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BenefitUserListControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BenefitUserListControl))
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tlb_Menu = New System.Windows.Forms.ToolBar()
        Me.tlb_btn_Return = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep1 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_New = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep2 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_Open = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep3 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_Delete = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep4 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_Reference = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep5 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_Print = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep6 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_BatchPrint = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep7 = New System.Windows.Forms.ToolBarButton()
        Me.tlb_btn_Maniaru = New System.Windows.Forms.ToolBarButton()
        Me.tlb_Sep8 = New System.Windows.Forms.ToolBarButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btn_Reset = New System.Windows.Forms.Button()
        Me.lbl_Teikyo = New System.Windows.Forms.Label()
        Me.grp_Sakusei = New System.Windows.Forms.GroupBox()
        Me.btn_Settei = New System.Windows.Forms.Button()
        Me.idt_Date = New CustomControl.CustomDateTime()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grp_Riyousya = New System.Windows.Forms.GroupBox()
        Me.icmb_Hyoji = New CustomControl.CustomComboBox()
        Me.lbl_Count = New System.Windows.Forms.Label()
        Me.lbl_Ninzu = New System.Windows.Forms.Label()
        Me.gtab_AkasatanaSort = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.spr_List3 = New System.Windows.Forms.DataGridView()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.spr_List2 = New System.Windows.Forms.DataGridView()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.spr_List = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Manual = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_UserLedgerForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_InsuranceLedgerForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_OfficeLedgerControl = New System.Windows.Forms.ToolStripMenuItem()
        Me.grp_Sakusei.SuspendLayout()
        Me.grp_Riyousya.SuspendLayout()
        Me.gtab_AkasatanaSort.SuspendLayout()
        CType(Me.spr_List3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_List2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlb_Menu
        '
        Me.tlb_Menu.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tlb_Menu.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tlb_btn_Return, Me.tlb_Sep1, Me.tlb_btn_New, Me.tlb_Sep2, Me.tlb_btn_Open, Me.tlb_Sep3, Me.tlb_btn_Delete, Me.tlb_Sep4, Me.tlb_btn_Reference, Me.tlb_Sep5, Me.tlb_btn_Print, Me.tlb_Sep6, Me.tlb_btn_BatchPrint, Me.tlb_Sep7, Me.tlb_btn_Maniaru, Me.tlb_Sep8})
        Me.tlb_Menu.ButtonSize = New System.Drawing.Size(100, 50)
        Me.tlb_Menu.Divider = False
        Me.tlb_Menu.Dock = System.Windows.Forms.DockStyle.None
        Me.tlb_Menu.DropDownArrows = True
        Me.tlb_Menu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tlb_Menu.ImageList = Me.ImageList1
        Me.tlb_Menu.Location = New System.Drawing.Point(190, 22)
        Me.tlb_Menu.Margin = New System.Windows.Forms.Padding(0)
        Me.tlb_Menu.Name = "tlb_Menu"
        Me.tlb_Menu.ShowToolTips = True
        Me.tlb_Menu.Size = New System.Drawing.Size(870, 56)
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
        'tlb_btn_Open
        '
        Me.tlb_btn_Open.ImageIndex = 16
        Me.tlb_btn_Open.Name = "tlb_btn_Open"
        Me.tlb_btn_Open.Text = "編集"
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
        'tlb_btn_Reference
        '
        Me.tlb_btn_Reference.ImageIndex = 13
        Me.tlb_btn_Reference.Name = "tlb_btn_Reference"
        Me.tlb_btn_Reference.Text = "参照"
        '
        'tlb_Sep5
        '
        Me.tlb_Sep5.Name = "tlb_Sep5"
        Me.tlb_Sep5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tlb_btn_Print
        '
        Me.tlb_btn_Print.ImageKey = "Meu5"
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
        Me.tlb_btn_BatchPrint.ImageKey = "Meu5"
        Me.tlb_btn_BatchPrint.Name = "tlb_btn_BatchPrint"
        Me.tlb_btn_BatchPrint.Text = "一括印刷"
        '
        'tlb_Sep7
        '
        Me.tlb_Sep7.Name = "tlb_Sep7"
        Me.tlb_Sep7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tlb_btn_Maniaru
        '
        Me.tlb_btn_Maniaru.ImageKey = "manyuaru.png"
        Me.tlb_btn_Maniaru.Name = "tlb_btn_Maniaru"
        Me.tlb_btn_Maniaru.Text = "マニュアル"
        '
        'tlb_Sep8
        '
        Me.tlb_Sep8.Name = "tlb_Sep8"
        Me.tlb_Sep8.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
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
        Me.ImageList1.Images.SetKeyName(16, "edit_orange.png")
        Me.ImageList1.Images.SetKeyName(17, "manyuaru.png")
        '
        'btn_Reset
        '
        Me.btn_Reset.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Reset.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Reset.Location = New System.Drawing.Point(176, 52)
        Me.btn_Reset.Name = "btn_Reset"
        Me.btn_Reset.Size = New System.Drawing.Size(100, 30)
        Me.btn_Reset.TabIndex = 6
        Me.btn_Reset.Text = "リセット"
        '
        'lbl_Teikyo
        '
        Me.lbl_Teikyo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Teikyo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Teikyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Teikyo.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Teikyo.Location = New System.Drawing.Point(8, 22)
        Me.lbl_Teikyo.Name = "lbl_Teikyo"
        Me.lbl_Teikyo.Size = New System.Drawing.Size(77, 21)
        Me.lbl_Teikyo.TabIndex = 0
        Me.lbl_Teikyo.Text = "提供年月"
        Me.lbl_Teikyo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grp_Sakusei
        '
        Me.grp_Sakusei.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_Sakusei.Controls.Add(Me.btn_Settei)
        Me.grp_Sakusei.Controls.Add(Me.idt_Date)
        Me.grp_Sakusei.Controls.Add(Me.btn_Reset)
        Me.grp_Sakusei.Controls.Add(Me.lbl_Teikyo)
        Me.grp_Sakusei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_Sakusei.Location = New System.Drawing.Point(10, 84)
        Me.grp_Sakusei.Name = "grp_Sakusei"
        Me.grp_Sakusei.Size = New System.Drawing.Size(315, 89)
        Me.grp_Sakusei.TabIndex = 2
        Me.grp_Sakusei.TabStop = False
        Me.grp_Sakusei.Text = "作成情報"
        '
        'btn_Settei
        '
        Me.btn_Settei.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Settei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Settei.Location = New System.Drawing.Point(175, 52)
        Me.btn_Settei.Name = "btn_Settei"
        Me.btn_Settei.Size = New System.Drawing.Size(100, 30)
        Me.btn_Settei.TabIndex = 5
        Me.btn_Settei.Text = "設定"
        '
        'idt_Date
        '
        Me.idt_Date.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.idt_Date.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.idt_Date.CalendarType = CustomControl.JapaneseCalendarInfo.JapaneseCalendarGetType.YMonthCalendar
        Me.idt_Date.ComboColor = System.Drawing.Color.White
        Me.idt_Date.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.idt_Date.Format = CustomControl.CustomDateTime.FormatType.YYYYNENMM
        Me.idt_Date.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.idt_Date.Location = New System.Drawing.Point(91, 22)
        Me.idt_Date.Name = "idt_Date"
        Me.idt_Date.Size = New System.Drawing.Size(193, 21)
        Me.idt_Date.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(10, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 34)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "給付管理票"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp_Riyousya
        '
        Me.grp_Riyousya.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_Riyousya.Controls.Add(Me.icmb_Hyoji)
        Me.grp_Riyousya.Controls.Add(Me.lbl_Count)
        Me.grp_Riyousya.Controls.Add(Me.lbl_Ninzu)
        Me.grp_Riyousya.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_Riyousya.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Riyousya.Location = New System.Drawing.Point(10, 192)
        Me.grp_Riyousya.Name = "grp_Riyousya"
        Me.grp_Riyousya.Size = New System.Drawing.Size(1038, 444)
        Me.grp_Riyousya.TabIndex = 7
        Me.grp_Riyousya.TabStop = False
        Me.grp_Riyousya.Text = "利用者一覧"
        '
        'icmb_Hyoji
        '
        Me.icmb_Hyoji.AllowSpace = CustomControl.CustomComboBox.DataType.All
        Me.icmb_Hyoji.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_Hyoji.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_Hyoji.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_Hyoji.FormattingEnabled = True
        Me.icmb_Hyoji.IntegralHeight = False
        Me.icmb_Hyoji.Location = New System.Drawing.Point(4, 15)
        Me.icmb_Hyoji.Name = "icmb_Hyoji"
        Me.icmb_Hyoji.Size = New System.Drawing.Size(196, 21)
        Me.icmb_Hyoji.SubItems = CType(resources.GetObject("icmb_Hyoji.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_Hyoji.TabIndex = 7
        '
        'lbl_Count
        '
        Me.lbl_Count.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Count.Location = New System.Drawing.Point(956, 15)
        Me.lbl_Count.Name = "lbl_Count"
        Me.lbl_Count.Size = New System.Drawing.Size(59, 18)
        Me.lbl_Count.TabIndex = 1
        Me.lbl_Count.Text = "999 名"
        Me.lbl_Count.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Ninzu
        '
        Me.lbl_Ninzu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Ninzu.Location = New System.Drawing.Point(853, 15)
        Me.lbl_Ninzu.Name = "lbl_Ninzu"
        Me.lbl_Ninzu.Size = New System.Drawing.Size(110, 18)
        Me.lbl_Ninzu.TabIndex = 4
        Me.lbl_Ninzu.Text = "作成対象人数："
        Me.lbl_Ninzu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gtab_AkasatanaSort
        '
        Me.gtab_AkasatanaSort.Controls.Add(Me.TabPage1)
        Me.gtab_AkasatanaSort.Controls.Add(Me.TabPage2)
        Me.gtab_AkasatanaSort.Controls.Add(Me.TabPage3)
        Me.gtab_AkasatanaSort.Controls.Add(Me.TabPage4)
        Me.gtab_AkasatanaSort.Controls.Add(Me.TabPage5)
        Me.gtab_AkasatanaSort.Controls.Add(Me.TabPage6)
        Me.gtab_AkasatanaSort.Controls.Add(Me.TabPage7)
        Me.gtab_AkasatanaSort.Controls.Add(Me.TabPage8)
        Me.gtab_AkasatanaSort.Controls.Add(Me.TabPage9)
        Me.gtab_AkasatanaSort.Controls.Add(Me.TabPage10)
        Me.gtab_AkasatanaSort.Controls.Add(Me.TabPage11)
        Me.gtab_AkasatanaSort.Controls.Add(Me.TabPage12)
        Me.gtab_AkasatanaSort.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gtab_AkasatanaSort.Location = New System.Drawing.Point(21, 609)
        Me.gtab_AkasatanaSort.Name = "gtab_AkasatanaSort"
        Me.gtab_AkasatanaSort.SelectedIndex = 0
        Me.gtab_AkasatanaSort.Size = New System.Drawing.Size(1026, 22)
        Me.gtab_AkasatanaSort.TabIndex = 9
        '
        'TabPage1
        '
        Me.TabPage1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1018, 0)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "   すべて   "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1018, 0)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "    ア    "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1018, 0)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "    カ    "
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1018, 0)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "    サ    "
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1018, 0)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "    タ    "
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Location = New System.Drawing.Point(4, 23)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1018, 0)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "    ナ    "
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Location = New System.Drawing.Point(4, 23)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1018, 0)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "    ハ    "
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Location = New System.Drawing.Point(4, 23)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1018, 0)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "    マ    "
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Location = New System.Drawing.Point(4, 23)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(1018, 0)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "    ヤ    "
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'TabPage10
        '
        Me.TabPage10.Location = New System.Drawing.Point(4, 23)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(1018, 0)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "    ラ    "
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'TabPage11
        '
        Me.TabPage11.Location = New System.Drawing.Point(4, 23)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(1018, 0)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "    ワ    "
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'TabPage12
        '
        Me.TabPage12.Location = New System.Drawing.Point(4, 23)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(1018, 0)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "   その他    "
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'spr_List3
        '
        Me.spr_List3.AllowUserToAddRows = False
        Me.spr_List3.AllowUserToDeleteRows = False
        Me.spr_List3.AllowUserToResizeColumns = False
        Me.spr_List3.AllowUserToResizeRows = False
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle36.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_List3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle36
        Me.spr_List3.BackgroundColor = System.Drawing.Color.White
        Me.spr_List3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.spr_List3.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle37.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spr_List3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.spr_List3.ColumnHeadersHeight = 22
        Me.spr_List3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.spr_List3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column11})
        Me.spr_List3.EnableHeadersVisualStyles = False
        Me.spr_List3.Location = New System.Drawing.Point(451, 241)
        Me.spr_List3.MultiSelect = False
        Me.spr_List3.Name = "spr_List3"
        Me.spr_List3.ReadOnly = True
        Me.spr_List3.RowHeadersVisible = False
        Me.spr_List3.RowTemplate.Height = 21
        Me.spr_List3.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.spr_List3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.spr_List3.Size = New System.Drawing.Size(126, 27)
        Me.spr_List3.TabIndex = 10
        Me.spr_List3.TabStop = False
        '
        'Column11
        '
        DataGridViewCellStyle38.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle38
        Me.Column11.HeaderText = "給付管理票作成済"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column11.Width = 126
        '
        'spr_List2
        '
        Me.spr_List2.AllowUserToAddRows = False
        Me.spr_List2.AllowUserToDeleteRows = False
        Me.spr_List2.AllowUserToResizeColumns = False
        Me.spr_List2.AllowUserToResizeRows = False
        Me.spr_List2.BackgroundColor = System.Drawing.SystemColors.Window
        Me.spr_List2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.spr_List2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle39.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spr_List2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle39
        Me.spr_List2.ColumnHeadersHeight = 22
        Me.spr_List2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.spr_List2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column12, Me.Column13, Me.Column14})
        Me.spr_List2.EnableHeadersVisualStyles = False
        Me.spr_List2.Location = New System.Drawing.Point(449, 261)
        Me.spr_List2.MultiSelect = False
        Me.spr_List2.Name = "spr_List2"
        Me.spr_List2.ReadOnly = True
        Me.spr_List2.RowHeadersVisible = False
        DataGridViewCellStyle40.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle40.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.spr_List2.RowsDefaultCellStyle = DataGridViewCellStyle40
        Me.spr_List2.RowTemplate.Height = 21
        Me.spr_List2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.spr_List2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.spr_List2.Size = New System.Drawing.Size(128, 19)
        Me.spr_List2.TabIndex = 11
        Me.spr_List2.TabStop = False
        '
        'Column12
        '
        DataGridViewCellStyle41.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle41
        Me.Column12.HeaderText = "新規"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column12.Width = 43
        '
        'Column13
        '
        Me.Column13.HeaderText = "修正"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column13.Width = 43
        '
        'Column14
        '
        Me.Column14.HeaderText = "取消"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column14.Width = 45
        '
        'spr_List
        '
        Me.spr_List.AllowUserToAddRows = False
        Me.spr_List.AllowUserToDeleteRows = False
        Me.spr_List.AllowUserToResizeColumns = False
        Me.spr_List.AllowUserToResizeRows = False
        DataGridViewCellStyle42.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle42.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_List.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle42
        Me.spr_List.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.spr_List.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.spr_List.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle43.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spr_List.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle43
        Me.spr_List.ColumnHeadersHeight = 44
        Me.spr_List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.spr_List.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column8, Me.Column9, Me.Column10, Me.Column7, Me.Column16, Me.Column15})
        Me.spr_List.EnableHeadersVisualStyles = False
        Me.spr_List.Location = New System.Drawing.Point(22, 238)
        Me.spr_List.MultiSelect = False
        Me.spr_List.Name = "spr_List"
        Me.spr_List.ReadOnly = True
        Me.spr_List.RowHeadersVisible = False
        DataGridViewCellStyle44.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle44.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.Color.Black
        Me.spr_List.RowsDefaultCellStyle = DataGridViewCellStyle44
        Me.spr_List.RowTemplate.Height = 21
        Me.spr_List.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.spr_List.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.spr_List.Size = New System.Drawing.Size(1019, 371)
        Me.spr_List.StandardTab = True
        Me.spr_List.TabIndex = 8
        '
        'Column1
        '
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle45.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle45
        Me.Column1.HeaderText = "氏名"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 226
        '
        'Column2
        '
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle46.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle46.Format = "9999999999"
        DataGridViewCellStyle46.NullValue = Nothing
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle46
        Me.Column2.HeaderText = "            被保険者番号             "
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column3
        '
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle47.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle47.Format = "999999"
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle47
        Me.Column3.HeaderText = "証記載保険者"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column4
        '
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle48.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle48
        Me.Column4.HeaderText = ""
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 43
        '
        'Column5
        '
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle49.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle49
        Me.Column5.HeaderText = ""
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 43
        '
        'Column6
        '
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle50.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle50
        Me.Column6.HeaderText = ""
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column6.Width = 42
        '
        'Column8
        '
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle51.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle51
        Me.Column8.HeaderText = "要介護状態"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Width = 85
        '
        'Column9
        '
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle52.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle52.Format = "999999"
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle52
        Me.Column9.HeaderText = "介護支援専門員"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column9.Width = 112
        '
        'Column10
        '
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle53.Format = "###,###"
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle53
        Me.Column10.HeaderText = "合計単位数"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column10.Width = 85
        '
        'Column7
        '
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle54.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle54
        Me.Column7.HeaderText = "送付ﾌｧｲﾙ作成済"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 80
        '
        'Column16
        '
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle55.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle55.Format = "###,###"
        Me.Column16.DefaultCellStyle = DataGridViewCellStyle55
        Me.Column16.HeaderText = "合計単位数"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        Me.Column16.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column16.Width = 85
        '
        'Column15
        '
        DataGridViewCellStyle56.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Column15.DefaultCellStyle = DataGridViewCellStyle56
        Me.Column15.HeaderText = "Column15"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column15.Visible = False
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
        Me.ToolStripMenuItem.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, -2, 0, 0)
        Me.ToolStripMenuItem.Name = "ToolStripMenuItem"
        Me.ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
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
        Me.mnu_UserLedgerForm.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.mnu_UserLedgerForm.Name = "mnu_UserLedgerForm"
        Me.mnu_UserLedgerForm.Size = New System.Drawing.Size(116, 18)
        Me.mnu_UserLedgerForm.Text = "利用者台帳を参照"
        '
        'mnu_InsuranceLedgerForm
        '
        Me.mnu_InsuranceLedgerForm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnu_InsuranceLedgerForm.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.mnu_InsuranceLedgerForm.Name = "mnu_InsuranceLedgerForm"
        Me.mnu_InsuranceLedgerForm.Size = New System.Drawing.Size(116, 18)
        Me.mnu_InsuranceLedgerForm.Text = "保険者台帳を参照"
        '
        'mnu_OfficeLedgerControl
        '
        Me.mnu_OfficeLedgerControl.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnu_OfficeLedgerControl.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.mnu_OfficeLedgerControl.Name = "mnu_OfficeLedgerControl"
        Me.mnu_OfficeLedgerControl.Size = New System.Drawing.Size(116, 18)
        Me.mnu_OfficeLedgerControl.Text = "事業所台帳を参照"
        '
        'BenefitUserListControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1064, 642)
        Me.Controls.Add(Me.gtab_AkasatanaSort)
        Me.Controls.Add(Me.tlb_Menu)
        Me.Controls.Add(Me.grp_Sakusei)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.spr_List2)
        Me.Controls.Add(Me.spr_List3)
        Me.Controls.Add(Me.spr_List)
        Me.Controls.Add(Me.grp_Riyousya)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "BenefitUserListControl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "簡易入力ソフト"
        Me.grp_Sakusei.ResumeLayout(False)
        Me.grp_Riyousya.ResumeLayout(False)
        Me.gtab_AkasatanaSort.ResumeLayout(False)
        CType(Me.spr_List3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_List2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_UserLedgerForm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_InsuranceLedgerForm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_OfficeLedgerControl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlb_Menu As System.Windows.Forms.ToolBar
    Friend WithEvents tlb_Sep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_btn_New As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Sep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_btn_Open As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Sep3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_btn_Delete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Sep4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_btn_Reference As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Sep5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_btn_Print As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Sep6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_btn_BatchPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Sep7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents icmb_Hyoji As CustomControl.CustomComboBox
    Friend WithEvents idt_Date As CustomControl.CustomDateTime
    Friend WithEvents btn_Reset As System.Windows.Forms.Button
    Friend WithEvents lbl_Teikyo As System.Windows.Forms.Label
    Friend WithEvents grp_Sakusei As System.Windows.Forms.GroupBox
    Friend WithEvents btn_Settei As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grp_Riyousya As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Count As System.Windows.Forms.Label
    Friend WithEvents lbl_Ninzu As System.Windows.Forms.Label
    Friend WithEvents spr_List3 As System.Windows.Forms.DataGridView
    Friend WithEvents spr_List2 As System.Windows.Forms.DataGridView
    Friend WithEvents spr_List As System.Windows.Forms.DataGridView
    Friend WithEvents gtab_AkasatanaSort As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents tlb_btn_Edit As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Sep8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tlb_btn_Return As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_btn_Maniaru As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnu_Manual As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
