Namespace UI.Benefit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InvoiceSevenSOHistoryForm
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.rdo_UnTransmission = New System.Windows.Forms.RadioButton
        Me.grp_Taisyo = New System.Windows.Forms.GroupBox
        Me.rdo_Transmission = New System.Windows.Forms.RadioButton
        Me.lbl_TeikyoNengetsu = New System.Windows.Forms.Label
        Me.btn_Select = New System.Windows.Forms.Button
        Me.btn_Cancel = New System.Windows.Forms.Button
        Me.grp_SakuseiJokyo = New System.Windows.Forms.GroupBox
        Me.lbl_ServiceMonth = New System.Windows.Forms.Label
        Me.spr_HistoryList = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grp_Taisyo.SuspendLayout()
        Me.grp_SakuseiJokyo.SuspendLayout()
        CType(Me.spr_HistoryList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rdo_UnTransmission
        '
        Me.rdo_UnTransmission.Checked = True
        Me.rdo_UnTransmission.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdo_UnTransmission.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.rdo_UnTransmission.Location = New System.Drawing.Point(66, 16)
        Me.rdo_UnTransmission.Name = "rdo_UnTransmission"
        Me.rdo_UnTransmission.Size = New System.Drawing.Size(120, 20)
        Me.rdo_UnTransmission.TabIndex = 1
        Me.rdo_UnTransmission.TabStop = True
        Me.rdo_UnTransmission.Text = "明細書作成済"
        '
        'grp_Taisyo
        '
        Me.grp_Taisyo.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_Taisyo.Controls.Add(Me.rdo_UnTransmission)
        Me.grp_Taisyo.Controls.Add(Me.rdo_Transmission)
        Me.grp_Taisyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold)
        Me.grp_Taisyo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Taisyo.Location = New System.Drawing.Point(12, 8)
        Me.grp_Taisyo.Name = "grp_Taisyo"
        Me.grp_Taisyo.Size = New System.Drawing.Size(388, 44)
        Me.grp_Taisyo.TabIndex = 1
        Me.grp_Taisyo.TabStop = False
        Me.grp_Taisyo.Text = "選択対象"
        '
        'rdo_Transmission
        '
        Me.rdo_Transmission.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdo_Transmission.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.rdo_Transmission.Location = New System.Drawing.Point(200, 16)
        Me.rdo_Transmission.Name = "rdo_Transmission"
        Me.rdo_Transmission.Size = New System.Drawing.Size(165, 20)
        Me.rdo_Transmission.TabIndex = 2
        Me.rdo_Transmission.Text = "送付ファイル作成済"
        '
        'lbl_TeikyoNengetsu
        '
        Me.lbl_TeikyoNengetsu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_TeikyoNengetsu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TeikyoNengetsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lbl_TeikyoNengetsu.ForeColor = System.Drawing.Color.Blue
        Me.lbl_TeikyoNengetsu.Location = New System.Drawing.Point(18, 18)
        Me.lbl_TeikyoNengetsu.Name = "lbl_TeikyoNengetsu"
        Me.lbl_TeikyoNengetsu.Size = New System.Drawing.Size(82, 20)
        Me.lbl_TeikyoNengetsu.TabIndex = 0
        Me.lbl_TeikyoNengetsu.Text = "提供年月"
        Me.lbl_TeikyoNengetsu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Select
        '
        Me.btn_Select.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Select.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Select.Location = New System.Drawing.Point(194, 208)
        Me.btn_Select.Name = "btn_Select"
        Me.btn_Select.Size = New System.Drawing.Size(100, 30)
        Me.btn_Select.TabIndex = 4
        Me.btn_Select.Text = "選択"
        Me.btn_Select.UseVisualStyleBackColor = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Cancel.Location = New System.Drawing.Point(300, 208)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(100, 30)
        Me.btn_Cancel.TabIndex = 5
        Me.btn_Cancel.Text = "キャンセル"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'grp_SakuseiJokyo
        '
        Me.grp_SakuseiJokyo.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_SakuseiJokyo.Controls.Add(Me.lbl_ServiceMonth)
        Me.grp_SakuseiJokyo.Controls.Add(Me.lbl_TeikyoNengetsu)
        Me.grp_SakuseiJokyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold)
        Me.grp_SakuseiJokyo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_SakuseiJokyo.Location = New System.Drawing.Point(12, 54)
        Me.grp_SakuseiJokyo.Name = "grp_SakuseiJokyo"
        Me.grp_SakuseiJokyo.Size = New System.Drawing.Size(388, 144)
        Me.grp_SakuseiJokyo.TabIndex = 2
        Me.grp_SakuseiJokyo.TabStop = False
        Me.grp_SakuseiJokyo.Text = "作成状況"
        '
        'lbl_ServiceMonth
        '
        Me.lbl_ServiceMonth.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_ServiceMonth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ServiceMonth.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lbl_ServiceMonth.ForeColor = System.Drawing.Color.Black
        Me.lbl_ServiceMonth.Location = New System.Drawing.Point(102, 18)
        Me.lbl_ServiceMonth.Name = "lbl_ServiceMonth"
        Me.lbl_ServiceMonth.Size = New System.Drawing.Size(101, 20)
        Me.lbl_ServiceMonth.TabIndex = 1
        Me.lbl_ServiceMonth.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'spr_HistoryList
        '
        Me.spr_HistoryList.AllowUserToAddRows = False
        Me.spr_HistoryList.AllowUserToDeleteRows = False
        Me.spr_HistoryList.AllowUserToResizeColumns = False
        Me.spr_HistoryList.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.spr_HistoryList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.spr_HistoryList.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.spr_HistoryList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.spr_HistoryList.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spr_HistoryList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.spr_HistoryList.ColumnHeadersHeight = 22
        Me.spr_HistoryList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.spr_HistoryList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        Me.spr_HistoryList.EnableHeadersVisualStyles = False
        Me.spr_HistoryList.Location = New System.Drawing.Point(30, 98)
        Me.spr_HistoryList.MultiSelect = False
        Me.spr_HistoryList.Name = "spr_HistoryList"
        Me.spr_HistoryList.ReadOnly = True
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spr_HistoryList.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.spr_HistoryList.RowHeadersVisible = False
        DataGridViewCellStyle10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.spr_HistoryList.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.spr_HistoryList.RowTemplate.Height = 21
        Me.spr_HistoryList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.spr_HistoryList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.spr_HistoryList.Size = New System.Drawing.Size(350, 91)
        Me.spr_HistoryList.StandardTab = True
        Me.spr_HistoryList.TabIndex = 3
        '
        'Column1
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column1.HeaderText = "請求年月"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 105
        '
        'Column2
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column2.HeaderText = "完了日時"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 225
        '
        'Column3
        '
        Me.Column3.HeaderText = "Column3"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Visible = False
        '
        'InvoiceSevenSOHistoryForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(416, 250)
        Me.ControlBox = False
        Me.Controls.Add(Me.spr_HistoryList)
        Me.Controls.Add(Me.grp_Taisyo)
        Me.Controls.Add(Me.btn_Select)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.grp_SakuseiJokyo)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InvoiceSevenSOHistoryForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "参照データ選択"
        Me.grp_Taisyo.ResumeLayout(False)
        Me.grp_SakuseiJokyo.ResumeLayout(False)
        CType(Me.spr_HistoryList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rdo_UnTransmission As System.Windows.Forms.RadioButton
    Friend WithEvents grp_Taisyo As System.Windows.Forms.GroupBox
    Friend WithEvents rdo_Transmission As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_TeikyoNengetsu As System.Windows.Forms.Label
    Friend WithEvents btn_Select As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents grp_SakuseiJokyo As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_ServiceMonth As System.Windows.Forms.Label
    Friend WithEvents spr_HistoryList As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
