' Declares the controls and private state of a Windows Forms user control. The control shows three
' FarPoint Spread grids, one for conditions and two on tab pages named before and after, plus a
' toolbar, a service-month date editor and an embedded web browser. It also implements
' IMenuClosingHandler. Its Dispose override releases the designer's component container before the
' base control is disposed. The three row-index fields give each grid its own cursor, so moving in
' one grid does not change the others.
Imports Solratra.Zalvaria.Common
Imports Solratra.ZalvariaMsg
Imports Solratra.Zalvaria.Gamen
Imports Solratra.ICho.CustomControl
Imports Solratra.Argo21kaniCommon
Imports Solratra.Zalvaria.Gamen.utility
Imports Solratra.Zalvaria.Util
Imports FarPoint.Win.Spread
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing

Imports CommonDB.JigyosyoDB
Imports Common.Jigyosyo
Imports Solratra.Argo21kaniCommon.MyUtility
Imports Solratra.Zalvaria.Common.DB
Imports GrapeCity.Win.Editors
Imports GrapeCity.Win.PlusPak

Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
''' <summary>利用者一覧</summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class InvoiceSevenSOUserListControl
    Inherits System.Windows.Forms.UserControl
    Implements IMenuClosingHandler

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose runs even if disposing the components
        ' container throws.
        Try
            ' Components are released only on an explicit Dispose, when disposing is True, and
            ' only if the designer created the container. A finalizer call passes False and skips
            ' them.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base UserControl Dispose also disposes the child controls in its Controls
            ' collection, so the fields below need no separate release here.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods elsewhere in this partial class attach to these controls' events
    ''' through Handles clauses. Friend lets the rest of the assembly reach them.
    ''' </summary>
    Friend WithEvents lbl_Kensu As System.Windows.Forms.Label
    Friend WithEvents btn_Reference As System.Windows.Forms.Button
    ''' <summary>
    ''' Each FpSpread holds its data in the paired SheetView declared next to it. Code that reads
    ''' cells goes through the sheet, not the spread.
    ''' </summary>
    Friend WithEvents spr_AfterInvoiceSevenSO As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_AfterInvoiceSevenSO_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' The separator buttons only space the toolbar's command buttons and raise no commands of
    ''' their own.
    ''' </summary>
    Friend WithEvents tlb_Sep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_btn_Return As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Menu As System.Windows.Forms.ToolBar
    Friend WithEvents tlb_btn_New As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Sep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_btn_Open As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Sep3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_btn_Delete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Sep As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_btn_Print As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_Sep6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlb_btn_BatchPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lbl_AfterUserCount As System.Windows.Forms.Label
    Friend WithEvents lbl_BeforeUserCount As System.Windows.Forms.Label
    Friend WithEvents lbl_Ninzu As System.Windows.Forms.Label
    Friend WithEvents btn_Commit As System.Windows.Forms.Button
    Friend WithEvents tab_After As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents spr_BeforeInvoiceSevenSO_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr_BeforeInvoiceSevenSO As FarPoint.Win.Spread.FpSpread
    Friend WithEvents btn_Input As System.Windows.Forms.Button
    Friend WithEvents tab_Left As GrapeCity.Win.Containers.GcTabControl
    Friend WithEvents tab_p_Guide As GrapeCity.Win.Containers.GcTabPage
    ''' <summary>
    ''' AxWebBrowser is an ActiveX interop wrapper, so the COM browser control must be registered on
    ''' the machine for this control to load.
    ''' </summary>
    Friend WithEvents WebBrowser As AxSHDocVw.AxWebBrowser
    Friend WithEvents tab_p_RiyousyaSelect As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents grp_ServiceMonth As System.Windows.Forms.GroupBox
    Friend WithEvents idt_ServiceMonth As GrapeCity.Win.Editors.GcDateTime
    Friend WithEvents GcShortcut1 As GrapeCity.Win.Editors.GcShortcut
    Friend WithEvents DropDownButton1 As GrapeCity.Win.Editors.DropDownButton
    Friend WithEvents btn_SetServiceMonth As System.Windows.Forms.Button
    Friend WithEvents btn_Reset As System.Windows.Forms.Button
    Friend WithEvents lbl_Teikyo As System.Windows.Forms.Label
    Friend WithEvents SheetView1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents tab_Before As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents tab_InvoiceSevenSO As GrapeCity.Win.Containers.GcTabControl
    Friend WithEvents spr_ConditionInvoiceSevenSO As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_ConditionInvoiceSevenSO_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grp_List As System.Windows.Forms.GroupBox
    Friend WithEvents btn_SetServiceCode As System.Windows.Forms.Button
    Friend WithEvents GcDateValidator1 As GrapeCity.Win.Editors.GcDateTimeValidator

#Region "メンバー変数"

    ''' <summary>オブザーバー</summary>
    Private observable As UIObservable

    ''' <summary>
    ''' Starts as False because Boolean fields default to False.
    ''' </summary>
    Private editting As Boolean

    ''' <summary>
    ''' Integer fields start at 0, which is a valid first-row index. Each grid is treated as
    ''' positioned on row 0 until its index is updated.
    ''' </summary>
    Private conditionInvoiceSevenSOActiveRow As Integer

    Private beforeInvoiceSevenSOActiveRow As Integer

    Private afterInvoiceSevenSOActiveRow As Integer

    Private resultInvoiceSevenSO As Boolean

    ''' <summary>
    ''' Private constants are fixed when compiled and can be read only within this class.
    ''' </summary>
    Private Const BASICDETAILCNT As Integer = 14

    Private Const DETAILCNT As Integer = 26

    Private Const BASICRESIDENCECNT As Integer = 5

    Private Const SRESIDENCECNT As Integer = 9

#End Region

End Class
End Namespace
