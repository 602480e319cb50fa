Namespace UI.Benefit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InvoiceSevenSODetailInputForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InvoiceSevenSODetailInputForm))
        Me.lbl_CareStateKaind = New System.Windows.Forms.Label()
        Me.btn_Set = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.lbl_HokensyaNo = New System.Windows.Forms.Label()
        Me.grp_DetailInput = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.icmb_HokensyaNo = New CustomControl.CustomComboBox()
        Me.icmb_CareStateKaind = New CustomControl.CustomComboBox()
        Me.grp_DetailInput.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_CareStateKaind
        '
        Me.lbl_CareStateKaind.BackColor = System.Drawing.Color.Lime
        Me.lbl_CareStateKaind.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CareStateKaind.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_CareStateKaind.ForeColor = System.Drawing.Color.Blue
        Me.lbl_CareStateKaind.Location = New System.Drawing.Point(14, 20)
        Me.lbl_CareStateKaind.Name = "lbl_CareStateKaind"
        Me.lbl_CareStateKaind.Size = New System.Drawing.Size(165, 20)
        Me.lbl_CareStateKaind.TabIndex = 0
        Me.lbl_CareStateKaind.Text = "要支援状態区分等"
        Me.lbl_CareStateKaind.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Set
        '
        Me.btn_Set.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Set.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Set.Location = New System.Drawing.Point(246, 205)
        Me.btn_Set.Name = "btn_Set"
        Me.btn_Set.Size = New System.Drawing.Size(100, 30)
        Me.btn_Set.TabIndex = 3
        Me.btn_Set.Text = "設定"
        Me.btn_Set.UseVisualStyleBackColor = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Cancel.Location = New System.Drawing.Point(367, 205)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(100, 30)
        Me.btn_Cancel.TabIndex = 4
        Me.btn_Cancel.Text = "キャンセル"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'lbl_HokensyaNo
        '
        Me.lbl_HokensyaNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_HokensyaNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HokensyaNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lbl_HokensyaNo.ForeColor = System.Drawing.Color.Blue
        Me.lbl_HokensyaNo.Location = New System.Drawing.Point(14, 41)
        Me.lbl_HokensyaNo.Name = "lbl_HokensyaNo"
        Me.lbl_HokensyaNo.Size = New System.Drawing.Size(165, 20)
        Me.lbl_HokensyaNo.TabIndex = 2
        Me.lbl_HokensyaNo.Text = "施設所在保険者番号"
        Me.lbl_HokensyaNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grp_DetailInput
        '
        Me.grp_DetailInput.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_DetailInput.Controls.Add(Me.Label1)
        Me.grp_DetailInput.Controls.Add(Me.TextBox2)
        Me.grp_DetailInput.Controls.Add(Me.icmb_HokensyaNo)
        Me.grp_DetailInput.Controls.Add(Me.icmb_CareStateKaind)
        Me.grp_DetailInput.Controls.Add(Me.lbl_HokensyaNo)
        Me.grp_DetailInput.Controls.Add(Me.lbl_CareStateKaind)
        Me.grp_DetailInput.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold)
        Me.grp_DetailInput.Location = New System.Drawing.Point(12, 8)
        Me.grp_DetailInput.Name = "grp_DetailInput"
        Me.grp_DetailInput.Size = New System.Drawing.Size(460, 191)
        Me.grp_DetailInput.TabIndex = 1
        Me.grp_DetailInput.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(28, 82)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 20)
        Me.Label1.TabIndex = 40
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(14, 70)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(430, 106)
        Me.TextBox2.TabIndex = 39
        Me.TextBox2.TabStop = False
        Me.TextBox2.Text = vbCrLf & " 　　　 施設所在保険者番号について" & vbCrLf & vbCrLf & " 　　　 施設所在保険者番号を設定しない場合は空白を選択し" & _
            "てください。" & vbCrLf & vbCrLf & " 　　　 提供年月の月末時点で住所地特例対象者である場合は、" & vbCrLf &
            " 　　　 施設所在保険者番号を選択する必要があります。"
        '
        'icmb_HokensyaNo
        '
        Me.icmb_HokensyaNo.AllowSpace = CustomControl.CustomComboBox.DataType.Both
        Me.icmb_HokensyaNo.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_HokensyaNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_HokensyaNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_HokensyaNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_HokensyaNo.FormattingEnabled = True
        Me.icmb_HokensyaNo.IntegralHeight = False
        Me.icmb_HokensyaNo.Location = New System.Drawing.Point(180, 41)
        Me.icmb_HokensyaNo.Name = "icmb_HokensyaNo"
        Me.icmb_HokensyaNo.Size = New System.Drawing.Size(173, 21)
        Me.icmb_HokensyaNo.SubItems = CType(resources.GetObject("icmb_HokensyaNo.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_HokensyaNo.TabIndex = 2
        '
        'icmb_CareStateKaind
        '
        Me.icmb_CareStateKaind.AllowSpace = CustomControl.CustomComboBox.DataType.Both
        Me.icmb_CareStateKaind.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_CareStateKaind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_CareStateKaind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_CareStateKaind.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_CareStateKaind.FormattingEnabled = True
        Me.icmb_CareStateKaind.IntegralHeight = False
        Me.icmb_CareStateKaind.Location = New System.Drawing.Point(180, 20)
        Me.icmb_CareStateKaind.Name = "icmb_CareStateKaind"
        Me.icmb_CareStateKaind.Size = New System.Drawing.Size(173, 21)
        Me.icmb_CareStateKaind.SubItems = CType(resources.GetObject("icmb_CareStateKaind.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_CareStateKaind.TabIndex = 1
        '
        'InvoiceSevenSODetailInputForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(479, 241)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Set)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.grp_DetailInput)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InvoiceSevenSODetailInputForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "詳細設定"
        Me.grp_DetailInput.ResumeLayout(False)
        Me.grp_DetailInput.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_CareStateKaind As System.Windows.Forms.Label
    Friend WithEvents btn_Set As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents lbl_HokensyaNo As System.Windows.Forms.Label
    Friend WithEvents grp_DetailInput As System.Windows.Forms.GroupBox
    Friend WithEvents icmb_HokensyaNo As CustomControl.CustomComboBox
    Friend WithEvents icmb_CareStateKaind As CustomControl.CustomComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
End Namespace
