Namespace UI.Benefit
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InvoiceSevenDetailInputForm))
        Me.lbl_Yokaigodo = New System.Windows.Forms.Label()
        Me.btn_Set = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.lbl_CareManager = New System.Windows.Forms.Label()
        Me.grp_DetailInput = New System.Windows.Forms.GroupBox()
        Me.icmb_CareManager = New CustomControl.CustomComboBox()
        Me.icmb_CareStateKaind = New CustomControl.CustomComboBox()
        Me.grp_DetailInput.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_Yokaigodo
        '
        Me.lbl_Yokaigodo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Yokaigodo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Yokaigodo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lbl_Yokaigodo.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Yokaigodo.Location = New System.Drawing.Point(14, 20)
        Me.lbl_Yokaigodo.Name = "lbl_Yokaigodo"
        Me.lbl_Yokaigodo.Size = New System.Drawing.Size(112, 20)
        Me.lbl_Yokaigodo.TabIndex = 0
        Me.lbl_Yokaigodo.Text = "要介護度区分"
        Me.lbl_Yokaigodo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Set
        '
        Me.btn_Set.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Set.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Set.Location = New System.Drawing.Point(172, 93)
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
        Me.btn_Cancel.Location = New System.Drawing.Point(287, 93)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(100, 30)
        Me.btn_Cancel.TabIndex = 4
        Me.btn_Cancel.Text = "キャンセル"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'lbl_CareManager
        '
        Me.lbl_CareManager.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_CareManager.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CareManager.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lbl_CareManager.ForeColor = System.Drawing.Color.Blue
        Me.lbl_CareManager.Location = New System.Drawing.Point(14, 43)
        Me.lbl_CareManager.Name = "lbl_CareManager"
        Me.lbl_CareManager.Size = New System.Drawing.Size(112, 20)
        Me.lbl_CareManager.TabIndex = 2
        Me.lbl_CareManager.Text = "介護支援専門員"
        Me.lbl_CareManager.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grp_DetailInput
        '
        Me.grp_DetailInput.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_DetailInput.Controls.Add(Me.icmb_CareManager)
        Me.grp_DetailInput.Controls.Add(Me.icmb_CareStateKaind)
        Me.grp_DetailInput.Controls.Add(Me.lbl_CareManager)
        Me.grp_DetailInput.Controls.Add(Me.lbl_Yokaigodo)
        Me.grp_DetailInput.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold)
        Me.grp_DetailInput.Location = New System.Drawing.Point(12, 8)
        Me.grp_DetailInput.Name = "grp_DetailInput"
        Me.grp_DetailInput.Size = New System.Drawing.Size(375, 79)
        Me.grp_DetailInput.TabIndex = 1
        Me.grp_DetailInput.TabStop = False
        '
        'icmb_CareManager
        '
        Me.icmb_CareManager.AllowSpace = CType((CustomControl.CustomComboBox.DataType.Alpha Or CustomControl.CustomComboBox.DataType.Number), CustomControl.CustomComboBox.DataType)
        Me.icmb_CareManager.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_CareManager.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_CareManager.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_CareManager.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_CareManager.FormattingEnabled = True
        Me.icmb_CareManager.IntegralHeight = False
        Me.icmb_CareManager.Location = New System.Drawing.Point(128, 43)
        Me.icmb_CareManager.Name = "icmb_CareManager"
        Me.icmb_CareManager.Size = New System.Drawing.Size(237, 21)
        Me.icmb_CareManager.SubItems = CType(resources.GetObject("icmb_CareManager.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_CareManager.TabIndex = 2
        '
        'icmb_CareStateKaind
        '
        Me.icmb_CareStateKaind.AllowSpace = CType((CustomControl.CustomComboBox.DataType.Alpha Or CustomControl.CustomComboBox.DataType.Number), CustomControl.CustomComboBox.DataType)
        Me.icmb_CareStateKaind.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.icmb_CareStateKaind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.icmb_CareStateKaind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.icmb_CareStateKaind.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.icmb_CareStateKaind.FormattingEnabled = True
        Me.icmb_CareStateKaind.IntegralHeight = False
        Me.icmb_CareStateKaind.Location = New System.Drawing.Point(128, 21)
        Me.icmb_CareStateKaind.Name = "icmb_CareStateKaind"
        Me.icmb_CareStateKaind.Size = New System.Drawing.Size(144, 21)
        Me.icmb_CareStateKaind.SubItems = CType(resources.GetObject("icmb_CareStateKaind.SubItems"), System.Collections.Generic.Dictionary(Of Integer, Object))
        Me.icmb_CareStateKaind.TabIndex = 1
        '
        'InvoiceSevenDetailInputForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(399, 135)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Set)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.grp_DetailInput)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InvoiceSevenDetailInputForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "詳細設定"
        Me.grp_DetailInput.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_Yokaigodo As System.Windows.Forms.Label
    Friend WithEvents btn_Set As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents lbl_CareManager As System.Windows.Forms.Label
    Friend WithEvents grp_DetailInput As System.Windows.Forms.GroupBox
    Friend WithEvents icmb_CareStateKaind As CustomControl.CustomComboBox
    Friend WithEvents icmb_CareManager As CustomControl.CustomComboBox

End Class
End Namespace
