Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InvoiceSevenSODetailInputForm
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドして、コンポーネントの一覧をクリーンアップします。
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
        Dim ItemTemplate1 As GrapeCity.Win.Editors.ItemTemplate = New GrapeCity.Win.Editors.ItemTemplate
        Dim ItemTemplate2 As GrapeCity.Win.Editors.ItemTemplate = New GrapeCity.Win.Editors.ItemTemplate
        Me.DropDownButton1 = New GrapeCity.Win.Editors.DropDownButton
        Me.icmb_CareStateKaind = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.lbl_CareStateKaind = New System.Windows.Forms.Label
        Me.GcShortcut1 = New GrapeCity.Win.Editors.GcShortcut(Me.components)
        Me.btn_Set = New System.Windows.Forms.Button
        Me.btn_Cancel = New System.Windows.Forms.Button
        Me.icmb_HokensyaNo = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.DropDownButton2 = New GrapeCity.Win.Editors.DropDownButton
        Me.lbl_HokensyaNo = New System.Windows.Forms.Label
        Me.grp_DetailInput = New System.Windows.Forms.GroupBox
        CType(Me.icmb_CareStateKaind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icmb_HokensyaNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_DetailInput.SuspendLayout()
        Me.SuspendLayout()
        '
        'DropDownButton1
        '
        Me.DropDownButton1.Name = "DropDownButton1"
        '
        'icmb_CareStateKaind
        '
        Me.icmb_CareStateKaind.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.icmb_CareStateKaind.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_CareStateKaind.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_CareStateKaind.DropDown.AllowResize = False
        Me.icmb_CareStateKaind.DropDownMaxHeight = 98
        Me.icmb_CareStateKaind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_CareStateKaind.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.System
        Me.icmb_CareStateKaind.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_CareStateKaind.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_CareStateKaind.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_CareStateKaind.ListHeaderPane.Height = 19
        Me.icmb_CareStateKaind.ListHeaderPane.Visible = False
        ItemTemplate1.AutoItemHeight = False
        ItemTemplate1.Height = 12
        Me.icmb_CareStateKaind.ListItemTemplates.Add(ItemTemplate1)
        Me.icmb_CareStateKaind.Location = New System.Drawing.Point(134, 20)
        Me.icmb_CareStateKaind.Name = "icmb_CareStateKaind"
        Me.icmb_CareStateKaind.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton1})
        Me.icmb_CareStateKaind.Size = New System.Drawing.Size(108, 20)
        Me.icmb_CareStateKaind.TabIndex = 1
        '
        'lbl_CareStateKaind
        '
        Me.lbl_CareStateKaind.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_CareStateKaind.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CareStateKaind.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_CareStateKaind.ForeColor = System.Drawing.Color.Blue
        Me.lbl_CareStateKaind.Location = New System.Drawing.Point(14, 20)
        Me.lbl_CareStateKaind.Name = "lbl_CareStateKaind"
        Me.lbl_CareStateKaind.Size = New System.Drawing.Size(118, 20)
        Me.lbl_CareStateKaind.TabIndex = 0
        Me.lbl_CareStateKaind.Text = "要支援状態区分"
        Me.lbl_CareStateKaind.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Set
        '
        Me.btn_Set.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Set.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Set.Location = New System.Drawing.Point(214, 108)
        Me.btn_Set.Name = "btn_Set"
        Me.btn_Set.Size = New System.Drawing.Size(80, 25)
        Me.btn_Set.TabIndex = 4
        Me.btn_Set.Text = "設定"
        Me.btn_Set.UseVisualStyleBackColor = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Cancel.Location = New System.Drawing.Point(301, 108)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(80, 25)
        Me.btn_Cancel.TabIndex = 5
        Me.btn_Cancel.Text = "キャンセル"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'icmb_HokensyaNo
        '
        Me.icmb_HokensyaNo.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.icmb_HokensyaNo.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_HokensyaNo.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_HokensyaNo.DropDown.AllowResize = False
        Me.icmb_HokensyaNo.DropDownMaxHeight = 98
        Me.icmb_HokensyaNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_HokensyaNo.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.System
        Me.icmb_HokensyaNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_HokensyaNo.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_HokensyaNo.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_HokensyaNo.ListHeaderPane.Height = 19
        Me.icmb_HokensyaNo.ListHeaderPane.Visible = False
        ItemTemplate2.AutoItemHeight = False
        ItemTemplate2.Height = 12
        Me.icmb_HokensyaNo.ListItemTemplates.Add(ItemTemplate2)
        Me.icmb_HokensyaNo.Location = New System.Drawing.Point(134, 42)
        Me.icmb_HokensyaNo.Name = "icmb_HokensyaNo"
        Me.icmb_HokensyaNo.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton2})
        Me.icmb_HokensyaNo.Size = New System.Drawing.Size(224, 20)
        Me.icmb_HokensyaNo.TabIndex = 3
        '
        'DropDownButton2
        '
        Me.DropDownButton2.Name = "DropDownButton2"
        '
        'lbl_HokensyaNo
        '
        Me.lbl_HokensyaNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_HokensyaNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HokensyaNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_HokensyaNo.ForeColor = System.Drawing.Color.Blue
        Me.lbl_HokensyaNo.Location = New System.Drawing.Point(14, 42)
        Me.lbl_HokensyaNo.Name = "lbl_HokensyaNo"
        Me.lbl_HokensyaNo.Size = New System.Drawing.Size(118, 20)
        Me.lbl_HokensyaNo.TabIndex = 2
        Me.lbl_HokensyaNo.Text = "施設所在保険者番号"
        Me.lbl_HokensyaNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grp_DetailInput
        '
        Me.grp_DetailInput.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_DetailInput.Controls.Add(Me.icmb_HokensyaNo)
        Me.grp_DetailInput.Controls.Add(Me.lbl_HokensyaNo)
        Me.grp_DetailInput.Controls.Add(Me.icmb_CareStateKaind)
        Me.grp_DetailInput.Controls.Add(Me.lbl_CareStateKaind)
        Me.grp_DetailInput.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_DetailInput.Location = New System.Drawing.Point(12, 8)
        Me.grp_DetailInput.Name = "grp_DetailInput"
        Me.grp_DetailInput.Size = New System.Drawing.Size(368, 94)
        Me.grp_DetailInput.TabIndex = 3
        Me.grp_DetailInput.TabStop = False
        '
        'InvoiceSevenSODetailInputForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(396, 140)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Set)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.grp_DetailInput)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InvoiceSevenSODetailInputForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "詳細設定"
        CType(Me.icmb_CareStateKaind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icmb_HokensyaNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_DetailInput.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DropDownButton1 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents icmb_CareStateKaind As GrapeCity.Win.Editors.GcComboBox
    Friend WithEvents lbl_CareStateKaind As System.Windows.Forms.Label
    Friend WithEvents GcShortcut1 As GrapeCity.Win.Editors.GcShortcut
    Friend WithEvents btn_Set As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents icmb_HokensyaNo As GrapeCity.Win.Editors.GcComboBox
    Friend WithEvents DropDownButton2 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents lbl_HokensyaNo As System.Windows.Forms.Label
    Friend WithEvents grp_DetailInput As System.Windows.Forms.GroupBox

End Class
End Namespace
