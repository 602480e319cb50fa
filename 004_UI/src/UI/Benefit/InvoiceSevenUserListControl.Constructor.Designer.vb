Namespace UI.Benefit
Partial Class InvoiceSevenUserListControl
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl_Kensu As Label
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents lbl_AfterUserCount As Label
    Friend WithEvents lbl_BeforeUserCount As Label
    Friend WithEvents lbl_Ninzu As Label
    Friend WithEvents btn_Commit As Button
    Friend WithEvents btn_Input As Button
    Friend WithEvents grp_ServiceMonth As GroupBox
    Friend WithEvents btn_SetServiceMonth As Button
    Friend WithEvents btn_Reset As Button
    Friend WithEvents lbl_Teikyo As Label
    Public Sub New()
        observable = New UIObservable()
        editting = False
        beforeInvoiceSevenActiveRow = 0
        afterInvoiceSevenActiveRow = 0
        offerService = Nothing
        resultInvoiceSeven = True
        tabBeforeDispMode = True
        beforeSortColumn = "1"
        beforeSortFlag = True
        hyojiSelected = String.Empty
        Me.PrintPreviewForm = New PrintPreviewForm()
        commonInfo = New CommonInfo()
        promotion = New CommonInfo()

        InitializeComponent()

    End Sub
    Friend WithEvents grp_Syogukaizen As GroupBox
    Friend WithEvents lbl_Syogukaizen As Label
    Friend WithEvents icmd_Syogukaizen As CustomControl.CustomComboBox
    Friend WithEvents lbl_TaiinKasanHints_Tip As ToolTip
    Friend WithEvents check_TaiinKasan4 As CheckBox
    Friend WithEvents check_TaiinKasan3 As CheckBox
    Friend WithEvents check_TaiinKasan2 As CheckBox
    Friend WithEvents check_TaiinKasan5 As CheckBox
    Friend WithEvents check_TaiinKasan1 As CheckBox
    Friend WithEvents icmb_WorkNotPlan As CustomControl.CustomComboBox
    Friend WithEvents lbl_WorkNotPlan As Label
    Friend WithEvents icmb_NursingPreventionSupportExpense As CustomControl.CustomComboBox
    Friend WithEvents lbl_NursingPreventionSupportExpense As Label
    Friend WithEvents icmb_Smbuild As CustomControl.CustomComboBox
    Friend WithEvents lbl_Smbuild As Label
    Friend WithEvents icmb_EldabuNotadmini As CustomControl.CustomComboBox
    Friend WithEvents lbl_EldabuNotadmini As Label
    Friend WithEvents icmb_ItakuRen As CustomControl.CustomComboBox
    Friend WithEvents lbl_ItakuRen As Label
    Friend WithEvents lbl_TuuinRen As Label
    Friend WithEvents icmb_TuuinRen As CustomControl.CustomComboBox
    Friend WithEvents icmb_TtjgskytType123 As CustomControl.CustomComboBox
    Friend WithEvents lbl_TtjgskytType123 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lbl_TaiinKasanHints As Label
    Friend WithEvents icmb_TtjgskytType As CustomControl.CustomComboBox
    Friend WithEvents lbl_TtjgskytType As Label
    Friend WithEvents icmb_Tercare As CustomControl.CustomComboBox
    Friend WithEvents lbl_Tercare As Label
    Friend WithEvents mnu_Manual As ToolStripMenuItem
    Friend WithEvents Column2 As DataGridViewCheckBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents mnu_ServiceMasterControl As ToolStripMenuItem
    Friend WithEvents mnu_UserLedgerForm As ToolStripMenuItem
    Friend WithEvents mnu_OfficeLedgerControl As ToolStripMenuItem
End Class
End Namespace
