Imports Common.CommonConst
Imports Common.CommonMethod

Namespace UI.Benefit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class InvoiceSevenSOUserListControl
    Inherits System.Windows.Forms.Form
    Implements IMenuClosingHandler

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbl_AfterUserCount As System.Windows.Forms.Label
    Friend WithEvents lbl_Kensu As System.Windows.Forms.Label
    Friend WithEvents btn_Reference As System.Windows.Forms.Button
    Friend WithEvents tlb_Sep As ToolBarButton
    Friend WithEvents tlb_Sep6 As ToolBarButton
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnu_ServiceMasterControl As ToolStripMenuItem
    Friend WithEvents mnu_UserLedgerForm As ToolStripMenuItem
    Friend WithEvents mnu_OfficeLedgerControl As ToolStripMenuItem
    Friend WithEvents lbl_Title As Label
    Friend WithEvents tlb_Maryuau As ToolBarButton
    Friend WithEvents tlb_Sep7 As ToolBarButton
    Friend WithEvents grp_ServiceInfo As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The service month set here is what splits users between tab_Before and tab_After.
    ''' </summary>
    Friend WithEvents idt_ServiceMonth As CustomControl.CustomDateTime
    Friend WithEvents btn_SetServiceCode As System.Windows.Forms.Button

#Region "メンバー変数"

    Private observable As UIObservable

    ''' <summary>
    ''' 変更を保存したかを管理するフラグ
    ''' </summary>
    ''' <remarks></remarks>
    Dim editting As Boolean

    ''' <summary>
    ''' 条件スプレッドでアクティブになっている行のインデックス
    ''' </summary>
    ''' <remarks></remarks>
    Private conditionInvoiceSevenSOActiveRow As Integer

    ''' <summary>
    ''' 当月以前スプレッドでアクティブになっている行のインデックス
    ''' </summary>
    ''' <remarks></remarks>
    Private beforeInvoiceSevenSOActiveRow As Integer

    ''' <summary>
    ''' 当月以降スプレッドでアクティブになっている行のインデックス
    ''' </summary>
    ''' <remarks></remarks>
    Private afterInvoiceSevenSOActiveRow As Integer

    ''' <summary>
    ''' 検索の結果がtrueであればスプレッドにデータを追加する。
    ''' </summary>
    ''' <remarks></remarks>
    Private resultInvoiceSevenSO As Boolean

    ''' <summary>
    ''' タブページ<Before残すかどうか決める変数 >trueであればbeforeにデータを探しに行く ,false探さない
    ''' </summary>
    ''' <remarks></remarks>
    Private tabBeforeDispMode As Boolean

    ''' <summary>
    ''' Before側Spreadのソート列名(項目名)
    ''' </summary>
    ''' <remarks></remarks>
    Private beforeSortColumn As String

    ''' <summary>
    ''' Before側Spreadのソートフラグ
    ''' </summary>
    ''' <remarks></remarks>
    Private beforeSortFlag As Boolean

    ''' <summary>
    ''' 帳票の基本詳細行数（サービス９詳細）
    ''' </summary>
    ''' <remarks></remarks>
    Private Const BASICDETAILCNT As Integer = 27

    ''' <summary>
    ''' 帳票の詳細行数（サービス９詳細）
    ''' </summary>
    ''' <remarks></remarks>
    Private Const DETAILCNT As Integer = 30

    ''' <summary>
    ''' 帳票の基本詳細行数（有所在施設）
    ''' </summary>
    ''' <remarks></remarks>
    Private Const BASICRESIDENCECNT As Integer = 18

    ''' <summary>
    ''' 帳票の詳細行数（有所在施設）
    ''' </summary>
    ''' <remarks></remarks>
    Private Const SRESIDENCECNT As Integer = 29

    ''' <summary>
    ''' 削除リスト
    ''' </summary>
    ''' <remarks></remarks>
    Private deletedList As ArrayList

    ''' <summary>
    ''' 表示が選択された種別を設定
    ''' </summary>
    ''' <remarks></remarks>
    Private hyojiSelected As String


    ''' <summary>
    ''' PrintPreviewForm
    ''' </summary>
    ''' <remarks></remarks>
    Private PrintPreviewForm As PrintPreviewForm

    ''' <summary>
    ''' transmissionInvoiceSevenSOList
    ''' </summary>
    ''' <remarks></remarks>
    Private transmissionInvoiceSevenSOList As IList

    ''' <summary>
    ''' 保険者複数の場合に表示
    ''' </summary>
    ''' <remarks></remarks>
    Private Const HOKENSYAFUKUSU As String = "(複数あり)"

    ''' <summary>
    ''' CommonInfo
    ''' </summary>
    ''' <remarks></remarks>
    Private commonInfo As CommonInfo

    ''' <summary>
    ''' 事業所台帳
    ''' </summary>
    ''' <remarks></remarks>
    Private officeLedgerControl As UI.Ledger.OfficeLedgerControl

    ''' <summary>
    ''' 保険者台帳
    ''' </summary>
    ''' <remarks></remarks>
    Private insuranceLedgerControl As UI.Ledger.InsuranceLedgerControl

    ''' <summary>
    ''' 利用者台帳
    ''' </summary>
    ''' <remarks></remarks>
    Private userLedgerControl As UI.Ledger.UserLedgerControl

    ''' <summary>
    ''' サービスマスタ
    ''' </summary>
    ''' <remarks></remarks>
    Private serviceMasterControl As UI.SCR.ServiceMasterControl

    ''' <summary>
    ''' CommonInfo
    ''' </summary>
    ''' <remarks></remarks>
    Private promotion As CommonInfo

#End Region

    ''' <summary>
    ''' This field and the next are declared without WithEvents, so no Handles clause can bind to
    ''' them. Any scroll handling for these bars has to be attached with AddHandler.
    ''' </summary>
    Private spr_BeforeInvoiceSevenSOVsBar As VScrollBar
    Private spr_AfterInvoiceSevenSOVsBar As VScrollBar

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form still releases its window handle and child controls
        ' even if disposing the designer components throws.
        Try
            ' components stays Nothing when the designer created no component that needs
            ' disposing, so this check avoids a NullReferenceException. When disposing is False
            ' the call comes from finalization, and managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This has to run on both paths, after the components, so the base class can finish
            ' its own cleanup whether or not the block above failed.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
