' Holds the designer-declared part of a benefit-management input UserControl that also implements
' IMenuClosingHandler. It declares labels, two group boxes and a GrapeCity date validator, along
' with fields for the display mode, the basic and detail transfer objects, a copy source, an
' offer-service object and a fixed code string. Its Dispose override releases the designer's
' component container and then hands off to the base control.
Option Explicit On

Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Common.TO
Imports Solratra.Zalvaria.Jigyosyo.Info
Imports Solratra.Zalvaria.Jigyosyo.Logger
Imports Solratra.Zalvaria.Jigyosyo.Resouce
Imports Solratra.Zalvaria.Jigyosyo.Setting
Imports Solratra.Zalvaria.Jigyosyo.UI
Imports Solratra.Zalvaria.Jigyosyo.UI.Common
Imports Solratra.Zalvaria.Jigyosyo.Util
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Solratra.Zalvaria.Jigyosyo.Business.Common.BO
Imports Solratra.Zalvaria.Jigyosyo.Business.Common
Imports Solratra.Zalvaria.Jigyosyo.Dao
Imports Solratra.Zalvaria.Jigyosyo.Business

Imports GrapeCity.Win.Editors
Imports GrapeCity.Win.Containers
Imports FarPoint.Win
Imports Solratra.Zalvaria.Jigyosyo.Info.Command
Imports Solratra.Zalvaria.Jigyosyo.Info.Command.The90.Command
Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
''' <summary>
''' 給付管理業務入力コントロール
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BenefitInputControl
    Inherits System.Windows.Forms.UserControl
    Implements IMenuClosingHandler

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls declared WithEvents let event handlers attach through Handles clauses on these
    ''' fields.
    ''' </summary>
    Friend WithEvents lbl_13 As System.Windows.Forms.Label
    Friend WithEvents lbl_15 As System.Windows.Forms.Label
    Friend WithEvents lbl_16 As System.Windows.Forms.Label
    Friend WithEvents grp_ServiceInput As System.Windows.Forms.GroupBox
    Friend WithEvents grp_ServiceList As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Being WithEvents, the validator's events can also be handled through Handles clauses.
    ''' </summary>
    Friend WithEvents GcDateValidator1 As GrapeCity.Win.Editors.GcDateTimeValidator

    ''' <summary>表示モード</summary>
    Private screenDispMode As DispMode
    ''' <summary>基本情報トランスファーオブジェクト</summary>
    Private currentBasicInfo As Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO.BenefitBasicInfo
    ''' <summary>明細情報トランスファーオブジェクト</summary>
    Private editDetailInfo As Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO.BenefitDetailInfo
    ''' <summary>複写元の情報を保持するフィールド</summary>
    Private copySource As Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO.BenefitCreationInfo
    ''' <summary>予定サービスオブジェクト</summary>
    Private offerService As Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO.BenefitOfferService
    ''' <summary>ユーザー事業者コード</summary>
    Private Const UserOfEnterpriseCode As String = "06"

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if releasing the components throws.
        Try
            ' When disposing is False, the call comes from finalization, so managed components are
            ' left untouched. The container is Nothing if the designer never created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call releases the control itself and its child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
