Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InvoiceSevenDetailInputForm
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
        Dim ItemTemplate3 As GrapeCity.Win.Editors.ItemTemplate = New GrapeCity.Win.Editors.ItemTemplate
        Dim ItemTemplate4 As GrapeCity.Win.Editors.ItemTemplate = New GrapeCity.Win.Editors.ItemTemplate
        Me.DropDownButton1 = New GrapeCity.Win.Editors.DropDownButton
        Me.icmb_CareStateKaind = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.lbl_Yokaigodo = New System.Windows.Forms.Label
        Me.GcShortcut1 = New GrapeCity.Win.Editors.GcShortcut(Me.components)
        Me.btn_Set = New System.Windows.Forms.Button
        Me.btn_Cancel = New System.Windows.Forms.Button
        Me.icmb_CareManager = New GrapeCity.Win.Editors.GcComboBox(Me.components)
        Me.DropDownButton2 = New GrapeCity.Win.Editors.DropDownButton
        Me.lbl_CareManager = New System.Windows.Forms.Label
        Me.grp_DetailInput = New System.Windows.Forms.GroupBox
        CType(Me.icmb_CareStateKaind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icmb_CareManager, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.icmb_CareStateKaind.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Gc2010
        Me.icmb_CareStateKaind.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_CareStateKaind.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_CareStateKaind.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_CareStateKaind.ListHeaderPane.Height = 19
        Me.icmb_CareStateKaind.ListHeaderPane.Visible = False
        ItemTemplate3.AutoItemHeight = False
        ItemTemplate3.Height = 12
        Me.icmb_CareStateKaind.ListItemTemplates.Add(ItemTemplate3)
        Me.icmb_CareStateKaind.Location = New System.Drawing.Point(116, 20)
        Me.icmb_CareStateKaind.Name = "icmb_CareStateKaind"
        Me.icmb_CareStateKaind.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton1})
        Me.icmb_CareStateKaind.Size = New System.Drawing.Size(108, 20)
        Me.icmb_CareStateKaind.TabIndex = 1
        '
        'lbl_Yokaigodo
        '
        Me.lbl_Yokaigodo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Yokaigodo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Yokaigodo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Yokaigodo.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Yokaigodo.Location = New System.Drawing.Point(14, 20)
        Me.lbl_Yokaigodo.Name = "lbl_Yokaigodo"
        Me.lbl_Yokaigodo.Size = New System.Drawing.Size(100, 20)
        Me.lbl_Yokaigodo.TabIndex = 0
        Me.lbl_Yokaigodo.Text = "要介護度区分"
        Me.lbl_Yokaigodo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Set
        '
        Me.btn_Set.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Set.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Set.Location = New System.Drawing.Point(199, 108)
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
        Me.btn_Cancel.Location = New System.Drawing.Point(286, 108)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(80, 25)
        Me.btn_Cancel.TabIndex = 5
        Me.btn_Cancel.Text = "キャンセル"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'icmb_CareManager
        '
        Me.icmb_CareManager.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.icmb_CareManager.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_CareManager.DisabledForeColor = System.Drawing.Color.Black
        Me.icmb_CareManager.DropDown.AllowResize = False
        Me.icmb_CareManager.DropDownMaxHeight = 98
        Me.icmb_CareManager.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_CareManager.FlatStyle = GrapeCity.Win.Editors.FlatStyleEx.Gc2010
        Me.icmb_CareManager.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.icmb_CareManager.ListDisabledItemStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.icmb_CareManager.ListDisabledItemStyle.ForeColor = System.Drawing.Color.Black
        Me.icmb_CareManager.ListHeaderPane.Height = 19
        Me.icmb_CareManager.ListHeaderPane.Visible = False
        ItemTemplate4.AutoItemHeight = False
        ItemTemplate4.Height = 12
        Me.icmb_CareManager.ListItemTemplates.Add(ItemTemplate4)
        Me.icmb_CareManager.Location = New System.Drawing.Point(116, 42)
        Me.icmb_CareManager.Name = "icmb_CareManager"
        Me.icmb_CareManager.SideButtons.AddRange(New GrapeCity.Win.Editors.SideButtonBase() {Me.DropDownButton2})
        Me.icmb_CareManager.Size = New System.Drawing.Size(224, 20)
        Me.icmb_CareManager.TabIndex = 3
        '
        'DropDownButton2
        '
        Me.DropDownButton2.Name = "DropDownButton2"
        '
        'lbl_CareManager
        '
        Me.lbl_CareManager.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_CareManager.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CareManager.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_CareManager.ForeColor = System.Drawing.Color.Blue
        Me.lbl_CareManager.Location = New System.Drawing.Point(14, 42)
        Me.lbl_CareManager.Name = "lbl_CareManager"
        Me.lbl_CareManager.Size = New System.Drawing.Size(100, 20)
        Me.lbl_CareManager.TabIndex = 2
        Me.lbl_CareManager.Text = "介護支援専門員"
        Me.lbl_CareManager.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grp_DetailInput
        '
        Me.grp_DetailInput.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_DetailInput.Controls.Add(Me.icmb_CareManager)
        Me.grp_DetailInput.Controls.Add(Me.lbl_CareManager)
        Me.grp_DetailInput.Controls.Add(Me.icmb_CareStateKaind)
        Me.grp_DetailInput.Controls.Add(Me.lbl_Yokaigodo)
        Me.grp_DetailInput.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_DetailInput.Location = New System.Drawing.Point(12, 8)
        Me.grp_DetailInput.Name = "grp_DetailInput"
        Me.grp_DetailInput.Size = New System.Drawing.Size(350, 94)
        Me.grp_DetailInput.TabIndex = 3
        Me.grp_DetailInput.TabStop = False
        '
        'InvoiceSevenDetailInputForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(378, 140)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Set)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.grp_DetailInput)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InvoiceSevenDetailInputForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "詳細設定"
        CType(Me.icmb_CareStateKaind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icmb_CareManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_DetailInput.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DropDownButton1 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents icmb_CareStateKaind As GrapeCity.Win.Editors.GcComboBox
    Friend WithEvents lbl_Yokaigodo As System.Windows.Forms.Label
    Friend WithEvents GcShortcut1 As GrapeCity.Win.Editors.GcShortcut
    Friend WithEvents btn_Set As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents icmb_CareManager As GrapeCity.Win.Editors.GcComboBox
    Friend WithEvents DropDownButton2 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents lbl_CareManager As System.Windows.Forms.Label
    Friend WithEvents grp_DetailInput As System.Windows.Forms.GroupBox
End Class
End Namespace
