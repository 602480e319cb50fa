' Handles the events of the invoice-seven user list form: loading, toolbar clicks, setting and
' resetting the service month, setting office and user, registering, committing, linked combo
' boxes and the two grids. On load every group is put in Start mode. A valid service month then
' runs validation, DoSetServiceMonth and the label switch, and later steps run from their own
' buttons. The offer held by offerService (home or protection specific office) decides which combo
' boxes are enabled and how paired combo boxes push values onto each other. The before-grid keeps
' its current row in beforeInvoiceSevenActiveRow, and both grids get their scroll bars reloaded
' after steps that refresh them.
Imports Util
Imports Util.DateUtil
Imports Constant = Common.Const.Constants
Imports UI.Dlg
Imports UI.Lib.Constant
Imports UI.Lib.Util
Imports Business.Benefit.TO
Imports Business.Benefit
Imports UI.Lib.Observer
Imports UI.Lib.CustomControl
Imports UI.Lib


Namespace UI.Benefit
    Partial Public Class InvoiceSevenUserListControl
        Inherits Form
        Implements IMenuClosingHandler

#Region "フィールド"

#End Region

#Region "コンストラクタ"

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <param name="observer">オブザーバオブジェクト</param>
        Public Sub New(ByVal observer As IUIObserver)
            ' Chains to the parameterless constructor so default initialization has run before the
            ' observer is added to observable.
            Me.New()
            Me.observable.AddObserver(observer)
        End Sub

#End Region

#Region "ツールバーイベント定義"

        ''' <summary>
        ''' ロードイベント
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Private Sub InvoiceSevenUserListControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            '列ロード
            SetDataToServiceMonthGroup()

            '列ロードの後、viewモデルをセットする
            setViewModel()

            ' Data is loaded before the Start-mode settings below, so those settings act on
            ' controls that are already filled.
            SetDataToControls()

            'コントロール設定
            SetControlToServiceMonthGroup(ComponentMode.Start)
            ' Every group starts in Start mode. For the office group this resets all addition
            ' combo boxes, and the toolbar leaves New, Open, Delete, Print and Batch print
            ' disabled.
            SetControlToOfficeSearchGroup(ComponentMode.Start)
            SetControlToUserSearchGroup(ComponentMode.Start)
            SetControlToBeforeInvoiceSevenList(ComponentMode.Start)
            SetControlToAfterInvoiceSevenList(ComponentMode.Start)
            SetControlToToolbar(ComponentMode.Start)
            ' Input, reference and commit start disabled. While btn_Input or btn_Reference is
            ' disabled, double-clicks on the grids also do nothing, because those handlers check
            ' Enabled.
            SetControlToInputBtn(False)
            SetControlToReferenceBtn(False)
            SetControlToCommitBtn(False)

            ' Hooks the form's help onto ToolStripMenuItem.
            UI.Hlp.SetFormHelp.SetFormHelp(Me, ToolStripMenuItem)
            ' Scroll bars are loaded for both grids here and again after the month is set, after
            ' commit and after a tab change.
            spr_BeforeInvoiceSeven_ScrollBar_Load(Me.spr_BeforeInvoiceSeven)
            spr_AfterInvoiceSeven_ScrollBar_Load(Me.spr_AfterInvoiceSeven)
            ' The tooltip tells the user to clear every check when no addition applies.
            Me.lbl_TaiinKasanHints_Tip.SetToolTip(Me.lbl_TaiinKasanHints, "加算なしの場合は、チェックを全て外してください。")

            ' Focus starts on the service-month field, the first input the workflow needs.
            Me.ActiveControl = Me.idt_ServiceMonth
        End Sub

        ''' <summary>
        ''' ツールバーボタンクリック処理
        ''' </summary>
        ''' <param name="sender">オブジェクト</param>
        ''' <param name="e">イベント引数</param>
        ''' <remarks></remarks>
        Private Sub tlb_Menu_ButtonClick(sender As Object, e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlb_Menu.ButtonClick
            ' Buttons are told apart by their position in tlb_Menu.Buttons, not by reference.
            ' Reordering or inserting toolbar buttons therefore changes which action runs, and odd
            ' positions match no Case and do nothing.
            Select Case tlb_Menu.Buttons.IndexOf(e.Button)
                Case 0 '戻る
                    DoReturn()
                Case 2 '新規作成
                    DoCreation()
                Case 4 '削除
                    DoDelete()
                Case 6 '開く
                    DoOpen()
                Case 8 '印刷
                    '印刷
                    If offerService.GetOffer = [TO].InvoiceSevenOfferService.InvoiceSevenService.HomeSpecificOffice Or
                        offerService.GetOffer = [TO].InvoiceSevenOfferService.InvoiceSevenService.ProtectionSpecificOffice Then
                        ' For either specific-office offer, DoPrint2 runs on a new background
                        ' thread and the preview dialog opens at once. For any other offer, only
                        ' the preview dialog is shown.
                        Dim thread As Threading.Thread = New Threading.Thread(New Threading.ThreadStart(AddressOf DoPrint2))
                        thread.Start()
                    End If
                    ' ShowDialog blocks this handler until the preview closes, while the print
                    ' thread keeps running. Application.DoEvents afterwards processes pending
                    ' messages.
                    PrintPreviewForm.ShowDialog()
                    Application.DoEvents()
                Case 10 '一括印刷.

                    ' Batch print passes the sort key taken from the selected display item's
                    ' sub-item, the after-grid as data and the offer service. The form is disposed
                    ' once its modal dialog closes. icmb_Hyoji must have a selection, since
                    ' SelectedIndex indexes SubItems directly.
                    Dim frm As New UI.Invoice.InvoiceSevenSumPrintForm

                    frm.SetSortItem(CType(icmb_Hyoji.SubItems(icmb_Hyoji.SelectedIndex), String))
                    frm.SetDataModel(spr_AfterInvoiceSeven)
                    frm.SetOfferService(offerService)
                    frm.ShowDialog(Me)
                    frm.Dispose()

                Case 12 'ヘルプ
                    ' Opens the manual keyed by this form's name.
                    UI.Hlp.SetFormHelp.DoManual("InvoiceSevenUserListControl")

            End Select

        End Sub

#End Region

#Region "計画担当者選択グループイベント定義"

        ''' <summary>
        ''' 設定ボタンクリック処理
        ''' </summary>
        ''' <param name="sender">オブジェクト</param>
        ''' <param name="e">イベント引数</param>
        ''' <remarks></remarks>
        Private Sub btn_SetServiceMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SetServiceMonth.Click
            ' Any InvalidDataException from validation, the style lookup or the care-manager check
            ' stops the whole step. Nothing after the throwing call runs, and the Catch shows the
            ' message, colors the month field pink and refocuses it.
            Try
                '検証
                UIDataValidator.CheckRequire(idt_ServiceMonth)
                ' The three checks run in order, and the first failure throws.
                UIDataValidator.ChackDayOfFuture(Me.idt_ServiceMonth)
                UIDataValidator.ChackDayOfMinYearsFormer(Me.idt_ServiceMonth)

                'サービス提供月検索処理
                Dim dc As New Controller.Benefit.DataController
                ' GetLoginOffice is called before the lookup, and its return value is not used
                ' here.
                dc.GetLoginOffice()
                Dim infoList As System.Collections.IList = dc.GetAvailableInvoicesSevenStyleInfo(DateUtil.ToDominicalMonth(idt_ServiceMonth.JapaneseDate))
                ' args carries one message parameter. When no style info exists, WKW093 is raised
                ' with the "43" label if serviceKindCode is "43" and the "46" label for any other
                ' code.
                Dim args(0) As String
                ' An empty list means no style is available for that month, so setting stops here
                ' and DoSetServiceMonth never runs.
                If infoList.Count < 1 Then
                    If serviceKindCode = "43" Then
                        args(0) = "43:居宅支援"
                        Throw New InvalidDataException("WKW093", args)
                    Else
                        args(0) = "46：予防支援"
                        Throw New InvalidDataException("WKW093", args)
                    End If
                End If

                '追加処理---------------------------------------------------------------
                '当月にサービス提供している利用者数検索
                InvoiceSevenDataValidator.CheckExistCareManager(DateUtil.ToDominicalMonth(idt_ServiceMonth.JapaneseDate), serviceKindCode)
                '-------------------------------------------------------------------------

                '設定処理
                DoSetServiceMonth()

                'スプレッドのスクロールバーを設定
                spr_BeforeInvoiceSeven_ScrollBar_Load(spr_BeforeInvoiceSeven)
                spr_AfterInvoiceSeven_ScrollBar_Load(spr_AfterInvoiceSeven)

                '列ロードの後、viewモデルをセットする
                setViewModel()

                ' Spaces are removed from the month string, which is then parsed as an integer and
                ' compared with 202104. A month of 202103 gets the first pair of captions, and
                ' 202104 or later gets the second pair.
                If CInt(idt_ServiceMonth.DominicalDate.Replace(" ", String.Empty)) < 202104 Then
                    '請求書七の表示
                    lbl_TtjgskytType123.Text = "特定事業所加算ⅠⅡⅢ"
                    '請求書八予防の表示
                    lbl_TtjgskytType.Text = "特定事業所加算Ⅳ"
                Else
                    '請求書七の表示
                    lbl_TtjgskytType123.Text = "特定事業所加算"
                    '請求書八予防の表示
                    lbl_TtjgskytType.Text = "特定事業所医療介護連携加算"

                End If

            Catch ie As InvalidDataException
                ' Exceptions without parameters use the code-only message overload. Those with
                ' parameters, such as WKW093 above, fill them into the message.
                If IsNothing(ie.GetParams) Then
                    MessageBoxViewer.ShowDialog(ie.GetCode)
                Else
                    MessageBoxViewer.ShowDialog(ie.GetCode, ie.GetParams)
                End If

                ' The pink highlight marks the month as the input to correct, and this handler
                ' does not restore the color.
                Me.idt_ServiceMonth.ComboColor = System.Drawing.Color.Pink
                idt_ServiceMonth.Focus()
            End Try
        End Sub

        ''' <summary>
        ''' 再設定ボタンクリック処理
        ''' </summary>
        ''' <param name="sender">オブジェクト</param>
        ''' <param name="e">イベント引数</param>
        ''' <remarks></remarks>
        Private Sub btn_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Reset.Click
            ' Clearing ActiveControl moves focus off the current control, so its leave and
            ' validation events fire before DoReset changes the form.
            Me.ActiveControl = Nothing
            DoReset()
            ' Focus returns to the month field so a new month can be entered right away.
            idt_ServiceMonth.Focus()
            ' editting is cleared last, after the reset and refocus.
            Me.editting = False
        End Sub

#End Region

#Region "事業所検索グループイベント定義"

        ''' <summary>
        ''' 事業所設定ボタンクリック処理
        ''' </summary>
        ''' <param name="sender">オブジェクト</param>
        ''' <param name="e">イベント引数</param>
        ''' <remarks></remarks>
        Private Sub btn_SetOffice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SetOffice.Click
            ' Office setting logic is in DoSetOffice.
            DoSetOffice()
        End Sub

#End Region

#Region "居宅介護支援事業所検索グループイベント定義"

        ''' <summary>
        ''' 設定ボタンクリック処理
        ''' </summary>
        ''' <param name="sender">オブジェクト</param>
        ''' <param name="e">イベント引数</param>
        ''' <remarks></remarks>
        Private Sub btn_SetUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SetUser.Click
            ' User setting logic is in DoSetUser.
            DoSetUser()
        End Sub

#End Region

#Region "実績記録票グループイベント定義"

        ''' <summary>
        ''' 確定済サービス参照ボタンクリック処理
        ''' </summary>
        ''' <param name="sender">オブジェクト</param>
        ''' <param name="e">イベント引数</param>
        ''' <remarks></remarks>
        Private Sub btn_Reference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Reference.Click
            '請求書七が出力可能になった場合のみ追加
            If offerService.GetOffer = [TO].InvoiceSevenOfferService.InvoiceSevenService.HomeSpecificOffice Or
                offerService.GetOffer = [TO].InvoiceSevenOfferService.InvoiceSevenService.ProtectionSpecificOffice Then
                '参照処理
                DoReference2()
            End If

        End Sub

#End Region

#Region "追加対象利用者一覧グループイベント定義"

        ''' <summary>
        ''' 登録ボタンクリック処理
        ''' </summary>
        ''' <param name="sender">オブジェクト</param>
        ''' <param name="e">イベント引数</param>
        ''' <remarks></remarks>
        Private Sub btn_Input_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Input.Click
            ' Registration is done by DoInput, which the before-grid double-click handler also
            ' calls while btn_Input is enabled.
            DoInput()
        End Sub

#End Region

#Region "作成一覧グルーブイベント定義"

        ''' <summary>
        ''' 入力確定ボタンクリック処理
        ''' </summary>
        ''' <param name="sender">オブジェクト</param>
        ''' <param name="e">イベント引数</param>
        ''' <remarks></remarks>
        Private Sub btn_Commit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Commit.Click
            '入力確定処理
            DoPreservationPreprocessing()
            ' The after-grid's scroll bar is reloaded once preprocessing has finished, so it
            ' reflects the list as it now stands.
            spr_AfterInvoiceSeven_ScrollBar_Load(spr_AfterInvoiceSeven)
        End Sub

#End Region

#Region "コンボボックス選択イベント定義"


        ''' <summary>
        ''' 管理体制ComboBoxを変更した時、特定事業所加算コンボボックスに初回加算をセット
        ''' </summary>
        ''' <param name="sender">オブジェクト</param>
        ''' <param name="e">イベント引数</param>
        ''' <remarks></remarks>
        Private Sub icmb_ManagementStandard_SelectedIndexChanged(sender As Object, e As EventArgs) Handles icmb_ManagementStandard.SelectedIndexChanged
            ' Acts only with the home specific office offer and when icmb_TtjgskytType123 holds
            ' none of the values "1" to "4". For example, choosing index 0 while the 123 value is
            ' "0" sets icmb_FirstTime to mode 1, and any other index sets mode 2.
            If icmb_ManagementStandard.SelectedItem IsNot Nothing Then
                If offerService.GetOffer = [TO].InvoiceSevenOfferService.InvoiceSevenService.HomeSpecificOffice Then
                    ' GetSelectedValue is read four times. With any value from "1" to "4"
                    ' selected, the pairing is skipped entirely.
                    If GetSelectedValue(icmb_TtjgskytType123) <> "1" AndAlso GetSelectedValue(icmb_TtjgskytType123) <> "2" AndAlso
                        GetSelectedValue(icmb_TtjgskytType123) <> "3" AndAlso GetSelectedValue(icmb_TtjgskytType123) <> "4" Then
                        ' icmb_FirstTime's handler applies the same rule in reverse to this combo
                        ' box.
                        If icmb_ManagementStandard.SelectedIndex = 0 Then
                            Me.SetControlToComboBox(Me.icmb_FirstTime, 1)
                        Else
                            Me.SetControlToComboBox(Me.icmb_FirstTime, 2)
                        End If
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' 初回加算ComboBoxを変更した時、特定事業所加算コンボボックスに管理系体制をセット
        ''' </summary>
        ''' <param name="sender">オブジェクト</param>
        ''' <param name="e">イベント引数</param>
        ''' <remarks></remarks>
        Private Sub icmb_FirstTime_SelectedIndexChanged(sender As Object, e As EventArgs) Handles icmb_FirstTime.SelectedIndexChanged
            ' Mirrors the management-standard handler under the same offer and value conditions.
            ' Index 0 sets icmb_ManagementStandard to mode 1, and any other index sets mode 2.
            If icmb_FirstTime.SelectedItem IsNot Nothing Then
                If offerService.GetOffer = [TO].InvoiceSevenOfferService.InvoiceSevenService.HomeSpecificOffice Then
                    If GetSelectedValue(icmb_TtjgskytType123) <> "1" AndAlso GetSelectedValue(icmb_TtjgskytType123) <> "2" AndAlso
                        GetSelectedValue(icmb_TtjgskytType123) <> "3" AndAlso GetSelectedValue(icmb_TtjgskytType123) <> "4" Then
                        If icmb_FirstTime.SelectedIndex = 0 Then
                            Me.SetControlToComboBox(Me.icmb_ManagementStandard, 1)
                        Else
                            Me.SetControlToComboBox(Me.icmb_ManagementStandard, 2)
                        End If
                    End If
                End If
            End If
        End Sub


        ''' <summary>
        ''' ComboBox選択処理(individual_kindComboBox)
        ''' </summary>
        ''' <param name="sender">オブジェクト</param>
        ''' <param name="e">イベント引数</param>
        ''' <remarks></remarks>
        Private Sub icmb_EachKind_SelectedIndexChanged(sender As Object, e As EventArgs) Handles icmb_EachKind.SelectedIndexChanged
            If icmb_EachKind.SelectedItem IsNot Nothing Then
            End If
        End Sub

        ''' <summary>
        ''' ComboBox選択処理(ConcentrationComboBox)
        ''' </summary>
        ''' <param name="sender">オブジェクト</param>
        ''' <param name="e">イベント引数</param>
        ''' <remarks></remarks>
        Private Sub icmb_TaiinKasan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles icmb_TaiinKasan.SelectedIndexChanged
            If icmb_TaiinKasan.SelectedItem IsNot Nothing Then
            End If
        End Sub

        ''' <summary>
        ''' ComboBox選択処理(特定地域加算)
        ''' </summary>
        ''' <param name="sender">オブジェクト</param>
        ''' <param name="e">イベント引数</param>
        ''' <remarks></remarks>
        Private Sub icmb_SpecialRegionValue_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles icmb_SpecialRegionValue.SelectedIndexChanged
            ' The month is compared as a string, so the order is character order and matches month
            ' order only when both strings have the same length. For home offers past "202103",
            ' expense indices 1, 2, 4 or 5 force icmb_SyokiboOfficeType to mode 1 whatever this
            ' box holds.
            If offerService.GetOffer = [TO].InvoiceSevenOfferService.InvoiceSevenService.HomeSpecificOffice AndAlso idt_ServiceMonth.DominicalDate > "202103" Then
                If icmb_HomeNursingSupportExpense.SelectedIndex = 1 OrElse icmb_HomeNursingSupportExpense.SelectedIndex = 2 OrElse icmb_HomeNursingSupportExpense.SelectedIndex = 4 OrElse icmb_HomeNursingSupportExpense.SelectedIndex = 5 Then
                    Me.SetControlToComboBox(Me.icmb_SyokiboOfficeType, 1)
                Else
                    ' Pairing rule: index 1 sets the small-office box to mode 2 and index 0 sets
                    ' mode 1. Any other index leaves it untouched.
                    If Me.icmb_SpecialRegionValue.SelectedItem IsNot Nothing _
                    AndAlso (offerService.GetOffer = [TO].InvoiceSevenOfferService.InvoiceSevenService.HomeSpecificOffice Or
                         offerService.GetOffer = [TO].InvoiceSevenOfferService.InvoiceSevenService.ProtectionSpecificOffice) Then
                        '特定地域加算ComboBoxが加算ありの場合は少規模事業所ComboBoxに少規模事業所加算を設定する
                        If Me.icmb_SpecialRegionValue.SelectedIndex = 1 Then
                            Me.SetControlToComboBox(Me.icmb_SyokiboOfficeType, 2)
                        ElseIf Me.icmb_SpecialRegionValue.SelectedIndex = 0 Then
                            Me.SetControlToComboBox(Me.icmb_SyokiboOfficeType, 1)
                        End If
                    End If
                End If

            Else
                ' Same pairing for months up to "202103" and for other offers. Because of the
                ' inner offer check, protection specific offices take this branch for any month.
                If Me.icmb_SpecialRegionValue.SelectedItem IsNot Nothing _
                    AndAlso (offerService.GetOffer = [TO].InvoiceSevenOfferService.InvoiceSevenService.HomeSpecificOffice Or
                         offerService.GetOffer = [TO].InvoiceSevenOfferService.InvoiceSevenService.ProtectionSpecificOffice) Then
                    '特定地域加算ComboBoxが加算ありの場合は少規模事業所ComboBoxに少規模事業所加算を設定する
                    If Me.icmb_SpecialRegionValue.SelectedIndex = 1 Then
                        Me.SetControlToComboBox(Me.icmb_SyokiboOfficeType, 2)
                    ElseIf Me.icmb_SpecialRegionValue.SelectedIndex = 0 Then
                        Me.SetControlToComboBox(Me.icmb_SyokiboOfficeType, 1)
                    End If
                End If
            End If

        End Sub

        ''' <summary>
        ''' ComboBox選択処理(少規模事業所)
        ''' </summary>
        ''' <param name="sender">オブジェクト</param>
        ''' <param name="e">イベント引数</param>
        ''' <remarks></remarks>
        Private Sub icmb_SyokiboOfficeType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles icmb_SyokiboOfficeType.SelectedIndexChanged
            ' Counterpart of the special-region handler. For home offers past "202103" with
            ' expense index 1, 2, 4 or 5, icmb_SpecialRegionValue is set to mode 3.
            If offerService.GetOffer = [TO].InvoiceSevenOfferService.InvoiceSevenService.HomeSpecificOffice AndAlso idt_ServiceMonth.DominicalDate > "202103" Then
                If icmb_HomeNursingSupportExpense.SelectedIndex = 1 OrElse icmb_HomeNursingSupportExpense.SelectedIndex = 2 OrElse icmb_HomeNursingSupportExpense.SelectedIndex = 4 OrElse icmb_HomeNursingSupportExpense.SelectedIndex = 5 Then
                    Me.SetControlToComboBox(Me.icmb_SpecialRegionValue, 3)
                Else
                    '少規模事業所ComboBoxが加算ありの場合は特定地域地域ComboBoxを加算なしにする
                    If Me.icmb_SyokiboOfficeType.SelectedItem IsNot Nothing _
                                    AndAlso (offerService.GetOffer = [TO].InvoiceSevenOfferService.InvoiceSevenService.HomeSpecificOffice Or
                                         offerService.GetOffer = [TO].InvoiceSevenOfferService.InvoiceSevenService.ProtectionSpecificOffice) Then
                        ' Index 1 here sets the special-region box to mode 2 and index 0 to mode
                        ' 1, which is the reverse of the special-region handler's mapping.
                        If Me.icmb_SyokiboOfficeType.SelectedIndex = 1 Then
                            Me.SetControlToComboBox(Me.icmb_SpecialRegionValue, 2)
                        ElseIf Me.icmb_SyokiboOfficeType.SelectedIndex = 0 Then
                            Me.SetControlToComboBox(Me.icmb_SpecialRegionValue, 1)
                        End If
                    End If
                End If

            Else
                '少規模事業所ComboBoxが加算ありの場合は特定地域地域ComboBoxを加算なしにする
                If Me.icmb_SyokiboOfficeType.SelectedItem IsNot Nothing _
                                AndAlso (offerService.GetOffer = [TO].InvoiceSevenOfferService.InvoiceSevenService.HomeSpecificOffice Or
                                         offerService.GetOffer = [TO].InvoiceSevenOfferService.InvoiceSevenService.ProtectionSpecificOffice) Then
                    ' Fallback for other offers or earlier months, with the same mapping of index
                    ' 1 to mode 2 and index 0 to mode 1.
                    If Me.icmb_SyokiboOfficeType.SelectedIndex = 1 Then
                        Me.SetControlToComboBox(Me.icmb_SpecialRegionValue, 2)
                    ElseIf Me.icmb_SyokiboOfficeType.SelectedIndex = 0 Then
                        Me.SetControlToComboBox(Me.icmb_SpecialRegionValue, 1)
                    End If
                End If
            End If

        End Sub

#End Region

#Region "追加対象利用者一覧スプレッドイベント定義"

        ''' <summary>
        ''' セルクリック処理
        ''' </summary>
        ''' <param name="sender">オブジェクト</param>
        ''' <param name="e">イベント引数</param>
        ''' <remarks></remarks>
        Private Sub spr_BeforeInvoiceSeven_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_BeforeInvoiceSeven.CellClick
            ' Header clicks (row -1) return before any row access, since Rows(-1) would throw.
            If e.RowIndex = -1 Then Exit Sub

            'セル選択
            spr_BeforeInvoiceSeven.Rows(e.RowIndex).Cells(0).Selected = True

            '行が選択されており、かつチェックボックス列の場合
            If spr_BeforeInvoiceSeven.RowCount <> 0 AndAlso e.ColumnIndex = 0 Then

                '色付け
                SetCheckBackColorToBeforeInvoiceSevenList(e.RowIndex)
                ' Recoloring happens only for clicks in checkbox column 0. Clicks elsewhere only
                ' select the row's first cell.
                SetSelectBackColorToBeforeInvoiceSevenList(e.RowIndex)

                ' beforeInvoiceSevenActiveRow is also updated by this file's mouse-down, key-up
                ' and sort handlers.
                beforeInvoiceSevenActiveRow = e.RowIndex
            End If
        End Sub

        ''' <summary>
        '''   チェック内容が変更されたときの処理
        ''' </summary>
        ''' <param name="sender">オブジェクト</param>
        ''' <param name="e">イベント引数</param>
        ''' <remarks></remarks>
        Private Sub spr_BeforeInvoiceSeven_CurrentCellDirtyStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spr_BeforeInvoiceSeven.CurrentCellDirtyStateChanged
            ' A checkbox change stays dirty until the cell leaves edit mode. Committing at once
            ' makes CellValueChanged fire on the click itself, so the user count updates
            ' immediately.
            If spr_BeforeInvoiceSeven.IsCurrentCellDirty Then
                'セルの編集を確定する
                spr_BeforeInvoiceSeven.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        End Sub

        ''' <summary>
        ''' 値変更イベント
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Private Sub spr_BeforeInvoiceSeven_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_BeforeInvoiceSeven.CellValueChanged
            'スプレッドで行が追加されている場合
            If spr_BeforeInvoiceSeven.RowCount <> 0 AndAlso e.RowIndex <> -1 AndAlso e.ColumnIndex = 0 Then

                ' Any change in column 0 recounts, and the value passed is the grid's total
                ' RowCount.
                SetDataToBeforeUserCount(spr_BeforeInvoiceSeven.RowCount)
            End If
        End Sub

        ''' <summary>
        ''' マウスクリックイベント処理
        ''' </summary>
        ''' <param name="sender">オブジェクト</param>
        ''' <param name="e">イベント引数</param>
        ''' <remarks></remarks>
        Private Sub spr_BeforeInvoiceSeven_CellMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles spr_BeforeInvoiceSeven.CellMouseDown
            ' Header presses and right-button presses are ignored, so a right click neither
            ' recolors nor moves the active row.
            If e.RowIndex = -1 Then Exit Sub
            If e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub

            '行が選択されている時、マウスダウンイベント
            If spr_BeforeInvoiceSeven.RowCount <> 0 Then

                'チェックされている行を色付け

                SetCheckBackColorToBeforeInvoiceSevenList(e.RowIndex)

                '選択スプレッド色付け
                SetSelectBackColorToBeforeInvoiceSevenList(e.RowIndex)
                ' The row under the mouse becomes the active row.
                beforeInvoiceSevenActiveRow = e.RowIndex
            End If
        End Sub

        ''' <summary>
        ''' KeyDownイベント処理
        ''' </summary>
        ''' <param name="sender">オブジェクト</param>
        ''' <param name="e">イベント引数</param>
        ''' <remarks></remarks>
        Private Sub spr_BeforeInvoiceSeven_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles spr_BeforeInvoiceSeven.KeyDown
            ' Every V keystroke, with or without modifiers, is marked handled so the grid's own
            ' key processing does not act on it.
            If e.KeyCode = Keys.V Then
                e.Handled = True
            End If
        End Sub

        ''' <summary>
        ''' ダブルクリックイベント処理
        ''' </summary>
        ''' <param name="sender">オブジェクト</param>
        ''' <param name="e">イベント引数</param>
        ''' <remarks></remarks>
        Private Sub spr_BeforeInvoiceSeven_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_BeforeInvoiceSeven.CellDoubleClick
            If e.RowIndex = -1 Then Exit Sub

            'セル選択
            spr_BeforeInvoiceSeven.Rows(e.RowIndex).Cells(0).Selected = True

            ' Double-clicks call DoInput only outside the checkbox column (0) and the row header
            ' (-1), and only while btn_Input is enabled.
            If e.ColumnIndex <> 0 AndAlso e.ColumnIndex <> -1 AndAlso
                btn_Input.Enabled Then

                DoInput()
            End If
        End Sub

        ''' <summary>
        ''' キーアップイベント処理
        ''' </summary>
        ''' <param name="sender">オブジェクト</param>
        ''' <param name="e">イベント引数</param>
        ''' <remarks></remarks>
        Private Sub spr_BeforeInvoiceSeven_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles spr_BeforeInvoiceSeven.KeyUp
            '選択行がある場合、選択色をつける    
            If spr_BeforeInvoiceSeven.SelectedRows.Count > 0 Then
                ' Keyboard moves change the selection without a click, so the first selected row
                ' is recolored and stored as the active row.
                Dim selectRow As Integer = spr_BeforeInvoiceSeven.SelectedRows(0).Index

                SetSelectBackColorToBeforeInvoiceSevenList(selectRow)
                beforeInvoiceSevenActiveRow = selectRow
            End If
        End Sub

#End Region

#Region "確定済サービススプレッドイベント定義"

        ''' <summary>
        ''' 確定済スプレッドダブルクリック処理
        ''' </summary>
        ''' <param name="sender">オブジェクト</param>
        ''' <param name="e">イベント引数</param>
        ''' <remarks></remarks>
        Private Sub spr_AfterInvoiceSeven_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_AfterInvoiceSeven.CellDoubleClick
            If e.RowIndex = -1 Then Exit Sub

            'セル選択
            spr_AfterInvoiceSeven.Rows(e.RowIndex).Cells(0).Selected = True

            ' Opening a confirmed entry requires btn_Reference to be enabled and a specific-office
            ' offer, the same offer condition btn_Reference_Click applies.
            If btn_Reference.Enabled Then
                If offerService.GetOffer = [TO].InvoiceSevenOfferService.InvoiceSevenService.HomeSpecificOffice Or
                     offerService.GetOffer = [TO].InvoiceSevenOfferService.InvoiceSevenService.ProtectionSpecificOffice Then

                    DoReference2()
                End If
            End If
        End Sub

        ''' <summary>
        ''' タブコントロール選択完了イベント処理
        ''' </summary>
        ''' <param name="sender">オブジェクト</param>
        ''' <param name="e">イベント引数</param>
        ''' <remarks></remarks>
        Private Sub tab_InvoiceSeven_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tab_InvoiceSeven.SelectedIndexChanged
            'スクロールバー設定
            DoInvoiceSevenTabSelectedIndexChanged()
            ' Both grids have their scroll bars recomputed after
            ' DoInvoiceSevenTabSelectedIndexChanged has run.
            spr_BeforeInvoiceSeven_ScrollBar_Load(spr_BeforeInvoiceSeven)
            spr_AfterInvoiceSeven_ScrollBar_Load(spr_AfterInvoiceSeven)
        End Sub

        Private Sub tab_InvoiceSeven_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles tab_InvoiceSeven.Selecting
            ' While tabBeforeDispMode is False, switching to tab page 0 is cancelled. Any other
            ' page, or page 0 with the flag set, is allowed.
            If Not tabBeforeDispMode AndAlso e.TabPageIndex = 0 Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End Sub

        ''' <summary>
        ''' ソート時発生イベント
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        Private Sub spr_BeforeInvoiceSeven_AutoSortedColumn(sender As Object, e As EventArgs) Handles spr_BeforeInvoiceSeven.Sorted
            ' After sorting, the selected row may sit at a new index. The default back color is
            ' cleared (Nothing gives an empty color), the selected row is recolored and its new
            ' index becomes the active row.
            If spr_BeforeInvoiceSeven.SelectedRows.Count > 0 Then
                spr_BeforeInvoiceSeven.DefaultCellStyle.BackColor = Nothing
                SetSelectBackColorToBeforeInvoiceSevenList(Me.spr_BeforeInvoiceSeven.SelectedRows(0).Index)
                beforeInvoiceSevenActiveRow = Me.spr_BeforeInvoiceSeven.SelectedRows(0).Index
            End If
        End Sub

#End Region

#Region "コントロール制御"

        ''' <summary>
        ''' ツールバー制御処理
        ''' </summary>
        ''' <param name="mode">モード</param>
        ''' <remarks></remarks>
        Private Sub SetControlToToolbar(ByVal mode As Short)
            ' Only two modes are handled here, and any other mode leaves the toolbar unchanged.
            Select Case mode
                Case ComponentMode.Start
                    tlb_btn_New.Enabled = False
                    tlb_btn_Open.Enabled = False
                    tlb_btn_Delete.Enabled = False
                    tlb_btn_Print.Enabled = False
                    tlb_btn_BatchPrint.Enabled = False
                Case ComponentMode.End_Execution_PreprocessStart
                    ' After a month is set, New and Open become available, while Delete, Print and
                    ' Batch print stay disabled until SetControlToToolbarBySpreadActiveRow sees a
                    ' selected row.
                    tlb_btn_New.Enabled = True
                    tlb_btn_Open.Enabled = True
                    tlb_btn_Delete.Enabled = False
                    tlb_btn_Print.Enabled = False
                    tlb_btn_BatchPrint.Enabled = False
            End Select
        End Sub

        ''' <summary>
        ''' 表示内容制御処理
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub SetControlToToolbarBySpreadActiveRow()
            ' With an empty after-grid, the toolbar falls back to the month-set state. With rows
            ' but no selection, nothing changes.
            If Me.spr_AfterInvoiceSeven.RowCount <= 0 Then
                Me.SetControlToToolbar(ComponentMode.End_Execution_PreprocessStart)
            Else
                If Me.spr_AfterInvoiceSeven.RowCount > 0 AndAlso
                    Me.spr_AfterInvoiceSeven.SelectedRows.Count > 0 Then
                    ' With a selected row, Print and Batch print are always enabled, and Delete
                    ' follows resultInvoiceSeven.
                    If resultInvoiceSeven Then
                        'スプレッドがフォーカス状態かつ行が選択されている時
                        tlb_btn_Delete.Enabled = True
                        tlb_btn_Print.Enabled = True
                        tlb_btn_BatchPrint.Enabled = True
                    Else
                        tlb_btn_Delete.Enabled = False
                        tlb_btn_Print.Enabled = True
                        tlb_btn_BatchPrint.Enabled = True
                    End If
                End If
            End If

        End Sub

        ''' <summary>
        ''' サービス提供年月制御処理
        ''' </summary>
        ''' <param name="mode">モード</param>
        ''' <remarks></remarks>
        Private Sub SetControlToServiceMonthGroup(ByVal mode As Short)
            ' Start enables month entry and shows the set button. End_Execution_PreprocessStart
            ' locks the month and swaps in the reset button, setting Visible and Enabled together
            ' so only one of the two buttons is usable.
            Select Case mode
                Case ComponentMode.Start
                    'サービス提供年月テキストボックス
                    idt_ServiceMonth.Enabled = True

                    '設定ボタン
                    Me.btn_SetServiceMonth.Enabled = True
                    '再設定ボタン
                    Me.btn_Reset.Enabled = False

                    'ボタンの表示制御
                    Me.btn_SetServiceMonth.Visible = True
                    Me.btn_Reset.Visible = False

                    'サービス提供年月テキストボックスにフォーカスを設定
                    idt_ServiceMonth.Focus()
                Case ComponentMode.End_Execution_PreprocessStart
                    'サービス提供年月テキストボックス
                    idt_ServiceMonth.Enabled = False

                    '設定ボタン
                    Me.btn_SetServiceMonth.Enabled = False

                    'ボタンの表示制御
                    Me.btn_SetServiceMonth.Visible = False
                    Me.btn_Reset.Visible = True
                    '再設定ボタン
                    Me.btn_Reset.Enabled = True
            End Select

            ' SetLabelColor runs after every call, whatever the mode, including modes not handled
            ' above.
            SetLabelColor()
        End Sub

        ''' <summary>
        ''' 事業所検索グループコントロール処理
        ''' </summary>
        ''' <param name="mode">モード</param>
        ''' <remarks></remarks>
        Private Sub SetControlToOfficeSearchGroup(ByVal mode As Short)
            Dim currentDomYm As String = DateUtil.ToDominicalMonth(idt_ServiceMonth.JapaneseDate)
            ' Start resets the boxes. End_Execution_PreprocessStart configures them by offer and
            ' month. The stop mode locks them regardless of offer.
            Select Case mode
                Case ComponentMode.Start
                    '在宅介護支援費
                    SetControlToComboBox(icmb_HomeNursingSupportExpense, 0)
                    '特定地域加算
                    SetControlToComboBox(icmb_SpecialRegionValue, 0)
                    SetControlToComboBox(icmb_SyokiboOfficeType, 0)
                    SetControlToComboBox(icmb_TtjgskytType123, 0)
                    Me.btn_SetOffice.Enabled = False
                    SetControlToComboBox(icmb_TtjgskytType, 0)
                    SetControlToComboBox(icmb_EldabuNotadmini, 0)
                    '看護・介護職員連携強化
                    If Me.idt_ServiceMonth.DominicalDate <= "202403" Then
                        ' In Start mode, icmb_NursingPreventionSupportExpense gets mode 2 for
                        ' months up to "202403" and mode 0 after, while every other box gets 0.
                        SetControlToComboBox(icmb_NursingPreventionSupportExpense, 2)
                    Else
                        SetControlToComboBox(icmb_NursingPreventionSupportExpense, 0)
                    End If
                    SetControlToComboBox(icmb_WorkNotPlan, 0)
                Case ComponentMode.End_Execution_PreprocessStart
                    ' Only the two specific-office offers are handled. Any other offer leaves the
                    ' combo boxes as they were.
                    Select Case offerService.GetOffer
                        Case [TO].InvoiceSevenOfferService.InvoiceSevenService.HomeSpecificOffice
                            '請求書七
                            '在宅介護支援費
                            SetControlToComboBox(icmb_HomeNursingSupportExpense, 1)
                            '特定地域加算
                            SetControlToComboBox(icmb_SpecialRegionValue, 1)
                            SetControlToComboBox(icmb_SyokiboOfficeType, 1)
                            ' The special-region selection is preloaded before the small-office
                            ' one, for the offer's service kind and month. Each assignment can
                            ' raise its SelectedIndexChanged handler above, so the small-office
                            ' handler's pairing is applied last.
                            Me.icmb_SpecialRegionValue.SelectedIndex = SpecialRegionInfo.GetSpecialRegionCodeName(offerService.GetServiceKindCode, offerService.GetServiceMonth)
                            Me.btn_SetOffice.Enabled = True
                            Me.icmb_SyokiboOfficeType.SelectedIndex = LittleOfficeInfo.GetLittleOfficeCodeName(offerService.GetServiceKindCode, offerService.GetServiceMonth)
                            '特定事業所加算Ⅳまでのタイプ変更処理
                            If Me.idt_ServiceMonth.DominicalDate <= "201903" OrElse "0".Equals(Me.GetSelectedValue(icmb_TtjgskytType123)) Then
                                'もともとⅠⅡⅢ加算なし選択時
                                SetControlToComboBox(icmb_TtjgskytType, 3)
                            Else
                                ' icmb_TtjgskytType gets mode 3 for months up to "201903" or when
                                ' the 123 value is "0", otherwise mode 1. The 123 value tested is
                                ' the one present before SetTtjgskytType123Selected updates it on
                                ' the next step.
                                SetControlToComboBox(icmb_TtjgskytType, 1)
                            End If
                            '特定加算
                            SetTtjgskytType123Selected(icmb_TtjgskytType123)
                            'エルダーNotアドミニHomeSpecificOffice
                            If Me.idt_ServiceMonth.DominicalDate <= "202403" Then
                                ' icmb_EldabuNotadmini gets mode 3 up to "202403" and mode 1
                                ' after. icmb_WorkNotPlan below follows the same pattern with
                                ' "202503".
                                SetControlToComboBox(icmb_EldabuNotadmini, 3)
                            Else
                                SetControlToComboBox(icmb_EldabuNotadmini, 1)
                            End If

                            '看護・介護職員連携強化
                            SetControlToComboBox(icmb_NursingPreventionSupportExpense, 2)
                            '協力歯科衛生士
                            If Me.idt_ServiceMonth.DominicalDate <= "202503" Then
                                SetControlToComboBox(icmb_WorkNotPlan, 3)

                            Else
                                SetControlToComboBox(icmb_WorkNotPlan, 1)
                            End If

                        Case [TO].InvoiceSevenOfferService.InvoiceSevenService.ProtectionSpecificOffice
                            '請求書八
                            '在宅介護支援費
                            If Me.idt_ServiceMonth.DominicalDate <= "202403" Then
                                ' Protection offers up to "202403" lock every addition box with
                                ' mode 3, except nursing support expense, which gets mode 2. They
                                ' also disable the office button and put the user group in mode 1.
                                SetControlToComboBox(icmb_HomeNursingSupportExpense, 3)
                                '特定地域加算
                                SetControlToComboBox(icmb_SpecialRegionValue, 3)
                                Me.btn_SetOffice.Enabled = False

                                SetControlToUserSearchGroup(1)
                                SetControlToComboBox(icmb_SyokiboOfficeType, 3)
                                SetControlToComboBox(icmb_TtjgskytType, 3)
                                SetControlToComboBox(icmb_TtjgskytType123, 3)
                                SetControlToComboBox(icmb_EldabuNotadmini, 3)
                                SetControlToComboBox(icmb_NursingPreventionSupportExpense, 2)
                                SetControlToComboBox(icmb_SpecialRegionValue, 3)
                                SetControlToComboBox(icmb_SyokiboOfficeType, 3)
                                SetControlToComboBox(icmb_WorkNotPlan, 3)

                            Else
                                ' For later protection months, special region and the office
                                ' button are enabled, the user group gets mode 0 and nursing
                                ' support expense gets mode 1.
                                If Me.idt_ServiceMonth.DominicalDate <= "202503" Then
                                    SetControlToComboBox(icmb_SpecialRegionValue, 1)
                                    Me.btn_SetOffice.Enabled = True
                                    SetControlToUserSearchGroup(0)
                                    SetControlToComboBox(icmb_EldabuNotadmini, 1)
                                    SetControlToComboBox(icmb_NursingPreventionSupportExpense, 1)
                                    ' The value is read right after mode 1 is applied. If it is
                                    ' "1", special region and small office are locked with mode 3;
                                    ' otherwise both get mode 1.
                                    If Me.GetSelectedValue(icmb_NursingPreventionSupportExpense) = "1" Then
                                        '見守り支援（訪問見守り）
                                        SetControlToComboBox(icmb_SpecialRegionValue, 3)
                                        SetControlToComboBox(icmb_SyokiboOfficeType, 3)
                                    Else
                                        SetControlToComboBox(icmb_SpecialRegionValue, 1)
                                        SetControlToComboBox(icmb_SyokiboOfficeType, 1)
                                    End If
                                    '協力歯科衛生士
                                    SetControlToComboBox(icmb_WorkNotPlan, 3)
                                Else
                                    ' Months after "202503" take the same path, except that
                                    ' icmb_WorkNotPlan gets mode 1 instead of mode 3.
                                    SetControlToComboBox(icmb_SpecialRegionValue, 1)
                                    Me.btn_SetOffice.Enabled = True
                                    SetControlToUserSearchGroup(0)
                                    SetControlToComboBox(icmb_EldabuNotadmini, 1)
                                    SetControlToComboBox(icmb_NursingPreventionSupportExpense, 1)
                                    If Me.GetSelectedValue(icmb_NursingPreventionSupportExpense) = "1" Then
                                        '見守り支援（訪問見守り）
                                        SetControlToComboBox(icmb_SpecialRegionValue, 3)
                                        SetControlToComboBox(icmb_SyokiboOfficeType, 3)
                                    Else
                                        SetControlToComboBox(icmb_SpecialRegionValue, 1)
                                        SetControlToComboBox(icmb_SyokiboOfficeType, 1)
                                    End If

                                    '協力歯科衛生士
                                    SetControlToComboBox(icmb_WorkNotPlan, 1)
                                End If
                            End If
                    End Select
                ' The stop mode locks every addition box with mode 3, except nursing support
                ' expense, which is reset to mode 0. It also disables the office button whatever
                ' the offer.
                Case ComponentMode.Stop_Execution_PreprocessEnd_Before_PreprocessEnd_After
                    '請求書九
                    '在宅介護支援費
                    SetControlToComboBox(icmb_HomeNursingSupportExpense, 3)
                    '特定地域加算
                    SetControlToComboBox(icmb_SpecialRegionValue, 3)
                    Me.btn_SetOffice.Enabled = False
                    SetControlToComboBox(icmb_SyokiboOfficeType, 3)
                    SetControlToComboBox(icmb_TtjgskytType, 3)
                    SetControlToComboBox(icmb_TtjgskytType123, 3)
                    SetControlToComboBox(icmb_EldabuNotadmini, 3)
                    SetControlToComboBox(icmb_NursingPreventionSupportExpense, 0)
                    SetControlToComboBox(icmb_WorkNotPlan, 3)

            End Select

        End Sub

#End Region

    End Class
End Namespace
