' Shows one invoice detail line's insured person, care manager and service data in a modal dialog,
' and in Open mode lets the user edit the summary (摘要) and save it. The overloaded ShowDialog
' stores the basic info, display mode and offer service, fills the read-only fields through the
' controller's style object, sets the commit button and summary field by service type and mode,
' then shows the form. Saving rebuilds the basic info through the same controller, writes the
' summary back, saves and records success in CommitResult, which the caller reads after the dialog
' closes.
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Master.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MOffice.TO
Imports Solratra.Zalvaria.Jigyosyo.Controller.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Util

Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
''' <summary>
''' 請求明細詳細画面 (本画面は参照、新規の機能を持つ)
''' </summary>
''' <remarks></remarks>
Public Class InvoiceSevenDetailReferenceForm

    ''' <summary>本Formの画面表示モード</summary>
    Public Enum DispMode
        ''' <summary>新規</summary>
        Open

        ''' <summary>参照</summary>
        Reference
    End Enum

    ''' <summary>基本情報</summary>
    Private basicInfo As InvoiceSevenBasicInfo

    ''' <summary>対象サービスinfo</summary>
    Private offerService As InvoiceSevenOfferService = Nothing

    ''' <summary>画面表示モード</summary>
    Private screenDispMode As DispMode

    ''' <summary>処理実行結果</summary>
    Private CommitResult As Boolean = False

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub

    ''' <summary>
    ''' 初期表示
    ''' </summary>
    ''' <param name="owner">[in]オーナー</param>
    ''' <param name="basic">[in]基本情報</param>
    ''' <param name="offerService">[in]対象サービス</param>
    ''' <param name="dispMode">[in]画面表示モード</param>
    ''' <remarks>参照, 新規は画面表示モードで対応</remarks>
    Public Overloads Function ShowDialog(ByVal owner As IWin32Window, ByVal basic As InvoiceSevenBasicInfo, ByVal offerService As InvoiceSevenOfferService, _
                                         ByVal dispMode As DispMode) As System.Windows.Forms.DialogResult

        ' 値を設定
        Me.basicInfo = basic
        Me.screenDispMode = dispMode
        ' The parameter has the same name as the field, so Me. is required here; both Set methods
        ' below call GetOffer on this field and need it assigned first.
        Me.offerService = offerService

        ' 自動取得される項目設定
        SetDataToUserAndServiceGroup()

        ' 画面表示設定
        SetControlToCommitBtn(dispMode)
        ' The summary field and the commit button follow the same service and mode rule, so the
        ' summary can be edited exactly when saving is possible.
        SetControlToTekiyo(dispMode)

        ' The dialog is shown only after all fields are filled.
        Return MyBase.ShowDialog(owner)
    End Function

    ''' <summary>
    ''' キャンセルボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click

        ' 本Formを閉じる
        Me.Close()
    End Sub

    ''' <summary>
    ''' 保存ボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_Commit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Commit.Click

        Try
            ' 新基本情報の作成
            Dim contro As New InvoiceSevenController
            ' Fresh basic info is taken from the style object rather than edited in place on the
            ' instance passed to ShowDialog.
            Dim styleInvoiceSeven As IStyleInvoiceSeven = contro.GetStyleInvoiceSeven(Me.basicInfo)
            '新情報
            Dim newbasic As InvoiceSevenBasicInfo = styleInvoiceSeven.GetInvoiceSevenBasicInfo()

            ' 更新情報セット
            newbasic.SetRecapitulation(ied_Tekiyo.Text)

            ' 基本情報設定
            styleInvoiceSeven.SetInvoiceSevenBasicInfo(newbasic)
            ' The field is replaced before SaveStyle, so GetInvoiceSevenBasicInfo returns the new
            ' object even if saving then throws.
            Me.basicInfo = newbasic

            ' 保存
            styleInvoiceSeven.SaveStyle()
            ' Only reached when SaveStyle returns normally; on an exception the flag stays False
            ' and the form stays open.
            Me.CommitResult = True
            Me.Close()

        Catch ex As InvalidDataException
            ' 画面にメッセージを表示します
            MessageBoxViewer.ShowDialog(ex.GetCode(), ex.GetParams())
            ' The exception may name the control that caused the error; focus moves there so the
            ' user can correct it.
            If ex.GetControl IsNot Nothing Then
                ex.GetControl.Focus()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' 摘要の動作設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetControlToTekiyo(ByVal mode As DispMode)

        ' サービス提供 
        Select Case Me.offerService.GetOffer()
            ' Summary editing is limited to the Home and Welfare services.
            Case InvoiceSevenOfferService.InvoiceSevenService.Home, _
                 InvoiceSevenOfferService.InvoiceSevenService.Welfare
                ' モード
                Select Case mode
                    ' 新規
                    Case DispMode.Open
                        Me.ied_Tekiyo.Enabled = True
                        ' 参照
                    Case DispMode.Reference
                        Me.ied_Tekiyo.Enabled = False
                End Select
            ' Every other service leaves the summary read-only in both modes.
            Case Else
                ied_Tekiyo.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' (提供時)動作設定 新規時保存ボタンは有効
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetControlToCommitBtn(ByVal mode As DispMode)

        ' サービス提供 
        Select Case Me.offerService.GetOffer()
            ' Example: Home in Open mode shows the button, Home in Reference mode hides it, and
            ' any other service hides it whatever the mode.
            Case InvoiceSevenOfferService.InvoiceSevenService.Home, _
                 InvoiceSevenOfferService.InvoiceSevenService.Welfare
                ' モード
                Select Case mode
                    ' 新規
                    Case DispMode.Open
                        Me.btn_Commit.Enabled = True
                        Me.btn_Commit.Visible = True
                        ' 参照
                    Case DispMode.Reference
                        Me.btn_Commit.Enabled = False
                        Me.btn_Commit.Visible = False
                End Select
            ' The button is both disabled and hidden, so the Commit handler cannot run for these
            ' services.
            Case Else
                btn_Commit.Enabled = False
                btn_Commit.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' データセット (ユーザー, サービス)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetDataToUserAndServiceGroup()

        Dim contro As New InvoiceSevenController
        Dim controData As New DataController
        ' The fields are filled from the controller's style object, not directly from the basic
        ' info passed in.
        Dim styleInvoiceSeven As IStyleInvoiceSeven = contro.GetStyleInvoiceSeven(basicInfo)
        Dim currentbasicInfo As InvoiceSevenBasicInfo = styleInvoiceSeven.GetInvoiceSevenBasicInfo()

        ' 現情報をセット (被保険者情報)
        ied_HihokensyaNo.Text = currentbasicInfo.GetInsuredNo()
        ied_HihokensyaName.Text = currentbasicInfo.GetName()
        ' The first two characters of the insurer number are dropped, e.g. "12345678" is shown as
        ' "345678"; a value shorter than two characters would throw here.
        ied_HokensyaNo.Text = currentbasicInfo.GetInsuranceNo().Substring(2)
        ied_FutansyaNo.Text = currentbasicInfo.GetDefrayerNo()
        ied_JukyushaNo.Text = currentbasicInfo.GetBeneficiaryNo()
        ied_Yokaigodo.Text = currentbasicInfo.GetCareStateName
        ied_NinteiYukoKikanFrom.Text = DateUtil.ToJapaneseDate(currentbasicInfo.GetUserInsuranceStartYmd())
        ied_NinteiYukoKikanTo.Text = DateUtil.ToJapaneseDate(currentbasicInfo.GetUserInsuranceEndYmd())
        ied_SakuseiIraiTodokedeDate.Text = DateUtil.ToJapaneseDate(currentbasicInfo.GetCreationDate())								' サービス計画作成依頼届出年月日
        ied_CareManagerNo.Text = currentbasicInfo.GetChargeCareManagerNumber()
        ' 介護支援専門員名
        For Each manager As CareManager In currentbasicInfo.GetOffice().GetCareManagers()
            ' The loop does not stop at a match, so the last matching manager wins; with no match
            ' the name field keeps its previous text.
            If manager.GetCareManagerNo().Equals(currentbasicInfo.GetChargeCareManagerNumber()) Then
                ied_CareManagerName.Text = manager.GetCareManagerName()
            End If
        Next

        ' サービス提供
        ied_ServiceCode.Text = currentbasicInfo.GetServiceCodeHyphen()
        Try
            ' Any exception from the lookup or from reading the name leaves the service name blank
            ' instead of stopping the form from loading.
            Dim objCondition As CareService = controData.GetCareService(currentbasicInfo.GetServiceKindCode, currentbasicInfo.GetServiceItemCode, currentbasicInfo.GetServiceMonth)
            ied_ServiceName.Text = objCondition.GetServiceName()
        Catch ex As Exception
            ied_ServiceName.Text = String.Empty
        End Try
        ' This text is what the Commit handler passes to SetRecapitulation.
        ied_Tekiyo.Text = currentbasicInfo.GetRecapitulation()                 ' 摘要
        ' The unit count and the claimed amount go through ToCommaEditZeroToZero, while the unit
        ' price below is assigned as returned.
        ied_Tannisuu.Text = StringConverter.ToCommaEditZeroToZero(currentbasicInfo.GetUnitage())
        ied_TanisuuTanka.Text = currentbasicInfo.GetUnitPricePoint()
        ied_SeikyuuGaku.Text = StringConverter.ToCommaEditZeroToZero(currentbasicInfo.GetAmountClaimed())


    End Sub

    ''' <summary>
    ''' 処理実行時の結果(True=成功)
    ''' </summary>
    ''' <returns></returns>
    Public Function GetCommitResult() As Boolean

        ' False until a save succeeds; the caller checks it after ShowDialog returns.
        Return Me.CommitResult
    End Function

    ''' <summary>
    ''' 基本情報を取得
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetInvoiceSevenBasicInfo() As InvoiceSevenBasicInfo

        ' Returns the info given to ShowDialog, or the one built in the Commit handler once it has
        ' run.
        Return basicInfo
    End Function

End Class
End Namespace
