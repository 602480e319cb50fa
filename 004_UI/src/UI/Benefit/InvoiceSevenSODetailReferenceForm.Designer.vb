Namespace UI.Benefit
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grp_User = New System.Windows.Forms.GroupBox()
        Me.ied_JukyushaNo = New CustomControl.CustomTextBox()
        Me.ied_FutansyaNo = New CustomControl.CustomTextBox()
        Me.ied_HokensyaNo = New CustomControl.CustomTextBox()
        Me.ied_NinteiYukoKikanTo = New CustomControl.CustomTextBox()
        Me.ied_NinteiYukoKikanFrom = New CustomControl.CustomTextBox()
        Me.ied_Yokaigodo = New CustomControl.CustomTextBox()
        Me.ied_HihokensyaName = New CustomControl.CustomTextBox()
        Me.ied_HihokensyaNo = New CustomControl.CustomTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_YokaigodoBefore = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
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
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.spr_ReferenceInvoiceSevenSO = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grp_User.SuspendLayout()
        Me.grp_Service.SuspendLayout()
        CType(Me.spr_ReferenceInvoiceSevenSO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(286, 46)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(97, 20)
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
        Me.Label12.Size = New System.Drawing.Size(117, 20)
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
        Me.Label6.Location = New System.Drawing.Point(10, 86)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(117, 20)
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
        Me.Label3.Location = New System.Drawing.Point(10, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 20)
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
        Me.Label4.Location = New System.Drawing.Point(10, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "保険者"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grp_User
        '
        Me.grp_User.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_User.Controls.Add(Me.ied_JukyushaNo)
        Me.grp_User.Controls.Add(Me.ied_FutansyaNo)
        Me.grp_User.Controls.Add(Me.ied_HokensyaNo)
        Me.grp_User.Controls.Add(Me.ied_NinteiYukoKikanTo)
        Me.grp_User.Controls.Add(Me.ied_NinteiYukoKikanFrom)
        Me.grp_User.Controls.Add(Me.ied_Yokaigodo)
        Me.grp_User.Controls.Add(Me.ied_HihokensyaName)
        Me.grp_User.Controls.Add(Me.ied_HihokensyaNo)
        Me.grp_User.Controls.Add(Me.Label1)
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
        Me.grp_User.Size = New System.Drawing.Size(810, 121)
        Me.grp_User.TabIndex = 1
        Me.grp_User.TabStop = False
        Me.grp_User.Text = "被保険者情報"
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
        Me.ied_JukyushaNo.Location = New System.Drawing.Point(127, 86)
        Me.ied_JukyushaNo.Name = "ied_JukyushaNo"
        Me.ied_JukyushaNo.Size = New System.Drawing.Size(155, 20)
        Me.ied_JukyushaNo.TabIndex = 21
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
        Me.ied_FutansyaNo.Location = New System.Drawing.Point(127, 66)
        Me.ied_FutansyaNo.Name = "ied_FutansyaNo"
        Me.ied_FutansyaNo.Size = New System.Drawing.Size(155, 20)
        Me.ied_FutansyaNo.TabIndex = 21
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
        Me.ied_HokensyaNo.Location = New System.Drawing.Point(127, 46)
        Me.ied_HokensyaNo.Name = "ied_HokensyaNo"
        Me.ied_HokensyaNo.Size = New System.Drawing.Size(155, 20)
        Me.ied_HokensyaNo.TabIndex = 21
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
        Me.ied_NinteiYukoKikanTo.Location = New System.Drawing.Point(520, 66)
        Me.ied_NinteiYukoKikanTo.Name = "ied_NinteiYukoKikanTo"
        Me.ied_NinteiYukoKikanTo.Size = New System.Drawing.Size(112, 20)
        Me.ied_NinteiYukoKikanTo.TabIndex = 21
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
        Me.ied_NinteiYukoKikanFrom.Location = New System.Drawing.Point(384, 66)
        Me.ied_NinteiYukoKikanFrom.Name = "ied_NinteiYukoKikanFrom"
        Me.ied_NinteiYukoKikanFrom.Size = New System.Drawing.Size(112, 20)
        Me.ied_NinteiYukoKikanFrom.TabIndex = 21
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
        Me.ied_Yokaigodo.Location = New System.Drawing.Point(384, 46)
        Me.ied_Yokaigodo.Name = "ied_Yokaigodo"
        Me.ied_Yokaigodo.Size = New System.Drawing.Size(134, 20)
        Me.ied_Yokaigodo.TabIndex = 21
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
        Me.ied_HihokensyaName.Location = New System.Drawing.Point(384, 26)
        Me.ied_HihokensyaName.Name = "ied_HihokensyaName"
        Me.ied_HihokensyaName.Size = New System.Drawing.Size(248, 20)
        Me.ied_HihokensyaName.TabIndex = 21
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
        Me.ied_HihokensyaNo.Location = New System.Drawing.Point(127, 26)
        Me.ied_HihokensyaNo.Name = "ied_HihokensyaNo"
        Me.ied_HihokensyaNo.Size = New System.Drawing.Size(155, 20)
        Me.ied_HihokensyaNo.TabIndex = 21
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(286, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 20)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "氏名"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_YokaigodoBefore
        '
        Me.lbl_YokaigodoBefore.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lbl_YokaigodoBefore.Location = New System.Drawing.Point(497, 67)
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
        Me.Label17.Location = New System.Drawing.Point(286, 66)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(97, 20)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = "認定有効期間"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Commit
        '
        Me.btn_Commit.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Commit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Commit.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.btn_Commit.Location = New System.Drawing.Point(603, 450)
        Me.btn_Commit.Name = "btn_Commit"
        Me.btn_Commit.Size = New System.Drawing.Size(100, 30)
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
        Me.grp_Service.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold)
        Me.grp_Service.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Service.Location = New System.Drawing.Point(10, 138)
        Me.grp_Service.Name = "grp_Service"
        Me.grp_Service.Size = New System.Drawing.Size(810, 295)
        Me.grp_Service.TabIndex = 2
        Me.grp_Service.TabStop = False
        Me.grp_Service.Text = "請求計算"
        '
        'ied_public_serviceUnitCount
        '
        Me.ied_public_serviceUnitCount.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_public_serviceUnitCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ied_public_serviceUnitCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.ied_public_serviceUnitCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.ied_public_serviceUnitCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ied_public_serviceUnitCount.Location = New System.Drawing.Point(104, 260)
        Me.ied_public_serviceUnitCount.Name = "ied_public_serviceUnitCount"
        Me.ied_public_serviceUnitCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ied_public_serviceUnitCount.Size = New System.Drawing.Size(142, 20)
        Me.ied_public_serviceUnitCount.TabIndex = 37
        Me.ied_public_serviceUnitCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ied_public_unitPrice
        '
        Me.ied_public_unitPrice.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_public_unitPrice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ied_public_unitPrice.Cursor = System.Windows.Forms.Cursors.Default
        Me.ied_public_unitPrice.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.ied_public_unitPrice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ied_public_unitPrice.Location = New System.Drawing.Point(246, 260)
        Me.ied_public_unitPrice.Name = "ied_public_unitPrice"
        Me.ied_public_unitPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ied_public_unitPrice.Size = New System.Drawing.Size(86, 20)
        Me.ied_public_unitPrice.TabIndex = 38
        Me.ied_public_unitPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ied_public_benefitRate
        '
        Me.ied_public_benefitRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_public_benefitRate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ied_public_benefitRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.ied_public_benefitRate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.ied_public_benefitRate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ied_public_benefitRate.Location = New System.Drawing.Point(332, 260)
        Me.ied_public_benefitRate.Name = "ied_public_benefitRate"
        Me.ied_public_benefitRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ied_public_benefitRate.Size = New System.Drawing.Size(56, 20)
        Me.ied_public_benefitRate.TabIndex = 39
        Me.ied_public_benefitRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ied_public_request
        '
        Me.ied_public_request.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_public_request.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ied_public_request.Cursor = System.Windows.Forms.Cursors.Default
        Me.ied_public_request.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.ied_public_request.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ied_public_request.Location = New System.Drawing.Point(388, 260)
        Me.ied_public_request.Name = "ied_public_request"
        Me.ied_public_request.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ied_public_request.Size = New System.Drawing.Size(105, 20)
        Me.ied_public_request.TabIndex = 40
        Me.ied_public_request.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(388, 219)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(105, 20)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "事業費請求額"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(332, 219)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(56, 20)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "給付率"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(246, 219)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(86, 20)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "単位数単価"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(104, 219)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(142, 20)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "サービス単位数合計"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_GHeader2
        '
        Me.lbl_GHeader2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_GHeader2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_GHeader2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_GHeader2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lbl_GHeader2.ForeColor = System.Drawing.Color.Black
        Me.lbl_GHeader2.Location = New System.Drawing.Point(13, 260)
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
        Me.lbl_GHeader1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lbl_GHeader1.ForeColor = System.Drawing.Color.Black
        Me.lbl_GHeader1.Location = New System.Drawing.Point(13, 240)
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
        Me.ied_jigyo_serviceUnitCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.ied_jigyo_serviceUnitCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ied_jigyo_serviceUnitCount.Location = New System.Drawing.Point(104, 240)
        Me.ied_jigyo_serviceUnitCount.Name = "ied_jigyo_serviceUnitCount"
        Me.ied_jigyo_serviceUnitCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ied_jigyo_serviceUnitCount.Size = New System.Drawing.Size(142, 20)
        Me.ied_jigyo_serviceUnitCount.TabIndex = 29
        Me.ied_jigyo_serviceUnitCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ied_jigyo_unitPrice
        '
        Me.ied_jigyo_unitPrice.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_jigyo_unitPrice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ied_jigyo_unitPrice.Cursor = System.Windows.Forms.Cursors.Default
        Me.ied_jigyo_unitPrice.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.ied_jigyo_unitPrice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ied_jigyo_unitPrice.Location = New System.Drawing.Point(246, 240)
        Me.ied_jigyo_unitPrice.Name = "ied_jigyo_unitPrice"
        Me.ied_jigyo_unitPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ied_jigyo_unitPrice.Size = New System.Drawing.Size(86, 20)
        Me.ied_jigyo_unitPrice.TabIndex = 30
        Me.ied_jigyo_unitPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ied_jigyo_benefitRate
        '
        Me.ied_jigyo_benefitRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_jigyo_benefitRate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ied_jigyo_benefitRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.ied_jigyo_benefitRate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.ied_jigyo_benefitRate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ied_jigyo_benefitRate.Location = New System.Drawing.Point(332, 240)
        Me.ied_jigyo_benefitRate.Name = "ied_jigyo_benefitRate"
        Me.ied_jigyo_benefitRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ied_jigyo_benefitRate.Size = New System.Drawing.Size(56, 20)
        Me.ied_jigyo_benefitRate.TabIndex = 31
        Me.ied_jigyo_benefitRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ied_jigyo_request
        '
        Me.ied_jigyo_request.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ied_jigyo_request.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ied_jigyo_request.Cursor = System.Windows.Forms.Cursors.Default
        Me.ied_jigyo_request.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.ied_jigyo_request.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ied_jigyo_request.Location = New System.Drawing.Point(388, 240)
        Me.ied_jigyo_request.Name = "ied_jigyo_request"
        Me.ied_jigyo_request.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ied_jigyo_request.Size = New System.Drawing.Size(105, 20)
        Me.ied_jigyo_request.TabIndex = 32
        Me.ied_jigyo_request.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Cancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.btn_Cancel.Location = New System.Drawing.Point(720, 450)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(100, 30)
        Me.btn_Cancel.TabIndex = 5
        Me.btn_Cancel.Text = "キャンセル"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'spr_ReferenceInvoiceSevenSO
        '
        Me.spr_ReferenceInvoiceSevenSO.AllowUserToAddRows = False
        Me.spr_ReferenceInvoiceSevenSO.AllowUserToDeleteRows = False
        Me.spr_ReferenceInvoiceSevenSO.AllowUserToResizeColumns = False
        Me.spr_ReferenceInvoiceSevenSO.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_ReferenceInvoiceSevenSO.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.spr_ReferenceInvoiceSevenSO.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.spr_ReferenceInvoiceSevenSO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.spr_ReferenceInvoiceSevenSO.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spr_ReferenceInvoiceSevenSO.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.spr_ReferenceInvoiceSevenSO.ColumnHeadersHeight = 30
        Me.spr_ReferenceInvoiceSevenSO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.spr_ReferenceInvoiceSevenSO.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column9, Me.Column10, Me.Column11, Me.Column6, Me.Column7, Me.Column8})
        Me.spr_ReferenceInvoiceSevenSO.EnableHeadersVisualStyles = False
        Me.spr_ReferenceInvoiceSevenSO.Location = New System.Drawing.Point(25, 158)
        Me.spr_ReferenceInvoiceSevenSO.MultiSelect = False
        Me.spr_ReferenceInvoiceSevenSO.Name = "spr_ReferenceInvoiceSevenSO"
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spr_ReferenceInvoiceSevenSO.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.spr_ReferenceInvoiceSevenSO.RowHeadersVisible = False
        DataGridViewCellStyle4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.spr_ReferenceInvoiceSevenSO.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.spr_ReferenceInvoiceSevenSO.RowTemplate.Height = 21
        Me.spr_ReferenceInvoiceSevenSO.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.spr_ReferenceInvoiceSevenSO.Size = New System.Drawing.Size(783, 179)
        Me.spr_ReferenceInvoiceSevenSO.StandardTab = True
        Me.spr_ReferenceInvoiceSevenSO.TabIndex = 1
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
        Me.Column1.Width = 85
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
        Me.Column2.Width = 240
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
        Me.Column3.Width = 60
        '
        'Column4
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "#0"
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
        DataGridViewCellStyle9.Format = "#,##0"
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column5.HeaderText = "サービス" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "単位数"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 75
        '
        'Column9
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "#0"
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column9.HeaderText = "公費分" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "回数"
        Me.Column9.MaxInputLength = 2
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column9.Width = 60
        '
        'Column10
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "#,##0"
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column10.HeaderText = "公費対象" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "単位数"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column10.Width = 80
        '
        'Column11
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column11.HeaderText = "施設所在" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "保険者番号"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column11.Width = 90
        '
        'Column6
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle13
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
        DataGridViewCellStyle14.Format = "#,##0"
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle14
        Me.Column8.HeaderText = "（制限回数）"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Visible = False
        '
        'InvoiceSevenSODetailReferenceForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(832, 487)
        Me.ControlBox = False
        Me.Controls.Add(Me.spr_ReferenceInvoiceSevenSO)
        Me.Controls.Add(Me.grp_User)
        Me.Controls.Add(Me.btn_Commit)
        Me.Controls.Add(Me.grp_Service)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InvoiceSevenSODetailReferenceForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "詳細情報確認"
        Me.grp_User.ResumeLayout(False)
        Me.grp_User.PerformLayout()
        Me.grp_Service.ResumeLayout(False)
        CType(Me.spr_ReferenceInvoiceSevenSO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents grp_User As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_YokaigodoBefore As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btn_Commit As System.Windows.Forms.Button
    Friend WithEvents grp_Service As System.Windows.Forms.GroupBox
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents lbl_GHeader2 As System.Windows.Forms.Label
    Public WithEvents lbl_GHeader1 As System.Windows.Forms.Label
    Public WithEvents ied_jigyo_serviceUnitCount As System.Windows.Forms.Label
    Public WithEvents ied_jigyo_unitPrice As System.Windows.Forms.Label
    Public WithEvents ied_jigyo_benefitRate As System.Windows.Forms.Label
    Public WithEvents ied_jigyo_request As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents ied_public_serviceUnitCount As System.Windows.Forms.Label
    Public WithEvents ied_public_unitPrice As System.Windows.Forms.Label
    Public WithEvents ied_public_benefitRate As System.Windows.Forms.Label
    Public WithEvents ied_public_request As System.Windows.Forms.Label
    Friend WithEvents ied_JukyushaNo As CustomControl.CustomTextBox
    Friend WithEvents ied_FutansyaNo As CustomControl.CustomTextBox
    Friend WithEvents ied_HokensyaNo As CustomControl.CustomTextBox
    Friend WithEvents ied_HihokensyaNo As CustomControl.CustomTextBox
    Friend WithEvents ied_NinteiYukoKikanTo As CustomControl.CustomTextBox
    Friend WithEvents ied_NinteiYukoKikanFrom As CustomControl.CustomTextBox
    Friend WithEvents ied_Yokaigodo As CustomControl.CustomTextBox
    Friend WithEvents ied_HihokensyaName As CustomControl.CustomTextBox
    Friend WithEvents spr_ReferenceInvoiceSevenSO As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
