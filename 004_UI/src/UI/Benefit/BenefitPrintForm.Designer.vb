Namespace UI.Benefit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BenefitPrintForm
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lbl_Nengetsu = New System.Windows.Forms.Label()
        Me.rdo_UnTransmission = New System.Windows.Forms.RadioButton()
        Me.grp_Taisyo = New System.Windows.Forms.GroupBox()
        Me.rdo_Transmission = New System.Windows.Forms.RadioButton()
        Me.lbl_Name = New System.Windows.Forms.Label()
        Me.lbl_TeikyoNengetsu = New System.Windows.Forms.Label()
        Me.grp_SakuseiJokyo = New System.Windows.Forms.GroupBox()
        Me.lbl_HHNo = New System.Windows.Forms.Label()
        Me.lbl_hed_Name = New System.Windows.Forms.Label()
        Me.lbl_HHNum = New System.Windows.Forms.Label()
        Me.spr_HistoryList = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_Select = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.lbl_DummeyName = New System.Windows.Forms.Label()
        Me.grp_Taisyo.SuspendLayout()
        Me.grp_SakuseiJokyo.SuspendLayout()
        CType(Me.spr_HistoryList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_Nengetsu
        '
        Me.lbl_Nengetsu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_Nengetsu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Nengetsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Nengetsu.ForeColor = System.Drawing.Color.Black
        Me.lbl_Nengetsu.Location = New System.Drawing.Point(114, 20)
        Me.lbl_Nengetsu.Name = "lbl_Nengetsu"
        Me.lbl_Nengetsu.Size = New System.Drawing.Size(132, 21)
        Me.lbl_Nengetsu.TabIndex = 1
        Me.lbl_Nengetsu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdo_UnTransmission
        '
        Me.rdo_UnTransmission.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdo_UnTransmission.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdo_UnTransmission.Location = New System.Drawing.Point(68, 16)
        Me.rdo_UnTransmission.Name = "rdo_UnTransmission"
        Me.rdo_UnTransmission.Size = New System.Drawing.Size(130, 20)
        Me.rdo_UnTransmission.TabIndex = 1
        Me.rdo_UnTransmission.Text = "給付管理票作成済"
        '
        'grp_Taisyo
        '
        Me.grp_Taisyo.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_Taisyo.Controls.Add(Me.rdo_UnTransmission)
        Me.grp_Taisyo.Controls.Add(Me.rdo_Transmission)
        Me.grp_Taisyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_Taisyo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Taisyo.Location = New System.Drawing.Point(12, 4)
        Me.grp_Taisyo.Name = "grp_Taisyo"
        Me.grp_Taisyo.Size = New System.Drawing.Size(374, 44)
        Me.grp_Taisyo.TabIndex = 1
        Me.grp_Taisyo.TabStop = False
        Me.grp_Taisyo.Text = "印刷／参照対象"
        '
        'rdo_Transmission
        '
        Me.rdo_Transmission.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdo_Transmission.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdo_Transmission.Location = New System.Drawing.Point(205, 16)
        Me.rdo_Transmission.Name = "rdo_Transmission"
        Me.rdo_Transmission.Size = New System.Drawing.Size(150, 20)
        Me.rdo_Transmission.TabIndex = 2
        Me.rdo_Transmission.Text = "送付ファイル作成済"
        '
        'lbl_Name
        '
        Me.lbl_Name.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_Name.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Name.ForeColor = System.Drawing.Color.Black
        Me.lbl_Name.Location = New System.Drawing.Point(115, 67)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(237, 15)
        Me.lbl_Name.TabIndex = 6
        Me.lbl_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_TeikyoNengetsu
        '
        Me.lbl_TeikyoNengetsu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_TeikyoNengetsu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TeikyoNengetsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_TeikyoNengetsu.ForeColor = System.Drawing.Color.Blue
        Me.lbl_TeikyoNengetsu.Location = New System.Drawing.Point(16, 20)
        Me.lbl_TeikyoNengetsu.Name = "lbl_TeikyoNengetsu"
        Me.lbl_TeikyoNengetsu.Size = New System.Drawing.Size(97, 21)
        Me.lbl_TeikyoNengetsu.TabIndex = 0
        Me.lbl_TeikyoNengetsu.Text = "提供年月"
        Me.lbl_TeikyoNengetsu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grp_SakuseiJokyo
        '
        Me.grp_SakuseiJokyo.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.grp_SakuseiJokyo.Controls.Add(Me.lbl_Name)
        Me.grp_SakuseiJokyo.Controls.Add(Me.lbl_DummeyName)
        Me.grp_SakuseiJokyo.Controls.Add(Me.lbl_Nengetsu)
        Me.grp_SakuseiJokyo.Controls.Add(Me.lbl_TeikyoNengetsu)
        Me.grp_SakuseiJokyo.Controls.Add(Me.lbl_HHNo)
        Me.grp_SakuseiJokyo.Controls.Add(Me.lbl_hed_Name)
        Me.grp_SakuseiJokyo.Controls.Add(Me.lbl_HHNum)
        Me.grp_SakuseiJokyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_SakuseiJokyo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_SakuseiJokyo.Location = New System.Drawing.Point(12, 54)
        Me.grp_SakuseiJokyo.Name = "grp_SakuseiJokyo"
        Me.grp_SakuseiJokyo.Size = New System.Drawing.Size(374, 217)
        Me.grp_SakuseiJokyo.TabIndex = 3
        Me.grp_SakuseiJokyo.TabStop = False
        Me.grp_SakuseiJokyo.Text = "作成状況"
        '
        'lbl_HHNo
        '
        Me.lbl_HHNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_HHNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HHNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_HHNo.ForeColor = System.Drawing.Color.Blue
        Me.lbl_HHNo.Location = New System.Drawing.Point(16, 42)
        Me.lbl_HHNo.Name = "lbl_HHNo"
        Me.lbl_HHNo.Size = New System.Drawing.Size(97, 21)
        Me.lbl_HHNo.TabIndex = 2
        Me.lbl_HHNo.Text = "被保険者番号"
        Me.lbl_HHNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_hed_Name
        '
        Me.lbl_hed_Name.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_hed_Name.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_hed_Name.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_hed_Name.ForeColor = System.Drawing.Color.Blue
        Me.lbl_hed_Name.Location = New System.Drawing.Point(16, 64)
        Me.lbl_hed_Name.Name = "lbl_hed_Name"
        Me.lbl_hed_Name.Size = New System.Drawing.Size(97, 21)
        Me.lbl_hed_Name.TabIndex = 4
        Me.lbl_hed_Name.Text = "氏名"
        Me.lbl_hed_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_HHNum
        '
        Me.lbl_HHNum.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_HHNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HHNum.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_HHNum.ForeColor = System.Drawing.Color.Black
        Me.lbl_HHNum.Location = New System.Drawing.Point(114, 42)
        Me.lbl_HHNum.Name = "lbl_HHNum"
        Me.lbl_HHNum.Size = New System.Drawing.Size(116, 21)
        Me.lbl_HHNum.TabIndex = 3
        Me.lbl_HHNum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'spr_HistoryList
        '
        Me.spr_HistoryList.AllowUserToAddRows = False
        Me.spr_HistoryList.AllowUserToDeleteRows = False
        Me.spr_HistoryList.AllowUserToResizeColumns = False
        Me.spr_HistoryList.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spr_HistoryList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.spr_HistoryList.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.spr_HistoryList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.spr_HistoryList.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spr_HistoryList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.spr_HistoryList.ColumnHeadersHeight = 22
        Me.spr_HistoryList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.spr_HistoryList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        Me.spr_HistoryList.EnableHeadersVisualStyles = False
        Me.spr_HistoryList.Location = New System.Drawing.Point(30, 148)
        Me.spr_HistoryList.MultiSelect = False
        Me.spr_HistoryList.Name = "spr_HistoryList"
        Me.spr_HistoryList.ReadOnly = True
        Me.spr_HistoryList.RowHeadersVisible = False
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.spr_HistoryList.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.spr_HistoryList.RowTemplate.Height = 21
        Me.spr_HistoryList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.spr_HistoryList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.spr_HistoryList.Size = New System.Drawing.Size(219, 102)
        Me.spr_HistoryList.StandardTab = True
        Me.spr_HistoryList.TabIndex = 3
        '
        'Column1
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column1.HeaderText = "請求年月"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 102
        '
        'Column2
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column2.HeaderText = "情報区分"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 102
        '
        'Column3
        '
        DataGridViewCellStyle6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column3.HeaderText = "Column3"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Visible = False
        '
        'btn_Select
        '
        Me.btn_Select.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Select.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Select.Location = New System.Drawing.Point(182, 277)
        Me.btn_Select.Name = "btn_Select"
        Me.btn_Select.Size = New System.Drawing.Size(100, 30)
        Me.btn_Select.TabIndex = 4
        Me.btn_Select.Text = "印刷／参照"
        Me.btn_Select.UseVisualStyleBackColor = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Cancel.Location = New System.Drawing.Point(286, 277)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(100, 30)
        Me.btn_Cancel.TabIndex = 5
        Me.btn_Cancel.Text = "キャンセル"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'lbl_DummeyName
        '
        Me.lbl_DummeyName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_DummeyName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_DummeyName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_DummeyName.ForeColor = System.Drawing.Color.Black
        Me.lbl_DummeyName.Location = New System.Drawing.Point(114, 64)
        Me.lbl_DummeyName.Name = "lbl_DummeyName"
        Me.lbl_DummeyName.Size = New System.Drawing.Size(239, 21)
        Me.lbl_DummeyName.TabIndex = 7
        Me.lbl_DummeyName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BenefitPrintForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(398, 317)
        Me.ControlBox = False
        Me.Controls.Add(Me.spr_HistoryList)
        Me.Controls.Add(Me.grp_Taisyo)
        Me.Controls.Add(Me.grp_SakuseiJokyo)
        Me.Controls.Add(Me.btn_Select)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BenefitPrintForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "印刷／参照データ選択"
        Me.grp_Taisyo.ResumeLayout(False)
        Me.grp_SakuseiJokyo.ResumeLayout(False)
        CType(Me.spr_HistoryList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_Nengetsu As System.Windows.Forms.Label
    Friend WithEvents rdo_UnTransmission As System.Windows.Forms.RadioButton
    Friend WithEvents grp_Taisyo As System.Windows.Forms.GroupBox
    Friend WithEvents rdo_Transmission As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_Name As System.Windows.Forms.Label
    Friend WithEvents lbl_TeikyoNengetsu As System.Windows.Forms.Label
    Friend WithEvents grp_SakuseiJokyo As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_HHNo As System.Windows.Forms.Label
    Friend WithEvents lbl_hed_Name As System.Windows.Forms.Label
    Friend WithEvents lbl_HHNum As System.Windows.Forms.Label
    Friend WithEvents btn_Select As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents spr_HistoryList As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl_DummeyName As System.Windows.Forms.Label
End Class
End Namespace
