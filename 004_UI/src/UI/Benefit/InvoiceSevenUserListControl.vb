' A Windows Form, generated in part by the designer, that declares its labels, its button and
' private state for two invoice lists: the previous month's and this month's. Each list has its
' own selected row and its own scrollbar, and the previous-month list also has display and sort
' flags. The Dispose override releases the designer's component container before base disposal.
Option Strict On
Imports UI.Benefit.ImageFileList.SyogukaizenImage
Imports System.Math
Imports UI.Benefit.ImageFileList.MessageData
Imports Business.Benefit.TO.MinashiTargetData

Namespace UI.Benefit
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class InvoiceSevenUserListControl
    Inherits System.Windows.Forms.Form
    Implements IMenuClosingHandler

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs if releasing the components throws.
        Try
            ' Components are released only on an explicit Dispose call (disposing is True), not
            ' during finalization. The Nothing check covers a form with no container-tracked
            ' components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs last, after the components are released, whether or not the Try block
            ' succeeded.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach handlers to these labels. Assigning a new instance to
    ''' one of these fields moves the handlers to that instance.
    ''' </summary>
    Friend WithEvents lbl_Shyokibo As System.Windows.Forms.Label
    Friend WithEvents lbl_KoreishaKasan As System.Windows.Forms.Label
    Friend WithEvents lbl_NintiKasan As System.Windows.Forms.Label
    Friend WithEvents lbl_TaiinKasan As System.Windows.Forms.Label
    Friend WithEvents lbl_ILyouKasan As System.Windows.Forms.Label
    ''' <summary>
    ''' The one button in this set, declared WithEvents like the labels so a Handles clause can
    ''' react to its clicks.
    ''' </summary>
    Friend WithEvents btn_SetUser As System.Windows.Forms.Button
    Friend WithEvents lbl_EachKind As System.Windows.Forms.Label
    Friend WithEvents lbl_Concentration As System.Windows.Forms.Label
    Friend WithEvents lbl_ManagementStandard As System.Windows.Forms.Label
    Friend WithEvents lbl_FirstTime As System.Windows.Forms.Label

#Region " 変数定義 "

    ''' <summary>イベントを受け取る際に使用するオブジェクト</summary>
    Private observable As UIObservable
    ''' <summary>更新モード　True:更新モード、False：新規モード</summary>
    Private editting As Boolean
    ''' <summary>前月請求書分の選択中の行</summary>
    ''' <remarks></remarks>
    Private beforeInvoiceSevenActiveRow As Integer
    ''' <summary>今月請求書分の選択中の行</summary>
    ''' <remarks></remarks>
    Private afterInvoiceSevenActiveRow As Integer
    ''' <summary>問合せ用サービス</summary>
    ''' <remarks></remarks>
    Private offerService As Business.Benefit.TO.InvoiceSevenOfferService
    ''' <summary>請求書照会問合せ用プロパティ</summary>
    ''' <remarks></remarks>
    Private resultInvoiceSeven As Boolean    '取得フラグ 

    ''' <summary>
    ''' The display flag, sort column and sort direction apply only to the previous-month list.
    ''' Because the direction is one Boolean, only two sort orders can be represented.
    ''' </summary>
    Private tabBeforeDispMode As Boolean     '表示フラグ（前月）
    Private beforeSortColumn As String       'ソート項目
    Private beforeSortFlag As Boolean        'ソート方向
    ''' <summary>表示されているタブ</summary>
    ''' <remarks></remarks>
    Private hyojiSelected As String
    ''' <summary>印刷プレビュー画面</summary>
    ''' <remarks></remarks>
    Private PrintPreviewForm As PrintPreviewForm
    ''' <summary>請求書送信用リスト</summary>
    ''' <remarks></remarks>
    Private transmissionInvoiceSevenList As IList

#End Region

#Region " コントロール宣言 "
    ''' <summary>
    ''' 共通情報
    ''' </summary>
    ''' <remarks></remarks>
    Private commonInfo As CommonInfo

    ''' <summary>
    ''' 事業所台帳
    ''' </summary>
    ''' <remarks></remarks>
    Private officeLedgerControl As UI.Ledger.OfficeLedgerControl

    ''' <summary>
    ''' 利用者台帳
    ''' </summary>
    ''' <remarks></remarks>
    Private userLedgerControl As UI.Ledger.UserLedgerControl

    ''' <summary>
    ''' サービス提供票画面
    ''' </summary>
    ''' <remarks></remarks>
    Private serviceMasterControl As UI.SCR.ServiceMasterControl

    ''' <summary>
    ''' 加算等情報(前月及び今月)
    ''' </summary>
    ''' <remarks></remarks>
    Private promotion As CommonInfo


    ''' <summary>
    ''' One scrollbar per list, paired with the two active-row fields above. Without WithEvents,
    ''' their events can only be hooked with AddHandler, not with Handles.
    ''' </summary>
    Private spr_BeforeInvoiceSevenVsBar As VScrollBar
    Private spr_AfterInvoiceSevenVsBar As VScrollBar

#End Region

    ''' <summary>
    ''' サービス種類名称
    ''' </summary>
    ''' <remarks></remarks>
    Public serviceKindCode As String


End Class
End Namespace
