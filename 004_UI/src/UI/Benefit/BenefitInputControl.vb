' Declares the fields, disposal and constructors of a Windows Forms screen for entering benefit
' details, which also implements the menu-closing handler interface. Each parameterized
' constructor first runs the parameterless one so the designer-built controls exist. It then
' registers the caller's observer, stores the style object and reads the basic info from it. Last,
' it builds the offer-service helper from that info's service month. The per-instance flags,
' display mode, copy source and service-group edit mode are given their starting values here.
' Option Strict Off lets the IStyleBenefit argument be stored in the StyleBenefit-typed field
' through an implicit runtime conversion, which would not compile under Option Strict On.
Option Strict Off
Option Explicit On
Imports Business.Benefit
Imports Business.Benefit.TO
Imports Common.CommonConst

Namespace UI.Benefit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BenefitInputControl
    Inherits System.Windows.Forms.Form
    Implements UI.IMenuClosingHandler

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer added no non-visual components, so it is
            ' checked first, and managed children are released only when disposing is True.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base Form still releases its handle and child controls even
            ' if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Designer-generated control fields. WithEvents lets Handles clauses bind to their events, so
    ''' renaming a field means renaming it in every such clause as well.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents spr_JigyosyoList As System.Windows.Forms.DataGridView
    Friend WithEvents grp_Sakusei As System.Windows.Forms.GroupBox
    Friend WithEvents grp_Copy As System.Windows.Forms.GroupBox
    Friend WithEvents btn_Cancellation As System.Windows.Forms.Button
    Friend WithEvents btn_Correction As System.Windows.Forms.Button
    Friend WithEvents ied_Date As CustomControl.CustomTextBox
    Friend WithEvents lbl_02 As System.Windows.Forms.Label
    Friend WithEvents icmb_InfoKbn As CustomControl.CustomComboBox
    Friend WithEvents lbl_01 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents icmb_CareManager As CustomControl.CustomComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ied_SakuseiKbn As CustomControl.CustomTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ied_SikyuuGendo1 As CustomControl.CustomTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents icmb_Yokaigodo As CustomControl.CustomComboBox
    Friend WithEvents ied_HihokensyaName As CustomControl.CustomTextBox
    Friend WithEvents ied_HokensyaNo As CustomControl.CustomTextBox
    Friend WithEvents grp_Consignment As System.Windows.Forms.GroupBox
    Friend WithEvents icmb_ConsignmentCareManager As CustomControl.CustomComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents icmb_ConsignmentOffice As CustomControl.CustomComboBox
    Friend WithEvents lbl_ConsignmentOffceNo As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_10 As System.Windows.Forms.Label
    Friend WithEvents lbl_09 As System.Windows.Forms.Label
    Friend WithEvents lbl_03 As System.Windows.Forms.Label
    Friend WithEvents btn_Commit As System.Windows.Forms.Button
    Friend WithEvents btn_Return As System.Windows.Forms.Button
    Friend WithEvents grp_ServiceInput As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_16 As System.Windows.Forms.Label
    Friend WithEvents lbl_15 As System.Windows.Forms.Label
    Friend WithEvents lbl_14 As System.Windows.Forms.Label
    Friend WithEvents lbl_13 As System.Windows.Forms.Label
    Friend WithEvents grp_ServiceList As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_24 As System.Windows.Forms.Label
    Friend WithEvents ied_ServiceSyuruiName As CustomControl.CustomTextBox
    Friend WithEvents ied_ServiceSyuruiCode As CustomControl.CustomTextBox
    Friend WithEvents ied_SiteiKijunKubun As CustomControl.CustomTextBox
    Friend WithEvents ied_JigyosyoName As CustomControl.CustomTextBox
    Friend WithEvents ied_JigyoshoNo As CustomControl.CustomTextBox
    Friend WithEvents spr_ServiceList As System.Windows.Forms.DataGridView
    Friend WithEvents ied_Goukei1 As CustomControl.CustomTextBox
    Friend WithEvents btn_Delete As System.Windows.Forms.Button
    Friend WithEvents btn_Up As System.Windows.Forms.Button
    Friend WithEvents btn_Down As System.Windows.Forms.Button
    Friend WithEvents btn_Right As System.Windows.Forms.Button
    Friend WithEvents idt_GendoKikanTo As CustomControl.CustomDateTime
    Friend WithEvents idt_GendoKikanFrom As CustomControl.CustomDateTime
    Friend WithEvents inm_Tanisuu As CustomControl.CustomNumber
    Friend WithEvents mnu_UserLedgerForm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_InsuranceLedgerForm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_OfficeLedgerControl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' ied_SikyuuGendo and ied_Goukei are plain Labels, unlike the CustomTextBox fields
    ''' ied_SikyuuGendo1 and ied_Goukei1, so the two pairs are not interchangeable.
    ''' </summary>
    Friend WithEvents ied_SikyuuGendo As System.Windows.Forms.Label
    Friend WithEvents ied_Goukei As System.Windows.Forms.Label
    Friend WithEvents mnu_Manual As System.Windows.Forms.ToolStripMenuItem


#Region " フィールド "
    ''' <summary>
    ''' editting starts True and detailEditting starts False for every new instance, whichever
    ''' constructor is used.
    ''' </summary>
    Private editting As Boolean = True        ''入力中フラグ
    Private detailEditting As Boolean = False ''詳細入力中フラグ

    ''' <summary>
    ''' Starts False at construction.
    ''' </summary>
    Private eventCtl As Boolean = False    ''イベント抑止用
    ''' <summary>
    ''' Created by the field initializer, which runs inside the parameterless constructor, so both
    ''' parameterized constructors always find an instance to call SetObserver on.
    ''' </summary>
    Private benefitObservable As New BenefitObservable
    Private style As StyleBenefit          ''スタイルクラス
    Private screenDispMode As DispMode     ''画面の表示モード
    Private currentBasicInfo As BenefitBasicInfo ''基本情報
    Private editDetailInfo As BenefitDetailInfo  ''編集中の詳細情報
    ''' <summary>
    ''' Stays Nothing unless the constructor taking a BenefitCreationInfo is used, because the other
    ''' constructor never assigns it.
    ''' </summary>
    Private copySource As BenefitCreationInfo = Nothing    ''コピー元情報

    ''' <summary>
    ''' Every new form starts in Add mode.
    ''' </summary>
    Private sInfoGroupEdit As ServiceInfoGroupEdit = ServiceInfoGroupEdit.Add

    ''ユーザー貸与（種別内のコード"11"）サービス内容入力フィールド項目
    Private offerService As BenefitOfferService = Nothing

    ''' <summary>
    ''' Kept as a String rather than a number, so comparisons are textual and the leading zero
    ''' matters: "06" and "6" differ.
    ''' </summary>
    Private Const UserOfEnterpriseCode As String = "06" ''ユーザー貸与の事業者コード
    Private promotion As CommonInfo

    Private officeLedgerControl As UI.Ledger.OfficeLedgerControl
    Private insuranceLedgerControl As UI.Ledger.InsuranceLedgerControl
    Private userLedgerControl As UI.Ledger.UserLedgerControl

    ''' <summary>
    ''' Defaults to 8 digits at construction.
    ''' </summary>
    Private insuranceNoLength As Integer = 8  ''被保険者番号の桁数

    Private spr_JigyosyoListVsBar As System.Windows.Forms.VScrollBar
    Private spr_ServiceListVsBar As System.Windows.Forms.VScrollBar
#End Region

#Region " コンストラクタ "
    ''' <summary>
    ''' デフォルトコンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Sub New()
        '' この呼び出しは Windows フォーム デザイナーで必要です。
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="observer"></param>
    ''' <param name="style"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal observer As IBenefitObserver, ByVal style As Business.Benefit.IStyleBenefit _
        , ByVal copySource As Business.Benefit.TO.BenefitCreationInfo, ByVal dispMode As DispMode)

        ' Calls this class's parameterless constructor, which runs the field initializers and
        ' InitializeComponent before any field below is set.
        MyClass.New()
        Me.benefitObservable.SetObserver(observer)
        ' style must be assigned before the next line reads the basic info from it. A Nothing
        ' style therefore throws a NullReferenceException at that call.
        Me.style = style
        Me.currentBasicInfo = Me.style.GetBasicInfo()
        Me.screenDispMode = dispMode
        ' May be Nothing if the caller passes Nothing, the same state the other constructor
        ' leaves.
        Me.copySource = copySource
        ' Must follow the currentBasicInfo assignment, because the helper is built from that
        ' info's service month as it stands at construction.
        Me.offerService = New BenefitOfferService(currentBasicInfo.GetServiceMonth)

    End Sub

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="observer"></param>
    ''' <param name="style"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal observer As IBenefitObserver, ByVal style As Business.Benefit.IStyleBenefit _
        , ByVal dispMode As DispMode)

        ' Follows the same sequence as the copy-source constructor, except that copySource keeps
        ' its Nothing initializer.
        MyClass.New()
        Me.benefitObservable.SetObserver(observer)
        Me.style = style
        Me.currentBasicInfo = Me.style.GetBasicInfo()
        Me.screenDispMode = dispMode
        ' Must stay after currentBasicInfo is assigned, since it reads the service month from it.
        Me.offerService = New BenefitOfferService(currentBasicInfo.GetServiceMonth)


    End Sub

#End Region

End Class
End Namespace
