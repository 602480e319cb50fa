Namespace UI.Benefit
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.grp_User = New System.Windows.Forms.GroupBox
        Me.ied_CareManagerNo = New CustomControl.CustomTextBox
        Me.ied_JukyushaNo = New CustomControl.CustomTextBox
        Me.ied_FutansyaNo = New CustomControl.CustomTextBox
        Me.ied_CareManagerName = New CustomControl.CustomTextBox
        Me.ied_SakuseiIraiTodokedeDate = New CustomControl.CustomTextBox
        Me.ied_NinteiYukoKikanTo = New CustomControl.CustomTextBox
        Me.ied_NinteiYukoKikanFrom = New CustomControl.CustomTextBox
        Me.ied_Yokaigodo = New CustomControl.CustomTextBox
        Me.ied_HokensyaNo = New CustomControl.CustomTextBox
        Me.ied_HihokensyaName = New CustomControl.CustomTextBox
        Me.ied_HihokensyaNo = New CustomControl.CustomTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lbl_YokaigodoBefore = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.btn_Commit = New System.Windows.Forms.Button
        Me.lbl_21 = New System.Windows.Forms.Label
        Me.lbl_20 = New System.Windows.Forms.Label
        Me.lbl_19 = New System.Windows.Forms.Label
        Me.lbl_18 = New System.Windows.Forms.Label
        Me.lbl_17 = New System.Windows.Forms.Label
        Me.grp_Service = New System.Windows.Forms.GroupBox
        Me.ied_SeikyuuGaku = New System.Windows.Forms.Label
        Me.ied_TanisuuTanka = New System.Windows.Forms.Label
        Me.ied_Tannisuu = New System.Windows.Forms.Label
        Me.spr_Kinkyu = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btn_Cancel = New System.Windows.Forms.Button
        Me.grp_User.SuspendLayout()
        Me.grp_Service.SuspendLayout()
        CType(Me.spr_Kinkyu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(213, 47)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(93, 20)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "要介護状態"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(10, 26)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(109, 20)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "被保険者番号"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(10, 89)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(109, 20)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "公費受給者番号"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(10, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 20)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "公費負担者番号"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(10, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "保険者"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grp_User
        '
        Me.grp_User.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_User.Controls.Add(Me.ied_CareManagerNo)
        Me.grp_User.Controls.Add(Me.ied_JukyushaNo)
        Me.grp_User.Controls.Add(Me.ied_FutansyaNo)
        Me.grp_User.Controls.Add(Me.ied_CareManagerName)
        Me.grp_User.Controls.Add(Me.ied_SakuseiIraiTodokedeDate)
        Me.grp_User.Controls.Add(Me.ied_NinteiYukoKikanTo)
        Me.grp_User.Controls.Add(Me.ied_NinteiYukoKikanFrom)
        Me.grp_User.Controls.Add(Me.ied_Yokaigodo)
        Me.grp_User.Controls.Add(Me.ied_HokensyaNo)
        Me.grp_User.Controls.Add(Me.ied_HihokensyaName)
        Me.grp_User.Controls.Add(Me.ied_HihokensyaNo)
        Me.grp_User.Controls.Add(Me.Label2)
        Me.grp_User.Controls.Add(Me.Label20)
        Me.grp_User.Controls.Add(Me.lbl_YokaigodoBefore)
        Me.grp_User.Controls.Add(Me.Label17)
        Me.grp_User.Controls.Add(Me.Label15)
        Me.grp_User.Controls.Add(Me.Label12)
        Me.grp_User.Controls.Add(Me.Label6)
        Me.grp_User.Controls.Add(Me.Label3)
        Me.grp_User.Controls.Add(Me.Label4)
        Me.grp_User.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold)
        Me.grp_User.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_User.Location = New System.Drawing.Point(10, 11)
        Me.grp_User.Name = "grp_User"
        Me.grp_User.Size = New System.Drawing.Size(463, 170)
        Me.grp_User.TabIndex = 1
        Me.grp_User.TabStop = False
        Me.grp_User.Text = "被保険者情報"
        '
        'ied_CareManagerNo
        '
        Me.ied_CareManagerNo.AllowSpace = CustomControl.CustomTextBox.DataType.All
        Me.ied_CareManagerNo.Canhyphen = False
        Me.ied_CareManagerNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ied_CareManagerNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_CareManagerNo.Enabled = False
        Me.ied_CareManagerNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.ied_CareManagerNo.Format = Nothing
        Me.ied_CareManagerNo.Location = New System.Drawing.Point(120, 131)
        Me.ied_CareManagerNo.Name = "ied_CareManagerNo"
        Me.ied_CareManagerNo.Size = New System.Drawing.Size(91, 20)
        Me.ied_CareManagerNo.TabIndex = 20
        '
        'ied_JukyushaNo
        '
        Me.ied_JukyushaNo.AllowSpace = CustomControl.CustomTextBox.DataType.All
        Me.ied_JukyushaNo.Canhyphen = False
        Me.ied_JukyushaNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ied_JukyushaNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_JukyushaNo.Enabled = False
        Me.ied_JukyushaNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.ied_JukyushaNo.Format = Nothing
        Me.ied_JukyushaNo.Location = New System.Drawing.Point(120, 89)
        Me.ied_JukyushaNo.Name = "ied_JukyushaNo"
        Me.ied_JukyushaNo.Size = New System.Drawing.Size(91, 20)
        Me.ied_JukyushaNo.TabIndex = 20
        '
        'ied_FutansyaNo
        '
        Me.ied_FutansyaNo.AllowSpace = CustomControl.CustomTextBox.DataType.All
        Me.ied_FutansyaNo.Canhyphen = False
        Me.ied_FutansyaNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ied_FutansyaNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_FutansyaNo.Enabled = False
        Me.ied_FutansyaNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.ied_FutansyaNo.Format = Nothing
        Me.ied_FutansyaNo.Location = New System.Drawing.Point(120, 68)
        Me.ied_FutansyaNo.Name = "ied_FutansyaNo"
        Me.ied_FutansyaNo.Size = New System.Drawing.Size(91, 20)
        Me.ied_FutansyaNo.TabIndex = 20
        '
        'ied_CareManagerName
        '
        Me.ied_CareManagerName.AllowSpace = CustomControl.CustomTextBox.DataType.All
        Me.ied_CareManagerName.Canhyphen = False
        Me.ied_CareManagerName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ied_CareManagerName.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_CareManagerName.Enabled = False
        Me.ied_CareManagerName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.ied_CareManagerName.Format = Nothing
        Me.ied_CareManagerName.Location = New System.Drawing.Point(213, 131)
        Me.ied_CareManagerName.Name = "ied_CareManagerName"
        Me.ied_CareManagerName.Size = New System.Drawing.Size(237, 20)
        Me.ied_CareManagerName.TabIndex = 20
        '
        'ied_SakuseiIraiTodokedeDate
        '
        Me.ied_SakuseiIraiTodokedeDate.AllowSpace = CustomControl.CustomTextBox.DataType.All
        Me.ied_SakuseiIraiTodokedeDate.Canhyphen = False
        Me.ied_SakuseiIraiTodokedeDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ied_SakuseiIraiTodokedeDate.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_SakuseiIraiTodokedeDate.Enabled = False
        Me.ied_SakuseiIraiTodokedeDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.ied_SakuseiIraiTodokedeDate.Format = Nothing
        Me.ied_SakuseiIraiTodokedeDate.Location = New System.Drawing.Point(306, 110)
        Me.ied_SakuseiIraiTodokedeDate.Name = "ied_SakuseiIraiTodokedeDate"
        Me.ied_SakuseiIraiTodokedeDate.Size = New System.Drawing.Size(144, 20)
        Me.ied_SakuseiIraiTodokedeDate.TabIndex = 20
        '
        'ied_NinteiYukoKikanTo
        '
        Me.ied_NinteiYukoKikanTo.AllowSpace = CustomControl.CustomTextBox.DataType.All
        Me.ied_NinteiYukoKikanTo.Canhyphen = False
        Me.ied_NinteiYukoKikanTo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ied_NinteiYukoKikanTo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_NinteiYukoKikanTo.Enabled = False
        Me.ied_NinteiYukoKikanTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.ied_NinteiYukoKikanTo.Format = Nothing
        Me.ied_NinteiYukoKikanTo.Location = New System.Drawing.Point(306, 89)
        Me.ied_NinteiYukoKikanTo.Name = "ied_NinteiYukoKikanTo"
        Me.ied_NinteiYukoKikanTo.Size = New System.Drawing.Size(120, 20)
        Me.ied_NinteiYukoKikanTo.TabIndex = 20
        '
        'ied_NinteiYukoKikanFrom
        '
        Me.ied_NinteiYukoKikanFrom.AllowSpace = CustomControl.CustomTextBox.DataType.All
        Me.ied_NinteiYukoKikanFrom.Canhyphen = False
        Me.ied_NinteiYukoKikanFrom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ied_NinteiYukoKikanFrom.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_NinteiYukoKikanFrom.Enabled = False
        Me.ied_NinteiYukoKikanFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.ied_NinteiYukoKikanFrom.Format = Nothing
        Me.ied_NinteiYukoKikanFrom.Location = New System.Drawing.Point(306, 68)
        Me.ied_NinteiYukoKikanFrom.Name = "ied_NinteiYukoKikanFrom"
        Me.ied_NinteiYukoKikanFrom.Size = New System.Drawing.Size(120, 20)
        Me.ied_NinteiYukoKikanFrom.TabIndex = 20
        '
        'ied_Yokaigodo
        '
        Me.ied_Yokaigodo.AllowSpace = CustomControl.CustomTextBox.DataType.All
        Me.ied_Yokaigodo.Canhyphen = False
        Me.ied_Yokaigodo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ied_Yokaigodo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_Yokaigodo.Enabled = False
        Me.ied_Yokaigodo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.ied_Yokaigodo.Format = Nothing
        Me.ied_Yokaigodo.Location = New System.Drawing.Point(306, 47)
        Me.ied_Yokaigodo.Name = "ied_Yokaigodo"
        Me.ied_Yokaigodo.Size = New System.Drawing.Size(144, 20)
        Me.ied_Yokaigodo.TabIndex = 20
        '
        'ied_HokensyaNo
        '
        Me.ied_HokensyaNo.AllowSpace = CustomControl.CustomTextBox.DataType.All
        Me.ied_HokensyaNo.Canhyphen = False
        Me.ied_HokensyaNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ied_HokensyaNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_HokensyaNo.Enabled = False
        Me.ied_HokensyaNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.ied_HokensyaNo.Format = Nothing
        Me.ied_HokensyaNo.Location = New System.Drawing.Point(120, 47)
        Me.ied_HokensyaNo.Name = "ied_HokensyaNo"
        Me.ied_HokensyaNo.Size = New System.Drawing.Size(91, 20)
        Me.ied_HokensyaNo.TabIndex = 20
        '
        'ied_HihokensyaName
        '
        Me.ied_HihokensyaName.AllowSpace = CustomControl.CustomTextBox.DataType.All
        Me.ied_HihokensyaName.Canhyphen = False
        Me.ied_HihokensyaName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ied_HihokensyaName.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_HihokensyaName.Enabled = False
        Me.ied_HihokensyaName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.ied_HihokensyaName.Format = Nothing
        Me.ied_HihokensyaName.Location = New System.Drawing.Point(213, 26)
        Me.ied_HihokensyaName.Name = "ied_HihokensyaName"
        Me.ied_HihokensyaName.Size = New System.Drawing.Size(237, 20)
        Me.ied_HihokensyaName.TabIndex = 20
        '
        'ied_HihokensyaNo
        '
        Me.ied_HihokensyaNo.AllowSpace = CustomControl.CustomTextBox.DataType.All
        Me.ied_HihokensyaNo.Canhyphen = False
        Me.ied_HihokensyaNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ied_HihokensyaNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_HihokensyaNo.Enabled = False
        Me.ied_HihokensyaNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.ied_HihokensyaNo.Format = Nothing
        Me.ied_HihokensyaNo.Location = New System.Drawing.Point(120, 26)
        Me.ied_HihokensyaNo.Name = "ied_HihokensyaNo"
        Me.ied_HihokensyaNo.Size = New System.Drawing.Size(91, 20)
        Me.ied_HihokensyaNo.TabIndex = 20
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(10, 131)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 20)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "介護支援専門員"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(10, 110)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(296, 20)
        Me.Label20.TabIndex = 15
        Me.Label20.Text = "サービス計画作成依頼届出年月日"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_YokaigodoBefore
        '
        Me.lbl_YokaigodoBefore.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lbl_YokaigodoBefore.Location = New System.Drawing.Point(429, 68)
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
        Me.Label17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(213, 68)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(93, 41)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = "認定有効期間"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Commit
        '
        Me.btn_Commit.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Commit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Commit.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.btn_Commit.Location = New System.Drawing.Point(258, 466)
        Me.btn_Commit.Name = "btn_Commit"
        Me.btn_Commit.Size = New System.Drawing.Size(100, 30)
        Me.btn_Commit.TabIndex = 7
        Me.btn_Commit.Text = "保存"
        Me.btn_Commit.UseVisualStyleBackColor = False
        '
        'lbl_21
        '
        Me.lbl_21.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lbl_21.Location = New System.Drawing.Point(231, 227)
        Me.lbl_21.Name = "lbl_21"
        Me.lbl_21.Size = New System.Drawing.Size(40, 20)
        Me.lbl_21.TabIndex = 11
        Me.lbl_21.Text = "＝"
        Me.lbl_21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_20
        '
        Me.lbl_20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lbl_20.Location = New System.Drawing.Point(120, 227)
        Me.lbl_20.Name = "lbl_20"
        Me.lbl_20.Size = New System.Drawing.Size(31, 20)
        Me.lbl_20.TabIndex = 8
        Me.lbl_20.Text = "×"
        Me.lbl_20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_19
        '
        Me.lbl_19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lbl_19.ForeColor = System.Drawing.Color.Blue
        Me.lbl_19.Location = New System.Drawing.Point(279, 204)
        Me.lbl_19.Name = "lbl_19"
        Me.lbl_19.Size = New System.Drawing.Size(92, 20)
        Me.lbl_19.TabIndex = 12
        Me.lbl_19.Text = "請求額合計"
        Me.lbl_19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_18
        '
        Me.lbl_18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lbl_18.ForeColor = System.Drawing.Color.Blue
        Me.lbl_18.Location = New System.Drawing.Point(149, 204)
        Me.lbl_18.Name = "lbl_18"
        Me.lbl_18.Size = New System.Drawing.Size(85, 20)
        Me.lbl_18.TabIndex = 9
        Me.lbl_18.Text = "単位数単価"
        Me.lbl_18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_17
        '
        Me.lbl_17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lbl_17.ForeColor = System.Drawing.Color.Blue
        Me.lbl_17.Location = New System.Drawing.Point(8, 204)
        Me.lbl_17.Name = "lbl_17"
        Me.lbl_17.Size = New System.Drawing.Size(133, 20)
        Me.lbl_17.TabIndex = 6
        Me.lbl_17.Text = "サービス単位数合計"
        Me.lbl_17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp_Service
        '
        Me.grp_Service.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_Service.Controls.Add(Me.ied_SeikyuuGaku)
        Me.grp_Service.Controls.Add(Me.ied_TanisuuTanka)
        Me.grp_Service.Controls.Add(Me.ied_Tannisuu)
        Me.grp_Service.Controls.Add(Me.lbl_21)
        Me.grp_Service.Controls.Add(Me.lbl_20)
        Me.grp_Service.Controls.Add(Me.lbl_19)
        Me.grp_Service.Controls.Add(Me.lbl_18)
        Me.grp_Service.Controls.Add(Me.lbl_17)
        Me.grp_Service.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold)
        Me.grp_Service.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Service.Location = New System.Drawing.Point(10, 187)
        Me.grp_Service.Name = "grp_Service"
        Me.grp_Service.Size = New System.Drawing.Size(463, 273)
        Me.grp_Service.TabIndex = 2
        Me.grp_Service.TabStop = False
        Me.grp_Service.Text = "請求計算"
        '
        'ied_SeikyuuGaku
        '
        Me.ied_SeikyuuGaku.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_SeikyuuGaku.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ied_SeikyuuGaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.ied_SeikyuuGaku.ForeColor = System.Drawing.Color.Black
        Me.ied_SeikyuuGaku.Location = New System.Drawing.Point(282, 227)
        Me.ied_SeikyuuGaku.Name = "ied_SeikyuuGaku"
        Me.ied_SeikyuuGaku.Size = New System.Drawing.Size(110, 20)
        Me.ied_SeikyuuGaku.TabIndex = 22
        Me.ied_SeikyuuGaku.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ied_TanisuuTanka
        '
        Me.ied_TanisuuTanka.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_TanisuuTanka.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ied_TanisuuTanka.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.ied_TanisuuTanka.ForeColor = System.Drawing.Color.Black
        Me.ied_TanisuuTanka.Location = New System.Drawing.Point(152, 227)
        Me.ied_TanisuuTanka.Name = "ied_TanisuuTanka"
        Me.ied_TanisuuTanka.Size = New System.Drawing.Size(77, 20)
        Me.ied_TanisuuTanka.TabIndex = 22
        Me.ied_TanisuuTanka.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ied_Tannisuu
        '
        Me.ied_Tannisuu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_Tannisuu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ied_Tannisuu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.ied_Tannisuu.ForeColor = System.Drawing.Color.Black
        Me.ied_Tannisuu.Location = New System.Drawing.Point(24, 227)
        Me.ied_Tannisuu.Name = "ied_Tannisuu"
        Me.ied_Tannisuu.Size = New System.Drawing.Size(95, 20)
        Me.ied_Tannisuu.TabIndex = 22
        Me.ied_Tannisuu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'spr_Kinkyu
        '
        Me.spr_Kinkyu.AllowUserToAddRows = False
        Me.spr_Kinkyu.AllowUserToDeleteRows = False
        Me.spr_Kinkyu.AllowUserToResizeColumns = False
        Me.spr_Kinkyu.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_Kinkyu.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.spr_Kinkyu.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.spr_Kinkyu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.spr_Kinkyu.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spr_Kinkyu.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.spr_Kinkyu.ColumnHeadersHeight = 30
        Me.spr_Kinkyu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.spr_Kinkyu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8})
        Me.spr_Kinkyu.EnableHeadersVisualStyles = False
        Me.spr_Kinkyu.Location = New System.Drawing.Point(16, 207)
        Me.spr_Kinkyu.MultiSelect = False
        Me.spr_Kinkyu.Name = "spr_Kinkyu"
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spr_Kinkyu.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.spr_Kinkyu.RowHeadersVisible = False
        DataGridViewCellStyle4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.spr_Kinkyu.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.spr_Kinkyu.RowTemplate.Height = 21
        Me.spr_Kinkyu.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.spr_Kinkyu.Size = New System.Drawing.Size(451, 171)
        Me.spr_Kinkyu.StandardTab = True
        Me.spr_Kinkyu.TabIndex = 21
        '
        'Column1
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column1.HeaderText = "サービス" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "コード"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 80
        '
        'Column2
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column2.HeaderText = "サービス名称"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 200
        '
        'Column3
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "#,##0"
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column3.HeaderText = "単位数"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 65
        '
        'Column4
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "#,##0"
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column4.HeaderText = "回数"
        Me.Column4.MaxInputLength = 2
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 40
        '
        'Column5
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "###,##0"
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column5.HeaderText = "サービス" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "単位数"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 70
        '
        'Column6
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column6.HeaderText = "摘要"
        Me.Column6.MaxInputLength = 20
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column6.Width = 150
        '
        'Column7
        '
        Me.Column7.HeaderText = "（サービスコード情報）"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Visible = False
        Me.Column7.Width = 5
        '
        'Column8
        '
        DataGridViewCellStyle11.Format = "#,##0"
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column8.HeaderText = "（制限回数）"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Visible = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Cancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.btn_Cancel.Location = New System.Drawing.Point(373, 466)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(100, 30)
        Me.btn_Cancel.TabIndex = 8
        Me.btn_Cancel.Text = "キャンセル"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'InvoiceSevenDetailReferenceForm2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(485, 508)
        Me.ControlBox = False
        Me.Controls.Add(Me.spr_Kinkyu)
        Me.Controls.Add(Me.grp_User)
        Me.Controls.Add(Me.btn_Commit)
        Me.Controls.Add(Me.grp_Service)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InvoiceSevenDetailReferenceForm2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "詳細情報確認"
        Me.grp_User.ResumeLayout(False)
        Me.grp_User.PerformLayout()
        Me.grp_Service.ResumeLayout(False)
        CType(Me.spr_Kinkyu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents grp_User As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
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
    Friend WithEvents ied_HihokensyaNo As CustomControl.CustomTextBox
    Friend WithEvents ied_HokensyaNo As CustomControl.CustomTextBox
    Friend WithEvents ied_FutansyaNo As CustomControl.CustomTextBox
    Friend WithEvents ied_JukyushaNo As CustomControl.CustomTextBox
    Friend WithEvents ied_CareManagerNo As CustomControl.CustomTextBox
    Friend WithEvents ied_HihokensyaName As CustomControl.CustomTextBox
    Friend WithEvents ied_Yokaigodo As CustomControl.CustomTextBox
    Friend WithEvents ied_NinteiYukoKikanFrom As CustomControl.CustomTextBox
    Friend WithEvents ied_NinteiYukoKikanTo As CustomControl.CustomTextBox
    Friend WithEvents ied_SakuseiIraiTodokedeDate As CustomControl.CustomTextBox
    Friend WithEvents ied_CareManagerName As CustomControl.CustomTextBox
    Friend WithEvents spr_Kinkyu As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ied_Tannisuu As System.Windows.Forms.Label
    Friend WithEvents ied_TanisuuTanka As System.Windows.Forms.Label
    Friend WithEvents ied_SeikyuuGaku As System.Windows.Forms.Label
End Class
End Namespace
