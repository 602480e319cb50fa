Namespace UI.Benefit
Partial Class InvoiceSevenUserListControl
    Inherits System.Windows.Forms.Form

    Friend WithEvents spr_AfterInvoiceSeven As System.Windows.Forms.DataGridView
    Friend WithEvents icmb_Hyoji As CustomControl.CustomComboBox
    Friend WithEvents tab_InvoiceSeven As System.Windows.Forms.TabControl
    Friend WithEvents tab_Before As System.Windows.Forms.TabPage
    Friend WithEvents tab_After As System.Windows.Forms.TabPage
    Friend WithEvents btn_Reference As System.Windows.Forms.Button
    Friend WithEvents spr_BeforeInvoiceSeven As System.Windows.Forms.DataGridView
    Friend WithEvents icmb_HomeNursingSupportExpense As CustomControl.CustomComboBox
    Friend WithEvents icmb_SpecialRegionValue As CustomControl.CustomComboBox
    Friend WithEvents icmb_SyokiboOfficeType As CustomControl.CustomComboBox
    Friend WithEvents icmb_Fukugo As CustomControl.CustomComboBox
    Friend WithEvents icmb_Zaitaku As CustomControl.CustomComboBox
    Friend WithEvents icmb_Nakayama As CustomControl.CustomComboBox
    Friend WithEvents icmb_Shyokibo As CustomControl.CustomComboBox
    Friend WithEvents icmb_KoreishaKasan As CustomControl.CustomComboBox
    Friend WithEvents icmb_NintiKasan As CustomControl.CustomComboBox
    Friend WithEvents icmb_TaiinKasan As CustomControl.CustomComboBox
    Friend WithEvents icmb_ILyouKasan As CustomControl.CustomComboBox
    Friend WithEvents icmb_EachKind As CustomControl.CustomComboBox
    Friend WithEvents icmb_Concentration As CustomControl.CustomComboBox
    Friend WithEvents icmb_FirstTime As CustomControl.CustomComboBox
    Friend WithEvents icmb_ManagementStandard As CustomControl.CustomComboBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlb_Menu As System.Windows.Forms.ToolBar
    Friend WithEvents tlb_btn_Return As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Sep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_btn_New As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Sep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_btn_Open As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Sep3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_btn_Delete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Sep As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_btn_Print As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Sep6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_btn_BatchPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents lbl_Title As System.Windows.Forms.Label
    Friend WithEvents tlb_Sep7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Maryuau As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Sep8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents grp_SakuseiInfo As System.Windows.Forms.GroupBox
    Friend WithEvents idt_ServiceMonth As CustomControl.CustomDateTime
    Friend WithEvents lbl__Fukugo As System.Windows.Forms.Label
    Friend WithEvents lbl__Zaitaku As System.Windows.Forms.Label
    Friend WithEvents grp_Office As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_SyokiboOffice As System.Windows.Forms.Label
    Friend WithEvents btn_SetOffice As System.Windows.Forms.Button
    Friend WithEvents lbl_HomeNursingSupportExpense As System.Windows.Forms.Label
    Friend WithEvents lbl_SpecialRegion As System.Windows.Forms.Label
    Friend WithEvents grp_User As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Nakayama As System.Windows.Forms.Label
End Class
End Namespace
