' Holds the designer-side declarations and private state for a Windows Forms user control that
' implements IMenuClosingHandler. The toolbar buttons, two FarPoint spread grids with their
' sheets, GrapeCity tab pages, combo boxes, a date editor and an ActiveX web browser are all
' declared WithEvents, so any handler that names one of them in a Handles clause is wired up
' whenever the field is assigned. Below the controls sit flags, row positions and a business
' object that event code in other parts of the class reads and updates. Dispose releases the
' designer's component container first and then always hands off to the base control, in that
' order.
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO
Imports Solratra.Argo21Common.Controls

Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class InvoiceSevenUserListControl
    Inherits System.Windows.Forms.UserControl
    Implements IMenuClosingHandler

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'lbl_Kensu
    Friend WithEvents lbl_Kensu As System.Windows.Forms.Label
    'btn_Reference
    Friend WithEvents btn_Reference As System.Windows.Forms.Button
    'spr_AfterInvoiceSeven
    Friend WithEvents spr_AfterInvoiceSeven As FarPoint.Win.Spread.FpSpread
    'spr_AfterInvoiceSeven_Sheet1
    Friend WithEvents spr_AfterInvoiceSeven_Sheet1 As FarPoint.Win.Spread.SheetView
    'tlb_Sep1
    Friend WithEvents tlb_Sep1 As System.Windows.Forms.ToolBarButton
    'tlb_btn_Return
    Friend WithEvents tlb_btn_Return As System.Windows.Forms.ToolBarButton
    'tlb_Menu
    Friend WithEvents tlb_Menu As System.Windows.Forms.ToolBar
    'tlb_btn_New
    Friend WithEvents tlb_btn_New As System.Windows.Forms.ToolBarButton
    'tlb_Sep2
    Friend WithEvents tlb_Sep2 As System.Windows.Forms.ToolBarButton
    'tlb_btn_Open
    Friend WithEvents tlb_btn_Open As System.Windows.Forms.ToolBarButton
    'tlb_Sep3
    Friend WithEvents tlb_Sep3 As System.Windows.Forms.ToolBarButton
    'tlb_btn_Delete
    Friend WithEvents tlb_btn_Delete As System.Windows.Forms.ToolBarButton
    'tlb_Sep
    Friend WithEvents tlb_Sep As System.Windows.Forms.ToolBarButton
    'tlb_btn_Print
    Friend WithEvents tlb_btn_Print As System.Windows.Forms.ToolBarButton
    'tlb_Sep6
    Friend WithEvents tlb_Sep6 As System.Windows.Forms.ToolBarButton
    'tlb_btn_BatchPrint
    Friend WithEvents tlb_btn_BatchPrint As System.Windows.Forms.ToolBarButton
    'ImageList1
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    'lbl_AfterUserCount
    Friend WithEvents lbl_AfterUserCount As System.Windows.Forms.Label
    'lbl_BeforeUserCount
    Friend WithEvents lbl_BeforeUserCount As System.Windows.Forms.Label
    'lbl_Ninzu
    Friend WithEvents lbl_Ninzu As System.Windows.Forms.Label
    'btn_Commit
    Friend WithEvents btn_Commit As System.Windows.Forms.Button
    'tab_After
    Friend WithEvents tab_After As GrapeCity.Win.Containers.GcTabPage
    'spr_BeforeInvoiceSeven_Sheet1
    Friend WithEvents spr_BeforeInvoiceSeven_Sheet1 As FarPoint.Win.Spread.SheetView
    'spr_BeforeInvoiceSeven
    Friend WithEvents spr_BeforeInvoiceSeven As FarPoint.Win.Spread.FpSpread
    'btn_Input
    Friend WithEvents btn_Input As System.Windows.Forms.Button
    'tab_Left
    Friend WithEvents tab_Left As GrapeCity.Win.Containers.GcTabControl
    'tab_p_Guide
    Friend WithEvents tab_p_Guide As GrapeCity.Win.Containers.GcTabPage
    'WebBrowser
    Friend WithEvents WebBrowser As AxSHDocVw.AxWebBrowser
    'tab_p_RiyousyaSelect
    Friend WithEvents tab_p_RiyousyaSelect As GrapeCity.Win.Containers.GcTabPage
    'grp_ServiceMonth
    Friend WithEvents grp_ServiceMonth As System.Windows.Forms.GroupBox
    'idt_ServiceMonth
    Friend WithEvents idt_ServiceMonth As GrapeCity.Win.Editors.GcDateTime
    'GcShortcut1
    Friend WithEvents GcShortcut1 As GrapeCity.Win.Editors.GcShortcut
    'DropDownButton1
    Friend WithEvents DropDownButton1 As GrapeCity.Win.Editors.DropDownButton
    'btn_SetServiceMonth
    Friend WithEvents btn_SetServiceMonth As System.Windows.Forms.Button
    'btn_Reset
    Friend WithEvents btn_Reset As System.Windows.Forms.Button
    'lbl_Teikyo
    Friend WithEvents lbl_Teikyo As System.Windows.Forms.Label
    'SheetView1
    Friend WithEvents SheetView1 As FarPoint.Win.Spread.SheetView
    'tab_Before
    Friend WithEvents tab_Before As GrapeCity.Win.Containers.GcTabPage
    'tab_InvoiceSeven
    Friend WithEvents tab_InvoiceSeven As GrapeCity.Win.Containers.GcTabControl
    'icmb_Fukugo
    Friend WithEvents icmb_Fukugo As GrapeCity.Win.Editors.GcComboBox
    'DropDownButton15
    Friend WithEvents DropDownButton15 As GrapeCity.Win.Editors.DropDownButton
    'icmb_Zaitaku
    Friend WithEvents icmb_Zaitaku As GrapeCity.Win.Editors.GcComboBox
    'DropDownButton16
    Friend WithEvents DropDownButton16 As GrapeCity.Win.Editors.DropDownButton
    'lbl__Fukugo
    Friend WithEvents lbl__Fukugo As System.Windows.Forms.Label
    'lbl__Zaitaku
    Friend WithEvents lbl__Zaitaku As System.Windows.Forms.Label
    'icmb_SyokiboOfficeType
    Friend WithEvents icmb_SyokiboOfficeType As GrapeCity.Win.Editors.GcComboBox
    'DropDownButton14
    Friend WithEvents DropDownButton14 As GrapeCity.Win.Editors.DropDownButton
    'icmb_SpecialRegionValue
    Friend WithEvents icmb_SpecialRegionValue As GrapeCity.Win.Editors.GcComboBox
    'DropDownButton7
    Friend WithEvents DropDownButton7 As GrapeCity.Win.Editors.DropDownButton
    'grp_Office
    Friend WithEvents grp_Office As System.Windows.Forms.GroupBox
    'lbl_SyokiboOffice
    Friend WithEvents lbl_SyokiboOffice As System.Windows.Forms.Label
    'btn_SetOffice
    Friend WithEvents btn_SetOffice As System.Windows.Forms.Button
    'lbl_HomeNursingSupportExpense
    Friend WithEvents lbl_HomeNursingSupportExpense As System.Windows.Forms.Label
    'icmb_HomeNursingSupportExpense
    Friend WithEvents icmb_HomeNursingSupportExpense As GrapeCity.Win.Editors.GcComboBox
    'DropDownButton2
    Friend WithEvents DropDownButton2 As GrapeCity.Win.Editors.DropDownButton
    'lbl_SpecialRegion
    Friend WithEvents lbl_SpecialRegion As System.Windows.Forms.Label
    'grp_User
    Friend WithEvents grp_User As System.Windows.Forms.GroupBox
    'icmb_Nakayama
    Friend WithEvents icmb_Nakayama As GrapeCity.Win.Editors.GcComboBox
    'DropDownButton13
    Friend WithEvents DropDownButton13 As GrapeCity.Win.Editors.DropDownButton
    'icmb_Shyokibo
    Friend WithEvents icmb_Shyokibo As GrapeCity.Win.Editors.GcComboBox
    'DropDownButton12
    Friend WithEvents DropDownButton12 As GrapeCity.Win.Editors.DropDownButton
    'icmb_KoreishaKasan
    Friend WithEvents icmb_KoreishaKasan As GrapeCity.Win.Editors.GcComboBox
    'DropDownButton11
    Friend WithEvents DropDownButton11 As GrapeCity.Win.Editors.DropDownButton
    'icmb_NintiKasan
    Friend WithEvents icmb_NintiKasan As GrapeCity.Win.Editors.GcComboBox
    'DropDownButton10
    Friend WithEvents DropDownButton10 As GrapeCity.Win.Editors.DropDownButton
    'icmb_TaiinKasan
    Friend WithEvents icmb_TaiinKasan As GrapeCity.Win.Editors.GcComboBox
    'DropDownButton9
    Friend WithEvents DropDownButton9 As GrapeCity.Win.Editors.DropDownButton
    'icmb_ILyouKasan
    Friend WithEvents icmb_ILyouKasan As GrapeCity.Win.Editors.GcComboBox
    'DropDownButton8
    Friend WithEvents DropDownButton8 As GrapeCity.Win.Editors.DropDownButton
    'lbl_Nakayama
    Friend WithEvents lbl_Nakayama As System.Windows.Forms.Label
    'lbl_Shyokibo
    Friend WithEvents lbl_Shyokibo As System.Windows.Forms.Label
    'lbl_KoreishaKasan
    Friend WithEvents lbl_KoreishaKasan As System.Windows.Forms.Label
    'lbl_NintiKasan
    Friend WithEvents lbl_NintiKasan As System.Windows.Forms.Label
    'lbl_TaiinKasan
    Friend WithEvents lbl_TaiinKasan As System.Windows.Forms.Label
    'lbl_ILyouKasan
    Friend WithEvents lbl_ILyouKasan As System.Windows.Forms.Label
    'btn_SetUser
    Friend WithEvents btn_SetUser As System.Windows.Forms.Button
    'lbl_EachKind
    Friend WithEvents lbl_EachKind As System.Windows.Forms.Label
    'icmb_EachKind
    Friend WithEvents icmb_EachKind As GrapeCity.Win.Editors.GcComboBox
    'DropDownButton6
    Friend WithEvents DropDownButton6 As GrapeCity.Win.Editors.DropDownButton
    'lbl_Concentration
    Friend WithEvents lbl_Concentration As System.Windows.Forms.Label
    'icmb_Concentration
    Friend WithEvents icmb_Concentration As GrapeCity.Win.Editors.GcComboBox
    'DropDownButton5
    Friend WithEvents DropDownButton5 As GrapeCity.Win.Editors.DropDownButton
    'lbl_ManagementStandard
    Friend WithEvents lbl_ManagementStandard As System.Windows.Forms.Label
    'icmb_ManagementStandard
    Friend WithEvents icmb_ManagementStandard As GrapeCity.Win.Editors.GcComboBox
    'DropDownButton3
    Friend WithEvents DropDownButton3 As GrapeCity.Win.Editors.DropDownButton
    'lbl_FirstTime
    Friend WithEvents lbl_FirstTime As System.Windows.Forms.Label
    'icmb_FirstTime
    Friend WithEvents icmb_FirstTime As GrapeCity.Win.Editors.GcComboBox
    'DropDownButton4
    Friend WithEvents DropDownButton4 As GrapeCity.Win.Editors.DropDownButton
    'GcDateValidator1
    Friend WithEvents GcDateValidator1 As GrapeCity.Win.Editors.GcDateTimeValidator

#Region "イベント"

    ''' <summary>
    ''' Dim at class level gives this field private access, the same as the Private fields around
    ''' it. As a reference field it starts as Nothing, so code that uses it has to run after
    ''' something assigns it.
    ''' </summary>
    Dim observable As UIObservable
    ''' <summary>
    ''' A Boolean field starts as False. The control therefore begins in the non-editing state until
    ''' code sets the flag.
    ''' </summary>
    Private editting As Boolean '編集中フラグ

#End Region

#Region "内部変数"
    ''' <summary>
    ''' Stores a row position for the before-side sheet and starts at 0. FarPoint sheet rows are
    ''' zero-based, so this default cannot be told apart from a real selection of the first row.
    ''' Code that needs to know whether a row was ever chosen cannot rely on this value alone.
    ''' </summary>
    Private beforeInvoiceSevenActiveRow As Integer
    ''' <summary>
    ''' The after-side counterpart of the field above, with the same zero-based default. Keeping the
    ''' two positions separate lets each grid remember its own row while the user switches tabs.
    ''' </summary>
    Private afterInvoiceSevenActiveRow As Integer

    ''' <summary>
    ''' The partial name resolves by searching outward from the enclosing
    ''' Solratra.Zalvaria.Jigyosyo.UI.Benefit namespace. It lands on
    ''' Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO, which is the same namespace imported at the
    ''' top of the file. The field is Nothing until assigned, so members must not be read from it
    ''' before then.
    ''' </summary>
    Private offerService As Business.Benefit.TO.InvoiceSevenOfferService

    ''' <summary>
    ''' Starts as False. Any code that branches on it sees the False case until a result is
    ''' explicitly stored.
    ''' </summary>
    Private resultInvoiceSeven As Boolean

    ''' <summary>
    ''' Also starts as False, so the before tab begins in whichever display mode the False branch of
    ''' the using code selects.
    ''' </summary>
    Private tabBeforeDispMode As Boolean

    '前月の並び順保持フラグ
    Private beforeSortColumn As String
    ''' <summary>
    ''' This flag works as a pair with beforeSortColumn, which starts as Nothing. Code that restores
    ''' a sort should check both before applying the stored column to a sheet.
    ''' </summary>
    Private beforeSortFlag As Boolean
#End Region

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block guarantees that the base class still releases its handle and child
        ' controls even if disposing the container throws.
        Try
            ' When disposing is False, the call comes from the finalizer, and other managed
            ' objects may already be collected, so they are left alone. The container can also be
            ' Nothing when the designer created no components that need it.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container releases every component registered in it, in one call,
                ' instead of disposing each member individually.
                components.Dispose()
            End If
        Finally
            ' This runs last so that the container is already gone before the base control
            ' disposes the child controls in its Controls collection and destroys the window
            ' handle.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
