' Saves claim data in bulk for each ticked user on the in-progress user sheet. For each user it
' fetches care insurance data, builds the public-expense slots in the basic info, and adds one
' detail line per ticked service condition. It then fills the first total record, computes units
' and amounts with mathFloor, and saves the style. Users whose build raises a BusinessException
' are collected, and afterwards every list and button is rebuilt. Returning or confirming a close
' while editing deletes the claim years held in deletedList before the screen goes away.
Imports Solratra.Zalvaria.Jigyosyo.Business
Imports Solratra.Zalvaria.Jigyosyo.Controller.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Util
Imports Solratra.Zalvaria.Jigyosyo.Util.Logging
Imports Solratra.Zalvaria.Jigyosyo.Util.Resource


Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit

    Partial Public Class InvoiceSevenSOUserListControl
        Inherits UserControl
        Implements IMenuClosingHandler


#Region "インスタンス変数"

#End Region


#Region "処理系メソッド"


        ''' <summary>
        '''  入力内容の一括保存を行います。
        ''' </summary>
        Private Sub DoPreservation()

            '下記処理は新訪問介護用に流用（一覧作成中ユーザー保存）
            Dim IdtServiceMonth As String = DateUtil.ToDominicalMonth(idt_ServiceMonth.Text)

            ' One data controller and one invoice controller serve every user row in the loop
            ' below.
            Dim dataController As DataController = New DataController

            Dim ctrl As New InvoiceSevenSOController()

            ' The condition sheet keeps its tick in column 0 and its InvoiceSevenSOConditions
            ' object in column 3. The user sheet keeps its tick in column 0 and its
            ' InvoiceSevenSOCreationUser in column 5.
            Dim conditionList As FarPoint.Win.Spread.Model.ISheetDataModel = spr_ConditionInvoiceSevenSO_Sheet1.Models.Data()
            Dim before As FarPoint.Win.Spread.Model.ISheetDataModel = spr_BeforeInvoiceSevenSO_Sheet1.Models.Data()

            ' Users whose processing failed are gathered here so the loop can go on to the
            ' remaining rows; the error is raised only once, after the screen is rebuilt.
            Dim errorUserList As IList = New ArrayList
            ' This single-element argument array is reused for each W071 message and is
            ' overwritten with the current kind and item codes.
            Dim errStrings(0) As String

            For i As Integer = 0 To before.RowCount - 1

                ' チェックがONの場合のみ登録処理を行う。
                If CBool(before.GetValue(i, 0)) = True Then
                    ' These totals are reset for each user. The first sums the detail service
                    ' units and the second sums the public-expense units.
                    Dim PublicExpenseAmountClaimedTotal As Long = 0
                    Dim PublicExpenseUnitPriceTotal As Long = 0

                    Dim user As Business.Benefit.TO.InvoiceSevenSOCreationUser =
                    CType(before.GetValue(i, 5), Business.Benefit.TO.InvoiceSevenSOCreationUser)

                    ' A BusinessException inside this block skips the save for this user only. Any
                    ' other exception leaves the method without the refresh below.
                    Try

                        Dim KaigoHoken = dataController.GetUser(user.GetInsuredNo, user.GetInsuranceNo)

                        ' The literal "28" here and "AF" in the area-price lookup are passed
                        ' through exactly as written.
                        Dim style As Business.Benefit.IStyleInvoiceSevenSO = ctrl.CreateStyleInvoiceSevenSO(IdtServiceMonth, "28", user, KaigoHoken)

                        Dim areaPrice As Business.Master.TO.AreaPriceMaster = ctrl.checkAreaPriceMaster(user.GetInsuranceNo, user.GetHokensyaNo, "AF", IdtServiceMonth)

                        Dim bi As Business.Invoice.TO.BasicInfo = style.GetBasicInfo()
                        ' The insured benefit rate is set to 0 here and subtracted later in
                        ' SetPublicExpenseLimitBenefitRate. As a result, the limit rate stays
                        ' equal to the slot-1 rate.
                        bi.SetInsureBenefitRate(0)

                        If KaigoHoken.IsLifeInsurance Then

                            ' In the life-insurance case, at most one entry with law number "12"
                            ' is copied, because Exit For stops at the first match in list order.
                            ' Two blank slots follow it.
                            Dim publicExpenseUserList As IList = style.GetUserPublicExpenseList
                            If publicExpenseUserList.Count > 0 Then
                                '優先順に1件セット。
                                For Each ue As Business.Ledger.MUser.TO.UserPublicExpense In publicExpenseUserList
                                    If ue.GetPublicExpense.GetLawNo.Equals("12") Then
                                        Dim pe As New Business.Invoice.TO.BasicPublicExpense(
                                        ue.GetPublicExpense.GetLawNo, ue.GetDefrayerNo, ue.GetBeneficiaryNo, ue.GetBenefitRate, ue.GetOwnBurdenAmount)
                                        bi.AddBasicPublicExpense(pe)

                                        Exit For
                                    End If
                                Next
                                ' These two blanks are added whether or not a "12" entry was
                                ' found. So a non-empty list with no match leaves only two slots.
                                For i2 As Integer = 0 To 1
                                    Dim pe As New Business.Invoice.TO.BasicPublicExpense("", "", "", 0, 0)
                                    bi.AddBasicPublicExpense(pe)
                                Next
                            Else
                                '該当する公費がない場合
                                For i2 As Integer = 0 To 2
                                    Dim pe As New Business.Invoice.TO.BasicPublicExpense("", "", "", 0, 0)
                                    bi.AddBasicPublicExpense(pe)
                                Next
                            End If
                        Else
                            'その他の公費
                            For i2 As Integer = 0 To 2
                                Dim pe As New Business.Invoice.TO.BasicPublicExpense("", "", "", 0, 0)
                                bi.AddBasicPublicExpense(pe)
                            Next
                        End If

                        ' The slots must be in place before the detail loop, because each detail
                        ' reads bi.GetLawNo(1) to decide its public-expense count.
                        style.SetBasicInfo(bi)

                        ' Every ticked condition row adds one detail line to the style for this
                        ' user.
                        For j As Integer = 0 To conditionList.RowCount - 1

                            Dim check As Boolean = CBool(conditionList.GetValue(j, 0))
                            If check Then

                                Dim conditions As Business.Benefit.TO.InvoiceSevenSOConditions =
                                    CType(conditionList.GetValue(j, 3),
                                    Business.Benefit.TO.InvoiceSevenSOConditions)

                                Dim che As New Business.Master.TO.EnterpriseService


                                ' The service lookup uses the insurer number when it is non-empty
                                ' and the insurance number otherwise. If that fails, it tries
                                ' again with "000000".
                                If Not user.GetHokensyaNo.Equals("") Then
                                    che = dataController.GetEnterpriseService(conditions.GetServiceKindCode,
                              conditions.GetServiceItemCode, IdtServiceMonth, user.GetHokensyaNo)
                                Else
                                    che = dataController.GetEnterpriseService(conditions.GetServiceKindCode,
                          conditions.GetServiceItemCode, IdtServiceMonth, user.GetInsuranceNo)
                                End If

                                ' サービスがない場合は、事業所に紐づかないサービスを検索する。
                                If che Is Nothing Then
                                    che = dataController.GetEnterpriseService(conditions.GetServiceKindCode,
                              conditions.GetServiceItemCode, IdtServiceMonth, "000000")
                                End If
                                ' それでもサービスがない場合はエラーとする。
                                If che Is Nothing Then
                                    ' The message argument is "kind-item", for example "A1-1111"
                                    ' for kind A1 and item 1111.
                                    errStrings(0) = conditions.GetServiceKindCode + "-" + conditions.GetServiceItemCode
                                    Throw New InvalidDataException("W071", errStrings)
                                End If

                                ' The count is fixed at 1, so the service units equal the master
                                ' unitage. For example, a unitage of 300 gives 1 * 300 = 300.
                                Dim detail As Business.Invoice.TO.DetailInfo = New Business.Invoice.TO.DetailInfo()
                                detail.SetCareService(che)
                                detail.SetServiceKindCode(conditions.GetServiceKindCode)
                                detail.SetServiceItemCode(conditions.GetServiceItemCode)
                                detail.SetServiceCount(1)
                                detail.SetServiceUnitage(detail.GetServiceCount * che.GetUnitage)
                                detail.SetUnitage(che.GetUnitage)
                                detail.SetUnitPrice(areaPrice.GetUnitPrice())
                                ' The insurer number goes into the user address field; a user
                                ' without one gets "000000".
                                If Not user.GetHokensyaNo.Equals("") Then
                                    detail.SetUserAddress(user.GetHokensyaNo)
                                Else
                                    '"000000"
                                    detail.SetUserAddress("000000")
                                End If
                                If Not String.Empty.Equals(bi.GetLawNo(1)) Then
                                    '公費保険
                                    detail.SetPublicExpenseCount(1, 1)
                                Else
                                    '公費保険なし
                                    detail.SetPublicExpenseCount(0, 1)
                                End If
                                detail.SetPublicExpenseServiceUnitage(detail.GetPublicExpenseCount(1) * che.GetUnitage, 1)
                                ' And evaluates both sides. The check compares the service count
                                ' (1) with the slot-1 public-expense count and raises N049 when
                                ' they differ.
                                If KaigoHoken.IsLifeInsurance And bi.GetLawNo(1).Equals("12") Then
                                    If Not detail.GetServiceCount = detail.GetPublicExpenseCount(1) Then
                                        '介護保険サービス提供回数と公費請求回数が異なります。
                                        Throw New InvalidDataException("N049")
                                    End If
                                End If

                                style.AddDetailInfo(detail)
                                ' For example, two ticked conditions of 300 and 200 units give an
                                ' amount total of 500. The unit total is also 500 when slot 1
                                ' holds a law number, and 0 otherwise.
                                PublicExpenseAmountClaimedTotal = detail.GetServiceUnitage + PublicExpenseAmountClaimedTotal
                                PublicExpenseUnitPriceTotal = detail.GetPublicExpenseServiceUnitage(1) + PublicExpenseUnitPriceTotal
                            End If
                        Next

                        '15の実体
                        Dim totalList As IList = style.CreateTotalInfo()
                        ' total and totalInfo below both come from element 0 of the same list.
                        ' Later setters on totalInfo, such as SetUnitsLimitAmountManagement(0),
                        ' override the values set here.
                        Dim total As Business.Invoice.TO.TotalInfo = CType(totalList(0), Business.Invoice.TO.TotalInfo)
                        total.SetUnitsLimitAmountManagement(PublicExpenseAmountClaimedTotal)

                        total.SetTotalUnitage(PublicExpenseAmountClaimedTotal)


                        Dim styleOnDate As IList = totalList
                        If styleOnDate.Count > 0 Then
                            Dim totalInfo As Business.Invoice.TO.TotalInfo = CType(styleOnDate(0), Business.Invoice.TO.TotalInfo)
                            totalInfo.SetTotalUnitage(PublicExpenseAmountClaimedTotal)

                            ' The unit price is scaled by 0.01. For example, 500 units at a unit
                            ' price of 1000 give mathFloor(500 * 1000 * 0.01) = 5000.
                            totalInfo.SetInsuranceAmountClaimed(mathFloor(PublicExpenseAmountClaimedTotal * areaPrice.GetUnitPrice * 0.01))
                            totalInfo.SetPublicExpenseUnitPrice(PublicExpenseUnitPriceTotal, 1)
                            ' The public-expense total uses the same scaling on the slot-1 units.
                            ' For example, mathFloor(500 * 1000 * 0.01) = 5000.
                            totalInfo.SetPublicExpenseTotalAmount(mathFloor(totalInfo.GetPublicExpenseUnitPrice(1) * totalInfo.GetUnitPrice * 0.01), 1)
                            ' The benefit rate adds a further 0.01, so the combined factor is
                            ' 0.0001. For example, a rate of 100 gives mathFloor(500 * 1000 * 100
                            ' * 0.0001) = 5000.
                            totalInfo.SetPublicExpenseAmountClaimed(mathFloor(totalInfo.GetPublicExpenseUnitPrice(1) * totalInfo.GetUnitPrice * bi.GetBenefitRate(1) * 0.0001), 1)
                            totalInfo.SetPublicExpenseLimitBenefitRate(bi.GetBenefitRate(1) - bi.GetInsureBenefitRate, 1)
                            totalInfo.SetPublicExpenseUserWeightedAmount(bi.GetOwnBurdenAmount(1), 1)
                            totalInfo.SetUnitsLimitAmountManagement(0)
                            totalInfo.SetUnitsLimitAmountManagementOff(0)
                            InvoiceSevenSOController.SetSyukeiToZero(totalInfo)
                            ' The public-expense total is deducted from the insurance claim
                            ' amount. For example, 5000 - 5000 = 0.
                            totalInfo.SetInsuranceAmountClaimed(totalInfo.GetInsuranceAmountClaimed - totalInfo.GetPublicExpenseTotalAmount(1))
                            ' The first total record and the whole list are handed back to the
                            ' style before it is saved.
                            style.UpdateNewSOTotal(CType(styleOnDate(0), Business.Invoice.TO.TotalInfo), styleOnDate)
                        End If

                        'ここで単位数を計算　保存時
                        style.SaveStyle()

                    Catch ex As BusinessException
                        'エラーとなった利用者を記録する。
                        errorUserList.Add(user)
                    End Try

                End If

            Next

            '一覧作成中の再表示
            ' 画面表示初期処理
            ' 条件一覧作成中
            SetControlToConditionInvoiceSevenSOList(0)

            ' 一覧作成中ユーザー一覧作成中
            SetControlToBeforeInvoiceSevenSOList(0)

            ' 一覧作成中ユーザー一覧送信済み
            SetControlToAfterInvoiceSevenSOList(0)

            ' 一覧作成中ユーザー一覧作成中データセット
            SetDataToConditionInvoiceSevenSOList()

            ' 送信対象データのデータをセット
            SetDataToBeforeInvoceSevenSOList()

            'ログイン時点で送信済みの国保連送信管理
            SetUntransmissonInvoiceSevenSOInfoDataToAfterInvoceSevenSOList()

            ' 条件一覧作成中
            SetControlToConditionInvoiceSevenSOList(1)

            ' 一覧作成中ユーザー一覧送信済み
            SetControlToAfterInvoiceSevenSOList(1)

            ' サービスコード設定ボタンを有効にする
            SetControlToSetServiceCodeBtn(True)

            ' 入力ボタン
            SetControlToInputBtn(False)

            ' 確定ボタン
            SetControlToCommitBtn(False)

            ' 確定解除ボタン
            SetControlToReferenceBtn(True)

            ' 条件一覧作成中を選択
            SetSheetViewAddSelection(spr_ConditionInvoiceSevenSO_Sheet1, 0)
            ' The active-row fields are reset to 0 even when the sheet is empty and no selection
            ' was made.
            conditionInvoiceSevenSOActiveRow = 0

            ' 一覧作成中ユーザー一覧作成中を選択
            SetSheetViewAddSelection(spr_BeforeInvoiceSevenSO_Sheet1, 0)
            beforeInvoiceSevenSOActiveRow = 0

            ' 一覧作成中ユーザー一覧送信済みを選択
            SetSheetViewAddSelection(spr_AfterInvoiceSevenSO_Sheet1, 0)
            afterInvoiceSevenSOActiveRow = 0

            ' The lists are rebuilt before this point, so the screen shows the saved state even
            ' when W078 is raised. The error case shows tab 0, and success shows tab 1.
            If errorUserList.Count > 0 Then
                ' 一覧作成中ユーザー一覧
                tab_InvoiceSevenSOSelected(0)

                Throw New InvalidDataException("W078")
            Else
                ' 一覧作成中ユーザー一覧
                tab_InvoiceSevenSOSelected(1)
            End If

        End Sub

        ''' <summary>
        ''' The fraction is dropped toward zero: 2.7 becomes 2 and -2.7 becomes -2. Zero takes the
        ''' Ceiling branch and stays 0.
        ''' </summary>
        Private Function mathFloor(ByVal value As Double) As Long

            If value > 0 Then
                Return CLng(Math.Floor(value))
            End If

            Return CLng(Math.Ceiling(value))

        End Function

        ''' <summary>
        '''  前画面に戻ります。
        ''' </summary>
        Private Sub DoReturn()

            'FIX_CLOSE:Closeイベントで削除処理を行うように変更した。
            Dim controller As InvoiceSevenSOController = New InvoiceSevenSOController()
            ' The claim years collected in deletedList are removed before the menu is notified and
            ' the control disposes itself.
            controller.DeleteUnnecessaryClaimYears(deletedList)

            Me.observable.NotifyMenu()
            Me.Dispose()

        End Sub

#End Region


#Region "イベント"


        ''' <summary>
        '''  対象一覧のタブ変更時イベントです。
        ''' </summary>
        Private Sub DoInvoiceSevenSOTabSelectedIndexChanged()

            ' While the service month field is still enabled, tab changes leave the toolbar
            ' untouched.
            If idt_ServiceMonth.Enabled Then
                Return
            End If

            ' Tab 0 always uses the normal toolbar. The other tab sets the toolbar from the active
            ' row of the spreads.
            If tab_InvoiceSevenSO.SelectedIndex = 0 Then
                SetControlToToolbar(DisplayMode.NORMAL)
            Else
                Me.SetControlToToolbarBySpreadActiveRow()
            End If

        End Sub


#End Region


#Region "  画面レイアウト制御  "

        ''' <summary>
        '''  表示するタブを設定します。（左側）
        ''' </summary>
        ''' <param name="tabIndex"></param>
        Private Sub tab_LeftSelected(ByVal tabIndex As Integer)

            ' Setting SelectedIndex raises the tab control's change event when the index actually
            ' changes.
            tab_Left.SelectedIndex = tabIndex

        End Sub

        Private Sub tab_InvoiceSevenSOSelected(ByVal tabIndex As Integer)

            tab_InvoiceSevenSO.SelectedIndex = tabIndex

        End Sub

        ''' <summary>
        '''  指定した行を選択します。スプレッドのデータが0件の場合は、選択しません。
        ''' </summary>
        ''' <param name="spread">スプレッド</param>
        ''' <param name="row">選択行</param>
        Private Sub SetSheetViewAddSelection(ByVal spread As FarPoint.Win.Spread.SheetView, ByVal row As Integer)

            ' 0件の場合
            If spread.RowCount = 0 Then
                Return
            End If

            ' The row becomes active, and columns 0 through 5 of that single row are selected.
            ' Starting at column 0, six columns are covered.
            spread.ActiveRowIndex = row
            spread.AddSelection(row, 0, 1, 6)

        End Sub

#End Region

        ''' <summary>コンボボックスの選択データの情報を取得します。</summary>
        ''' <param name="cmb"></param>
        ''' <returns></returns>
        Private Function GetSelectedValue(ByVal cmb As GrapeCity.Win.Editors.GcComboBox) As String

            ' An empty string is returned when nothing is selected. Callers cannot tell this apart
            ' from an item whose second sub-item is empty.
            If cmb.SelectedItem Is Nothing Then
                Return ""
            End If

            ' The second sub-item (index 1) carries the value, not the displayed first column.
            Return CStr(cmb.SelectedItem.SubItems(1).Value)

        End Function

        Public Sub DoHandle(ByVal e As FormClosingEventArgs) Implements IMenuClosingHandler.DoHandle
            ' Nothing happens unless editing. On an application exit the screen closes with no
            ' prompt and no cleanup. Answering No to C004 cancels the close; any other answer
            ' removes claim data through InvoiceSevenSOController and lets the close go on.
            If editting Then

                If e.CloseReason = CloseReason.ApplicationExitCall Then
                    Return
                End If

                If MessageBoxViewer.ShowDialog("C004") = DialogResult.No Then
                    '前画面に戻る処理で保存されている文には止めさせるのだが、
                    '特に前入力画面で保存前の削除は行っていない。
                    e.Cancel = True
                Else
                    'FIX_CLOSE:不要データの削除を行う。
                    Dim controller As InvoiceSevenSOController = New InvoiceSevenSOController()
                    ' This is the same deletion DoReturn performs, so leaving by return or by a
                    ' confirmed menu close both clear deletedList's claim years.
                    controller.DeleteUnnecessaryClaimYears(deletedList)
                End If

            End If

        End Sub

    End Class

End Namespace
