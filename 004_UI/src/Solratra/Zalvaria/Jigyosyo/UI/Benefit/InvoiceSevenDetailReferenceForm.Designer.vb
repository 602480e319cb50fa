Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InvoiceSevenDetailReferenceForm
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
        Me.components = New System.ComponentModel.Container
        Me.DropDownButton4 = New GrapeCity.Win.Editors.DropDownButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.ied_SeikyuuGaku = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.ied_TanisuuTanka = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton17 = New GrapeCity.Win.Editors.DropDownButton
        Me.DropDownButton16 = New GrapeCity.Win.Editors.DropDownButton
        Me.ied_Tannisuu = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.DropDownButton15 = New GrapeCity.Win.Editors.DropDownButton
        Me.ied_Tekiyo = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.grp_User = New System.Windows.Forms.GroupBox
        Me.ied_CareManagerName = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton12 = New GrapeCity.Win.Editors.DropDownButton
        Me.ied_CareManagerNo = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton11 = New GrapeCity.Win.Editors.DropDownButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.ied_SakuseiIraiTodokedeDate = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton10 = New GrapeCity.Win.Editors.DropDownButton
        Me.ied_NinteiYukoKikanTo = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton9 = New GrapeCity.Win.Editors.DropDownButton
        Me.ied_NinteiYukoKikanFrom = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton7 = New GrapeCity.Win.Editors.DropDownButton
        Me.ied_Yokaigodo = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton3 = New GrapeCity.Win.Editors.DropDownButton
        Me.ied_HihokensyaName = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton2 = New GrapeCity.Win.Editors.DropDownButton
        Me.ied_JukyushaNo = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton8 = New GrapeCity.Win.Editors.DropDownButton
        Me.ied_FutansyaNo = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton6 = New GrapeCity.Win.Editors.DropDownButton
        Me.ied_HokensyaNo = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton5 = New GrapeCity.Win.Editors.DropDownButton
        Me.ied_HihokensyaNo = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton1 = New GrapeCity.Win.Editors.DropDownButton
        Me.Label20 = New System.Windows.Forms.Label
        Me.lbl_YokaigodoBefore = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.DropDownButton14 = New GrapeCity.Win.Editors.DropDownButton
        Me.GcShortcut1 = New GrapeCity.Win.Editors.GcShortcut(Me.components)
        Me.ied_ServiceCode = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.DropDownButton13 = New GrapeCity.Win.Editors.DropDownButton
        Me.ied_ServiceName = New GrapeCity.Win.Editors.GcTextBox(Me.components)
        Me.btn_Commit = New System.Windows.Forms.Button
        Me.lbl_03 = New System.Windows.Forms.Label
        Me.lbl_02 = New System.Windows.Forms.Label
        Me.lbl_21 = New System.Windows.Forms.Label
        Me.lbl_20 = New System.Windows.Forms.Label
        Me.lbl_19 = New System.Windows.Forms.Label
        Me.lbl_18 = New System.Windows.Forms.Label
        Me.lbl_17 = New System.Windows.Forms.Label
        Me.grp_Service = New System.Windows.Forms.GroupBox
        Me.btn_Cancel = New System.Windows.Forms.Button
        CType(Me.ied_SeikyuuGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_TanisuuTanka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_Tannisuu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_Tekiyo, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.ied_ServiceCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ied_ServiceName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Service.SuspendLayout()
        Me.SuspendLayout()
        '
        'DropDownButton4
        '
        Me.DropDownButton4.Enabled = False
        Me.DropDownButton4.Name = "DropDownButton4"
        Me.DropDownButton4.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(10, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "摘要"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ied_SeikyuuGaku
        '
        Me.ied_SeikyuuGaku.BackColor = System.Drawing.Color.White
        Me.ied_SeikyuuGaku.ContentAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.ied_SeikyuuGaku.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_SeikyuuGaku.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_SeikyuuGaku.Enabled = False
        Me.ied_SeikyuuGaku.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Flat
        Me.ied_SeikyuuGaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_SeikyuuGaku.Location = New System.Drawing.Point(233, 114)
        Me.ied_SeikyuuGaku.Name = "ied_SeikyuuGaku"
        Me.GcShortcut1.SetShortcuts(Me.ied_SeikyuuGaku, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {CType(Me.ied_SeikyuuGaku, Object)}, New String() {"ShortcutClear"}))
        Me.ied_SeikyuuGaku.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton4})
        Me.ied_SeikyuuGaku.Size = New System.Drawing.Size(54, 20)
        Me.ied_SeikyuuGaku.TabIndex = 13
        '
        'ied_TanisuuTanka
        '
        Me.ied_TanisuuTanka.BackColor = System.Drawing.Color.White
        Me.ied_TanisuuTanka.ContentAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.ied_TanisuuTanka.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_TanisuuTanka.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_TanisuuTanka.Enabled = False
        Me.ied_TanisuuTanka.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Flat
        Me.ied_TanisuuTanka.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_TanisuuTanka.Location = New System.Drawing.Point(125, 114)
        Me.ied_TanisuuTanka.Name = "ied_TanisuuTanka"
        Me.GcShortcut1.SetShortcuts(Me.ied_TanisuuTanka, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {CType(Me.ied_TanisuuTanka, Object)}, New String() {"ShortcutClear"}))
        Me.ied_TanisuuTanka.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton17})
        Me.ied_TanisuuTanka.Size = New System.Drawing.Size(40, 20)
        Me.ied_TanisuuTanka.TabIndex = 10
        '
        'DropDownButton17
        '
        Me.DropDownButton17.Enabled = False
        Me.DropDownButton17.Name = "DropDownButton17"
        Me.DropDownButton17.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'DropDownButton16
        '
        Me.DropDownButton16.Enabled = False
        Me.DropDownButton16.Name = "DropDownButton16"
        Me.DropDownButton16.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'ied_Tannisuu
        '
        Me.ied_Tannisuu.BackColor = System.Drawing.Color.White
        Me.ied_Tannisuu.ContentAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.ied_Tannisuu.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_Tannisuu.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_Tannisuu.Enabled = False
        Me.ied_Tannisuu.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Flat
        Me.ied_Tannisuu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_Tannisuu.Location = New System.Drawing.Point(19, 114)
        Me.ied_Tannisuu.Name = "ied_Tannisuu"
        Me.GcShortcut1.SetShortcuts(Me.ied_Tannisuu, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {CType(Me.ied_Tannisuu, Object)}, New String() {"ShortcutClear"}))
        Me.ied_Tannisuu.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton16})
        Me.ied_Tannisuu.Size = New System.Drawing.Size(40, 20)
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
        'DropDownButton15
        '
        Me.DropDownButton15.Name = "DropDownButton15"
        Me.DropDownButton15.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'ied_Tekiyo
        '
        Me.ied_Tekiyo.BackColor = System.Drawing.Color.White
        Me.ied_Tekiyo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_Tekiyo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_Tekiyo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_Tekiyo.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Flat
        Me.ied_Tekiyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_Tekiyo.Format = "Aa9"
        Me.ied_Tekiyo.HighlightText = True
        Me.ied_Tekiyo.Location = New System.Drawing.Point(111, 66)
        Me.ied_Tekiyo.MaxLength = 20
        Me.ied_Tekiyo.Name = "ied_Tekiyo"
        Me.GcShortcut1.SetShortcuts(Me.ied_Tekiyo, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {CType(Me.ied_Tekiyo, Object)}, New String() {"ShortcutClear"}))
        Me.ied_Tekiyo.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton15})
        Me.ied_Tekiyo.Size = New System.Drawing.Size(129, 20)
        Me.ied_Tekiyo.TabIndex = 5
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
        Me.ied_CareManagerName.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Flat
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
        Me.DropDownButton12.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'ied_CareManagerNo
        '
        Me.ied_CareManagerNo.BackColor = System.Drawing.Color.White
        Me.ied_CareManagerNo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_CareManagerNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_CareManagerNo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_CareManagerNo.Enabled = False
        Me.ied_CareManagerNo.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Flat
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
        Me.DropDownButton11.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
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
        Me.ied_SakuseiIraiTodokedeDate.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Flat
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
        Me.DropDownButton10.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'ied_NinteiYukoKikanTo
        '
        Me.ied_NinteiYukoKikanTo.BackColor = System.Drawing.Color.White
        Me.ied_NinteiYukoKikanTo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_NinteiYukoKikanTo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_NinteiYukoKikanTo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_NinteiYukoKikanTo.Enabled = False
        Me.ied_NinteiYukoKikanTo.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Flat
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
        Me.DropDownButton9.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'ied_NinteiYukoKikanFrom
        '
        Me.ied_NinteiYukoKikanFrom.BackColor = System.Drawing.Color.White
        Me.ied_NinteiYukoKikanFrom.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_NinteiYukoKikanFrom.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_NinteiYukoKikanFrom.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_NinteiYukoKikanFrom.Enabled = False
        Me.ied_NinteiYukoKikanFrom.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Flat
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
        Me.DropDownButton7.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'ied_Yokaigodo
        '
        Me.ied_Yokaigodo.BackColor = System.Drawing.Color.White
        Me.ied_Yokaigodo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_Yokaigodo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_Yokaigodo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_Yokaigodo.Enabled = False
        Me.ied_Yokaigodo.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Flat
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
        Me.DropDownButton3.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'ied_HihokensyaName
        '
        Me.ied_HihokensyaName.BackColor = System.Drawing.Color.White
        Me.ied_HihokensyaName.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_HihokensyaName.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_HihokensyaName.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_HihokensyaName.Enabled = False
        Me.ied_HihokensyaName.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Flat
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
        Me.DropDownButton2.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'ied_JukyushaNo
        '
        Me.ied_JukyushaNo.BackColor = System.Drawing.Color.White
        Me.ied_JukyushaNo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_JukyushaNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_JukyushaNo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_JukyushaNo.Enabled = False
        Me.ied_JukyushaNo.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Flat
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
        Me.DropDownButton8.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'ied_FutansyaNo
        '
        Me.ied_FutansyaNo.BackColor = System.Drawing.Color.White
        Me.ied_FutansyaNo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_FutansyaNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_FutansyaNo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_FutansyaNo.Enabled = False
        Me.ied_FutansyaNo.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Flat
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
        Me.DropDownButton6.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'ied_HokensyaNo
        '
        Me.ied_HokensyaNo.BackColor = System.Drawing.Color.White
        Me.ied_HokensyaNo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_HokensyaNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_HokensyaNo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_HokensyaNo.Enabled = False
        Me.ied_HokensyaNo.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Flat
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
        Me.DropDownButton5.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'ied_HihokensyaNo
        '
        Me.ied_HihokensyaNo.BackColor = System.Drawing.Color.White
        Me.ied_HihokensyaNo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_HihokensyaNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_HihokensyaNo.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_HihokensyaNo.Enabled = False
        Me.ied_HihokensyaNo.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Flat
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
        Me.DropDownButton1.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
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
        'DropDownButton14
        '
        Me.DropDownButton14.Enabled = False
        Me.DropDownButton14.Name = "DropDownButton14"
        Me.DropDownButton14.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'ied_ServiceCode
        '
        Me.ied_ServiceCode.BackColor = System.Drawing.Color.White
        Me.ied_ServiceCode.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_ServiceCode.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_ServiceCode.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_ServiceCode.Enabled = False
        Me.ied_ServiceCode.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Flat
        Me.ied_ServiceCode.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_ServiceCode.Location = New System.Drawing.Point(111, 24)
        Me.ied_ServiceCode.Name = "ied_ServiceCode"
        Me.GcShortcut1.SetShortcuts(Me.ied_ServiceCode, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {CType(Me.ied_ServiceCode, Object)}, New String() {"ShortcutClear"}))
        Me.ied_ServiceCode.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton13})
        Me.ied_ServiceCode.Size = New System.Drawing.Size(50, 20)
        Me.ied_ServiceCode.TabIndex = 1
        '
        'DropDownButton13
        '
        Me.DropDownButton13.Enabled = False
        Me.DropDownButton13.Name = "DropDownButton13"
        Me.DropDownButton13.Visible = GrapeCity.Win.Editors.ButtonVisibility.NotShown
        '
        'ied_ServiceName
        '
        Me.ied_ServiceName.BackColor = System.Drawing.Color.White
        Me.ied_ServiceName.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.ied_ServiceName.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_ServiceName.DisabledForeColor = System.Drawing.Color.Black
        Me.ied_ServiceName.Enabled = False
        Me.ied_ServiceName.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Flat
        Me.ied_ServiceName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ied_ServiceName.Location = New System.Drawing.Point(111, 45)
        Me.ied_ServiceName.Name = "ied_ServiceName"
        Me.GcShortcut1.SetShortcuts(Me.ied_ServiceName, New GrapeCity.Win.Editors.ShortcutCollection(New System.Windows.Forms.Keys() {System.Windows.Forms.Keys.F2}, New Object() {CType(Me.ied_ServiceName, Object)}, New String() {"ShortcutClear"}))
        Me.ied_ServiceName.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton14})
        Me.ied_ServiceName.Size = New System.Drawing.Size(295, 20)
        Me.ied_ServiceName.TabIndex = 3
        '
        'btn_Commit
        '
        Me.btn_Commit.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Commit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Commit.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Commit.Location = New System.Drawing.Point(260, 341)
        Me.btn_Commit.Name = "btn_Commit"
        Me.btn_Commit.Size = New System.Drawing.Size(80, 25)
        Me.btn_Commit.TabIndex = 6
        Me.btn_Commit.Text = "保存"
        Me.btn_Commit.UseVisualStyleBackColor = False
        '
        'lbl_03
        '
        Me.lbl_03.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl_03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_03.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_03.ForeColor = System.Drawing.Color.Blue
        Me.lbl_03.Location = New System.Drawing.Point(10, 45)
        Me.lbl_03.Name = "lbl_03"
        Me.lbl_03.Size = New System.Drawing.Size(100, 20)
        Me.lbl_03.TabIndex = 2
        Me.lbl_03.Text = "サービス名称"
        Me.lbl_03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_02
        '
        Me.lbl_02.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl_02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_02.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_02.ForeColor = System.Drawing.Color.Blue
        Me.lbl_02.Location = New System.Drawing.Point(10, 24)
        Me.lbl_02.Name = "lbl_02"
        Me.lbl_02.Size = New System.Drawing.Size(100, 20)
        Me.lbl_02.TabIndex = 0
        Me.lbl_02.Text = "サービスコード"
        Me.lbl_02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_21
        '
        Me.lbl_21.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_21.Location = New System.Drawing.Point(180, 114)
        Me.lbl_21.Name = "lbl_21"
        Me.lbl_21.Size = New System.Drawing.Size(40, 20)
        Me.lbl_21.TabIndex = 11
        Me.lbl_21.Text = "＝"
        Me.lbl_21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_20
        '
        Me.lbl_20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_20.Location = New System.Drawing.Point(72, 114)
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
        Me.lbl_19.Location = New System.Drawing.Point(234, 94)
        Me.lbl_19.Name = "lbl_19"
        Me.lbl_19.Size = New System.Drawing.Size(54, 20)
        Me.lbl_19.TabIndex = 12
        Me.lbl_19.Text = "請求金額"
        Me.lbl_19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_18
        '
        Me.lbl_18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_18.ForeColor = System.Drawing.Color.Blue
        Me.lbl_18.Location = New System.Drawing.Point(112, 94)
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
        Me.lbl_17.Location = New System.Drawing.Point(16, 94)
        Me.lbl_17.Name = "lbl_17"
        Me.lbl_17.Size = New System.Drawing.Size(46, 20)
        Me.lbl_17.TabIndex = 6
        Me.lbl_17.Text = "単位数"
        Me.lbl_17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp_Service
        '
        Me.grp_Service.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_Service.Controls.Add(Me.ied_Tekiyo)
        Me.grp_Service.Controls.Add(Me.Label1)
        Me.grp_Service.Controls.Add(Me.ied_SeikyuuGaku)
        Me.grp_Service.Controls.Add(Me.ied_TanisuuTanka)
        Me.grp_Service.Controls.Add(Me.ied_Tannisuu)
        Me.grp_Service.Controls.Add(Me.ied_ServiceCode)
        Me.grp_Service.Controls.Add(Me.lbl_03)
        Me.grp_Service.Controls.Add(Me.lbl_02)
        Me.grp_Service.Controls.Add(Me.lbl_21)
        Me.grp_Service.Controls.Add(Me.lbl_20)
        Me.grp_Service.Controls.Add(Me.lbl_19)
        Me.grp_Service.Controls.Add(Me.lbl_18)
        Me.grp_Service.Controls.Add(Me.lbl_17)
        Me.grp_Service.Controls.Add(Me.ied_ServiceName)
        Me.grp_Service.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_Service.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Service.Location = New System.Drawing.Point(10, 187)
        Me.grp_Service.Name = "grp_Service"
        Me.grp_Service.Size = New System.Drawing.Size(416, 148)
        Me.grp_Service.TabIndex = 5
        Me.grp_Service.TabStop = False
        Me.grp_Service.Text = "請求計算"
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Cancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Cancel.Location = New System.Drawing.Point(346, 341)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(80, 25)
        Me.btn_Cancel.TabIndex = 7
        Me.btn_Cancel.Text = "キャンセル"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'InvoiceSevenDetailReferenceForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(436, 376)
        Me.ControlBox = False
        Me.Controls.Add(Me.grp_User)
        Me.Controls.Add(Me.btn_Commit)
        Me.Controls.Add(Me.grp_Service)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InvoiceSevenDetailReferenceForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "参照"
        CType(Me.ied_SeikyuuGaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_TanisuuTanka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_Tannisuu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_Tekiyo, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.ied_ServiceCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ied_ServiceName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Service.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DropDownButton4 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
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
    Friend WithEvents DropDownButton15 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents ied_Tekiyo As GrapeCity.Win.Editors.GcTextBox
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
    Friend WithEvents DropDownButton14 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents ied_ServiceCode As GrapeCity.Win.Editors.GcTextBox
    Friend WithEvents DropDownButton13 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents ied_ServiceName As GrapeCity.Win.Editors.GcTextBox
    Friend WithEvents btn_Commit As System.Windows.Forms.Button
    Friend WithEvents lbl_03 As System.Windows.Forms.Label
    Friend WithEvents lbl_02 As System.Windows.Forms.Label
    Friend WithEvents lbl_21 As System.Windows.Forms.Label
    Friend WithEvents lbl_20 As System.Windows.Forms.Label
    Friend WithEvents lbl_19 As System.Windows.Forms.Label
    Friend WithEvents lbl_18 As System.Windows.Forms.Label
    Friend WithEvents lbl_17 As System.Windows.Forms.Label
    Friend WithEvents grp_Service As System.Windows.Forms.GroupBox
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
End Class
End Namespace
