' Fills the benefit input screen from the current basic info and the style, validates and saves
' the user's edits, and prepares single detail rows for adding or changing. DoLoad fills the
' controls in a fixed order and then picks a control state from the display mode. On save,
' DoPreservationPreprocessing checks the inputs and writes the combo and date values back into
' currentBasicInfo and the style's terminal info. It then runs the detail and limit checks, and
' only after all of them pass does DoPreservation save, notify the observer, delete unnecessary
' claim years and dispose the control. BenefitObservable carries the completion notice from this
' control to a single registered observer.
Imports System.Runtime.InteropServices
Imports Solratra.Zalvaria.Jigyosyo.Util
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MOffice.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MUser.TO
Imports Solratra.Zalvaria.Jigyosyo.Util.Info
Imports Solratra.Zalvaria.Jigyosyo.Controller.Benefit

Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
Partial Public Class BenefitInputControl
    Inherits System.Windows.Forms.UserControl
    Implements IMenuClosingHandler

    ''' <summary>
    ''' Chooses how DoLoad gets the care state and limit, and which SetControl state it applies.
    ''' Creation reads care states fresh, DivisionCorrection and Open read them from the basic info,
    ''' and both reference modes take the limit from the terminal info.
    ''' </summary>
    Public Enum DispMode
        Creation
        DivisionCorrection
        Open
        ReferenceUntransmission
        ReferenceTransmission
    End Enum

    ''' <summary>
    ''' Stored in sInfoGroupEdit: DoRight sets Add for a new detail and DoUp sets Modify for a row
    ''' taken from the service list.
    ''' </summary>
    Private Enum ServiceInfoGroupEdit
        Add
        Modify
    End Enum

#Region "private"

    ''' <summary>
    ''' Rebuilds the consignment care manager list for the selected consignment office. It clears
    ''' the list first, so managers of a previously chosen office never remain, and it leaves the
    ''' list empty when there are no offices or no office text.
    ''' </summary>
    Private Sub SetDataToConsignmentCareManager()

        icmb_ConsignmentCareManager.Items.Clear()

        If (icmb_ConsignmentOffice.Items.Count <= 0) Then
            Return
        End If

        ' Returning here means SelectedItem is never read while the office combo shows nothing.
        If (icmb_ConsignmentOffice.Text.Equals(String.Empty)) Then
            Return
        End If

        ' Subitem 1 of an office item holds the office number, and the lookup uses it. The loop
        ' variable holds CareManager objects despite its name.
        Dim offices As IList = CareManagerInfo.GetConsignmentCereManagers(icmb_ConsignmentOffice.SelectedItem.SubItems(1).Value)
        For Each office As CareManager In offices
            ' Add returns the new item's index, which is used to attach the CareManager object as
            ' subitem 1. Later code casts SubItems(1).Value back to CareManager and reads the
            ' number from it; the "number：name" text is for display only.
            Dim index As Integer = icmb_ConsignmentCareManager.Items.Add(office.GetCareManagerNo & "：" & office.GetCareManagerName)
            icmb_ConsignmentCareManager.Items(index).SubItems.Add(office)
        Next
    End Sub

    '作成情報タブにデータを格納する
    Private Sub SetDataToMakingInformationTab()

        ' The making division combo is matched on subitem 1 against the stored code; if no item
        ' matches, the current selection is left as it was.
        ied_Date.Text = StringConverter.ToServiceSubjectYears(currentBasicInfo.GetServiceMonth())
        For i As Integer = 0 To icmb_InfoKbn.Items.Count - 1
            If icmb_InfoKbn.Items(i).SubItems(1).Value.Equals(currentBasicInfo.GetMakingDivisionCode()) Then
                icmb_InfoKbn.SelectedIndex = i
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Fills the insured-person group and the care state, limit amount and limit period according
    ''' to screenDispMode, and then selects the charge, consignment office and consignment care
    ''' manager combos from the numbers stored in the basic info.
    ''' </summary>
    Private Sub SetDataToUserGroup()

        Dim dataController As New DataController

        ied_HokensyaNo.Text = currentBasicInfo.GetInsuredNo()
        ied_HihokensyaName.Text = currentBasicInfo.GetName()
        ied_SakuseiKbn.Text = currentBasicInfo.GetCreationTypeName

        Select Case screenDispMode
            Case DispMode.Creation
                Dim userCareStates As IList = dataController.GetUserCareStates(currentBasicInfo.GetInsuredNo(), _
                                                                                currentBasicInfo.GetInsuranceNo(), _
                                                                                currentBasicInfo.GetServiceMonth())
                ' A care state is preset only when exactly one exists for the insured person,
                ' insurance and month. With zero or several states the fields are cleared, so the
                ' user must choose and the required checks on save apply.
                If userCareStates.Count = 1 Then
                    Dim userCareState As UserCareState = userCareStates(0)
                    '要介護度(初期値は要支援介護度)
                    For i As Integer = 0 To icmb_Yokaigodo.Items.Count - 1
                        If icmb_Yokaigodo.Items(i).SubItems(1).Value.Equals(userCareState.GetCareStateCode) Then
                            icmb_Yokaigodo.SelectedIndex = i
                            Exit For
                        End If
                    Next
                    '要介護度(初期値は要支援介護度)の支給限度額をセットする
                    If userCareState.GetCareStateCode.Equals(UserOfEnterpriseCode) Then
                        ied_SikyuuGendo.Text = StringConverter.ToCommaEditZeroToZero(currentBasicInfo.GetUser().GetInsurance(currentBasicInfo.GetServiceMonth).GetInsuranceDivisionPayLimit("12"))
                    Else
                        ied_SikyuuGendo.Text = StringConverter.ToCommaEditZeroToZero(currentBasicInfo.GetUser().GetInsurance(currentBasicInfo.GetServiceMonth).GetInsuranceDivisionPayLimit(userCareState.GetCareStateCode))
                    End If

                    ' The period comes from the care state record here, but in the other modes it
                    ' comes from the user insurance start and end stored in the basic info.
                    idt_GendoKikanFrom.Text = DateUtil.ToJapaneseMonth(userCareState.GetStartDate)
                    idt_GendoKikanTo.Text = DateUtil.ToJapaneseMonth(userCareState.GetEndDate)
                Else

                    icmb_Yokaigodo.SelectedIndex = -1
                    ied_SikyuuGendo.Text = String.Empty
                    idt_GendoKikanFrom.Text = String.Empty
                    idt_GendoKikanTo.Text = String.Empty
                End If

            ' These modes reselect the care state that was saved in the basic info instead of a
            ' freshly read one, and they recompute the limit the same way as in Creation.
            Case DispMode.DivisionCorrection, DispMode.Open

                Dim userCareStates As IList = dataController.GetUserCareStates(currentBasicInfo.GetInsuredNo(), _
                                                                                currentBasicInfo.GetInsuranceNo(), _
                                                                                currentBasicInfo.GetServiceMonth())
                '要介護度
                For i As Integer = 0 To icmb_Yokaigodo.Items.Count - 1
                    If icmb_Yokaigodo.Items(i).SubItems(1).Value.Equals(currentBasicInfo.GetCareStateCode) Then
                        icmb_Yokaigodo.SelectedIndex = i
                        Exit For
                    End If
                Next
                '要介護度の支給限度額をセットする
                If currentBasicInfo.GetCareStateCode.Equals(UserOfEnterpriseCode) Then
                    ied_SikyuuGendo.Text = StringConverter.ToCommaEditZeroToZero(currentBasicInfo.GetUser().GetInsurance(currentBasicInfo.GetServiceMonth).GetInsuranceDivisionPayLimit("12"))
                Else
                    ied_SikyuuGendo.Text = StringConverter.ToCommaEditZeroToZero(currentBasicInfo.GetUser().GetInsurance(currentBasicInfo.GetServiceMonth).GetInsuranceDivisionPayLimit(currentBasicInfo.GetCareStateCode))
                End If

                idt_GendoKikanFrom.Text = DateUtil.ToJapaneseMonth(currentBasicInfo.GetUserInsuranceStartYmd)
                idt_GendoKikanTo.Text = DateUtil.ToJapaneseMonth(currentBasicInfo.GetUserInsuranceEndYmd)
            Case DispMode.ReferenceUntransmission, DispMode.ReferenceTransmission
                For i As Integer = 0 To icmb_Yokaigodo.Items.Count - 1
                    If icmb_Yokaigodo.Items(i).SubItems(1).Value.Equals(currentBasicInfo.GetCareStateCode) Then
                        icmb_Yokaigodo.SelectedIndex = i
                        Exit For
                    End If
                Next

                ' Reference modes show the limit already stored in the terminal info rather than
                ' computing it again from the insurance.
                ied_SikyuuGendo.Text = StringConverter.ToCommaEditZeroToZero(style.GetTerminalInfo().GetAmountSuppliedLimit)
                idt_GendoKikanFrom.Text = DateUtil.ToJapaneseMonth(currentBasicInfo.GetUserInsuranceStartYmd)
                idt_GendoKikanTo.Text = DateUtil.ToJapaneseMonth(currentBasicInfo.GetUserInsuranceEndYmd)
        End Select

        ' Care manager items hold a CareManager in subitem 1, and an item is matched by its care
        ' manager number; when nothing matches, the selection is not changed.
        For i As Integer = 0 To icmb_CareManager.Items.Count - 1
            If CType(icmb_CareManager.Items(i).SubItems(1).Value, CareManager).GetCareManagerNo.Equals(currentBasicInfo.GetChargeCareManagerNumber) Then
                icmb_CareManager.SelectedIndex = i
                Exit For
            End If
        Next

        ' The consignment office must be selected first, because SetDataToConsignmentCareManager
        ' refills the manager list from that selection. The following loop can only find the
        ' stored manager in the refilled list.
        For i As Integer = 0 To icmb_ConsignmentOffice.Items.Count - 1
            If CStr(icmb_ConsignmentOffice.Items(i).SubItems(1).Value).Equals(currentBasicInfo.GetConsignmentOfficeNo) Then
                icmb_ConsignmentOffice.SelectedIndex = i
                Exit For
            End If
        Next
        SetDataToConsignmentCareManager()
        For i As Integer = 0 To icmb_ConsignmentCareManager.Items.Count - 1
            If CType(icmb_ConsignmentCareManager.Items(i).SubItems(1).Value, CareManager).GetCareManagerNo.Equals(currentBasicInfo.GetConsignmentChargeCareManagerNumber) Then
                icmb_ConsignmentCareManager.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies editDetailInfo into the service input controls.
    ''' </summary>
    Private Sub SetDataToControlServiceGroup()

        ied_JigyoshoNo.Text = editDetailInfo.GetServiceOfficeNo()
        ied_JigyosyoName.Text = editDetailInfo.GetServiceOfficeName()
        ied_SiteiKijunKubun.Text = editDetailInfo.GetBusinessOfficeTypeName()
        '以下は、サービス種類コードがセットされているケース。
        If editDetailInfo.GetServiceKindCode() <> Nothing Then
            ied_ServiceSyuruiCode.Text = editDetailInfo.GetServiceKindCode()
            ied_ServiceSyuruiName.Text = editDetailInfo.GetServiceKindName()
            inm_Tanisuu.Value = editDetailInfo.GetSupplyPlanUnitage()
        End If
    End Sub

    'サービスリストにデータを格納する
    Private Sub SetDataToServiceList()

        ' Setting RowCount to 0 first discards every old row before the list is rebuilt from
        ' style.GetDetailInfoList.
        Dim idt As FarPoint.Win.Spread.Model.ISheetDataModel = spr_ServiceList_Sheet1.Models.Data
        idt.RowCount = 0
        idt.RowCount = style.GetDetailInfoList.Count
        For i As Integer = 0 To style.GetDetailInfoList.Count - 1
            Dim detailInfo As BenefitDetailInfo = style.GetDetailInfoList(i)
            idt.SetValue(i, 0, detailInfo.GetServiceOfficeNo())
            idt.SetValue(i, 1, detailInfo.GetServiceOfficeName())
            idt.SetValue(i, 2, detailInfo.GetBusinessOfficeTypeName())
            idt.SetValue(i, 3, detailInfo.GetServiceKindCode())
            idt.SetValue(i, 4, detailInfo.GetServiceKindName())
            idt.SetValue(i, 5, detailInfo.GetSupplyPlanUnitage())
            '非表示の項目
            idt.SetValue(i, 6, detailInfo)
        Next

        '合計金額設定
        Dim terminalInfo As BenefitTerminalInfo = style.CreateTerminalInfo(currentBasicInfo)
        ied_SiteiKei.Text = StringConverter.ToCommaEditZeroToZero(terminalInfo.GetSpecifiedServiceSubTotales)
        ied_KijunGaitouKei.Text = StringConverter.ToCommaEditZeroToZero(terminalInfo.GetStandardPertinentServiceSubTotales)
        ied_Goukei.Text = StringConverter.ToCommaEditZeroToZero(terminalInfo.GetSupplyPlanTotalUnits)

    End Sub

    '操作ガイドのヘルプファイルを設定する
    Private Sub SetGuide()
        ' The HTML directory is used as a prefix with no separator added before
        ' "Benefit/BenefitInput.html".
        WebBrowser.Navigate(ApplicationInfo.GetInstance.GetHtmlDirectory + "Benefit/BenefitInput.html")
        WebBrowser.RegisterAsDropTarget = False     'ファイルのドラッグ・アンド・ドロップを無効にする
    End Sub

    ''' <summary>
    ''' Runs the fill steps with eventCtl False and sets it back to True at the end, the same flag
    ''' DoRight and DoUp clear while they fill controls from code. SetDataToControls runs before the
    ''' steps that search combo items.
    ''' </summary>
    Private Sub DoLoad(ByVal exec As Boolean)
        eventCtl = False
        SetDataToControls()
        SetDataToMakingInformationTab()
        SetDataToUserGroup()
        SetDataToServiceList()

        ' With exec True the state follows the mode: Creation or DivisionCorrection use 0, Open
        ' uses 1, ReferenceUntransmission uses 2 and ReferenceTransmission uses 4. The two
        ' reference modes also clear editting, which makes DoHandle skip its deletion.
        If exec Then
            Select Case screenDispMode
                Case DispMode.Creation, DispMode.DivisionCorrection
                    SetControl(0)
                Case DispMode.Open
                    SetControl(1)
                Case DispMode.ReferenceUntransmission
                    SetControl(2)
                    editting = False
                Case DispMode.ReferenceTransmission
                    SetControl(4)
                    editting = False
            End Select
        Else
            ' With exec False, state 3 is used and editting is set, whatever the display mode.
            SetControl(3)
            editting = True
        End If

        SetControlToSumGroup()
        tab_LeftSelected(1)
        eventCtl = True
    End Sub

    ''' <summary>
    ''' Returns True when the code in subitem 1 of the combo's selected item equals the code of any
    ''' care state the user has for the month. An empty list gives False. The caller must ensure an
    ''' item is selected, which the required check on icmb_Yokaigodo does first.
    ''' </summary>
    Private Function IsCareState(ByVal serviceMonth As String, ByVal user As User, ByVal combo As GrapeCity.Win.Editors.GcComboBox) As Boolean

        Dim list As IList = user.GetUserCareStates(serviceMonth)

        For Each careState As UserCareState In list
            If CStr(combo.SelectedItem.SubItems(1).Value).Equals(careState.GetCareStateCode) Then
                Return True
            End If
        Next

        Return False

    End Function

    ''' <summary>
    ''' Every validator reports a failure by throwing InvalidDataException. The handler at the end
    ''' shows the message with its code and params and focuses the offending control, and nothing is
    ''' saved. Values already written into currentBasicInfo or the style before a later check fails
    ''' stay in memory.
    ''' </summary>
    Private Sub DoPreservationPreprocessing()

        Try
            '前チェック（行削除などの前に行う)
            UIDataValidator.CheckRequire(icmb_Yokaigodo)
            UIDataValidator.CheckRequire(idt_GendoKikanFrom)
            UIDataValidator.CheckRequire(idt_GendoKikanTo)

            ' A care state that is not among the user's states for the month only asks for
            ' confirmation with C034; answering No cancels the save, and any other answer
            ' continues.
            If Not IsCareState(currentBasicInfo.GetServiceMonth, currentBasicInfo.GetUser, icmb_Yokaigodo) Then
                Dim ex As New InvalidDataException("C034")
                If MessageBoxViewer.ShowDialog(ex.GetCode) = DialogResult.No Then
                    Exit Sub
                End If
            End If

            BenefitDataValidator.CheckFutureDaysStart(idt_GendoKikanFrom, currentBasicInfo.GetServiceMonth)
            BenefitDataValidator.CheckFutureDaysEnd(idt_GendoKikanTo, currentBasicInfo.GetServiceMonth)
            UIDataValidator.CheckRange(idt_GendoKikanFrom, idt_GendoKikanTo)
            'オファーされているサービスに応じてチェック対象を変える
            '担当CMがセットされていない場合
            Select Case offerService.GetOffer()
                Case BenefitOfferService.BenefitService.BetterBenefit
                    UIDataValidator.CheckRequire(icmb_CareManager)
                Case BenefitOfferService.BenefitService.Benefit
                    BenefitDataValidator.CheckRequireCareManager(icmb_ConsignmentOffice, icmb_ConsignmentCareManager)
            End Select

            '作成情報タブの値取得
            Dim makingDivision As String = icmb_InfoKbn.SelectedItem.SubItems(1).Value

            '限度期間タブの値取得
            Dim dateWestFrom As String = DateUtil.ToDominicalMonth(idt_GendoKikanFrom.Text)
            Dim dateWestTo As String = DateUtil.ToDominicalMonth(idt_GendoKikanTo.Text)
            Dim careStateCode As String = icmb_Yokaigodo.SelectedItem.SubItems(1).Value

            '受給者情報作成BASICの値をセット
            currentBasicInfo.SetMakingDivisionCode(makingDivision)
            currentBasicInfo.SetCareStateCode(dateWestFrom, dateWestTo, careStateCode)

            'ケアマネ情報の取得とセット
            '担当CM
            Select Case offerService.GetOffer()
                ' BetterBenefit keeps only the charge care manager and clears both consignment
                ' values.
                Case BenefitOfferService.BenefitService.BetterBenefit

                    Dim careManager As CareManager = CType(icmb_CareManager.SelectedItem.SubItems(1).Value, CareManager)
                    currentBasicInfo.SetChargeCareManagerNumber(careManager.GetCareManagerNo())
                    currentBasicInfo.SetConsignmentOfficeNo(String.Empty)
                    currentBasicInfo.SetConsignmentChargeCareManagerNumber(String.Empty)
                ' For Benefit, an empty selection stores an empty string. The consignment office
                ' number is taken from the chosen care manager's commitment office number rather
                ' than from the office combo.
                Case BenefitOfferService.BenefitService.Benefit
                    If icmb_CareManager.SelectedIndex < 0 Then
                        currentBasicInfo.SetChargeCareManagerNumber(String.Empty)
                    Else
                        Dim careManager As CareManager = CType(icmb_CareManager.SelectedItem.SubItems(1).Value, CareManager)
                        currentBasicInfo.SetChargeCareManagerNumber(careManager.GetCareManagerNo())
                    End If
                    If icmb_ConsignmentOffice.SelectedIndex < 0 Then
                        currentBasicInfo.SetConsignmentOfficeNo(String.Empty)
                        currentBasicInfo.SetConsignmentChargeCareManagerNumber(String.Empty)
                    Else
                        Dim careManager As CareManager = CType(icmb_ConsignmentCareManager.SelectedItem.SubItems(1).Value, CareManager)
                        currentBasicInfo.SetConsignmentOfficeNo(careManager.GetCommitmentOfficeNo())
                        currentBasicInfo.SetConsignmentChargeCareManagerNumber(careManager.GetCareManagerNo())
                    End If
                ' Any other offer clears all three care manager values.
                Case Else
                    currentBasicInfo.SetChargeCareManagerNumber(String.Empty)
                    currentBasicInfo.SetConsignmentOfficeNo(String.Empty)
                    currentBasicInfo.SetConsignmentChargeCareManagerNumber(String.Empty)
            End Select

            ' The basic info is handed to the style before the terminal info is edited and before
            ' the detail checks.
            style.SetBasicInfo(currentBasicInfo)

            '端末データ取得　⇒ StyleBenefitオブジェクトの編集 ⇒ Terminal.SetTerminalInfo
            Dim terminalInfo As BenefitTerminalInfo = style.GetTerminalInfo()
            ' The displayed limit is converted back to Long. A conversion failure is not an
            ' InvalidDataException, so the Catch below does not handle it.
            terminalInfo.SetAmountSuppliedLimit(CType(ied_SikyuuGendo.Text, Long))
            style.SetTerminalInfo(terminalInfo)

            '明細情報が入力されているかチェック
            BenefitDataValidator.CheckExistenceDetail(style.GetDetailInfoList)

            BenefitDataValidator.CheckMaxRowsDetail(style.GetDetailInfoList)

            BenefitDataValidator.CheckRepetitionKeyDetail(style.GetDetailInfoList)

            '支給限度額を超える容量は入力されていないか
            If currentBasicInfo.GetCareStateCode = UserOfEnterpriseCode Then
                'チェック対象をSupport2にする。チェック内容は同じ。
                BenefitDataValidator.CheckSupport2AmountSuppliedLimitOrver(terminalInfo, currentBasicInfo)
                Dim isDivision As Boolean = BenefitDataValidator.CheckDivisionAmountSuppliedLimitOrver(currentBasicInfo, terminalInfo)

                If isDivision Then
                    If MessageBoxViewer.ShowDialog("C054") = DialogResult.No Then
                        Exit Sub
                    End If
                End If
            Else
                BenefitDataValidator.CheckAmountSuppliedLimitOrver(terminalInfo)
                '単位数が区分ごとの支給限度額を超える場合、ユーザーは処理を選択する(継続/中止）
                BenefitDataValidator.CheckKindAmountSuppliedLimitOrver(currentBasicInfo, style.GetDetailInfoList())
            End If
            ' Reached only when every check has passed and no confirmation was declined.
            DoPreservation()
        Catch ex As InvalidDataException
            MessageBoxViewer.ShowDialog(ex.GetCode(), ex.GetParams())
            If Not ex.GetControl() Is Nothing Then
                ex.GetControl().Focus()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Saves first, then notifies and cleans up before disposing. NotifyDone calls observer.Done
    ''' directly, so an observer must have been set beforehand.
    ''' </summary>
    Private Sub DoPreservation()
        style.SaveStyle()
        'Openイベントを通知
        benefitObservable.NotifyDone()

        '不要なデータを削除
        Dim controller As New BenefitController
        controller.DeleteUnnecessaryClaimYears()
        Me.Dispose()
    End Sub

    '閉じるボタン押下時にかかれているが、UIに書かないビジネスロジック的なもの
    Private Sub DoReturn()
        'Openイベントを通知
        benefitObservable.NotifyDone()

        '不要なデータを削除
        Dim controller As New BenefitController
        controller.DeleteUnnecessaryClaimYears()

        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Starts adding a detail for the office in the active row of the office list. If a detail is
    ''' already being edited, C002 asks first, and No keeps the current edit untouched.
    ''' </summary>
    Private Sub DoRight()

        If detailEditting Then
            If MessageBoxViewer.ShowDialog("C002") = DialogResult.No Then
                Exit Sub
            End If
        End If
        eventCtl = False
        detailEditting = True
        SetControlToServiceGroup(True)

        ' Column 2 of the office list holds the Office object; the new detail starts with only its
        ' office number.
        Dim office As Office = CType(spr_JigyosyoList_Sheet1.Cells(spr_JigyosyoList_Sheet1.ActiveRowIndex, 2).Value, Office)
        editDetailInfo = New BenefitDetailInfo(office.GetOfficeNo())
        SetDataToControlServiceGroup()
        SetControlToDeleteBtn(False)
        sInfoGroupEdit = ServiceInfoGroupEdit.Add
        ied_ServiceSyuruiCode.Focus()
        eventCtl = True
    End Sub

    ''' <summary>
    ''' Starts modifying the service list's active row, after the same C002 confirmation as DoRight.
    ''' </summary>
    Private Sub DoUp()
        If detailEditting Then
            If MessageBoxViewer.ShowDialog("C002") = DialogResult.No Then
                Exit Sub
            End If
        End If
        eventCtl = False
        detailEditting = True
        SetControlToServiceGroup(True)

        Dim detail As BenefitDetailInfo = CType(spr_ServiceList_Sheet1.Cells(spr_ServiceList_Sheet1.ActiveRowIndex, 6).Value, BenefitDetailInfo)
        ' A new BenefitDetailInfo is filled with the row's office, office type, sequence, kind and
        ' units instead of editing the row's object. The kind is set together with the service
        ' month.
        editDetailInfo = New BenefitDetailInfo(detail.GetServiceOfficeNo())
        editDetailInfo.SetBusinessOfficeType(detail.GetBusinessOfficeType())
        editDetailInfo.SetDetailSeq(detail.GetDetailSeq())
        editDetailInfo.SetServiceKind(detail.GetServiceKindCode(), currentBasicInfo.GetServiceMonth())
        editDetailInfo.SetSupplyPlanUnitage(detail.GetSupplyPlanUnitage())

        SetDataToControlServiceGroup()
        SetControlToDeleteBtn(False)
        sInfoGroupEdit = ServiceInfoGroupEdit.Modify
        ied_ServiceSyuruiCode.Focus()
        eventCtl = True
    End Sub

    ''' <summary>
    ''' Does nothing on an empty sheet; otherwise it makes the row active and selects that row's
    ''' first cell.
    ''' </summary>
    Private Sub SetSheetViewAddSelection(ByVal spread As FarPoint.Win.Spread.SheetView, ByVal row As Integer)
        If spread.RowCount = 0 Then
            Exit Sub

        End If
        spread.ActiveRowIndex = row
        spread.AddSelection(row, 0, 1, 1)
    End Sub

    Private Sub tab_LeftSelected(ByVal tabIndex As Integer)
        tab_Left.SelectedIndex = tabIndex
    End Sub

    '画面デザインで設定すると設定項目が大きくなるためコードでプロパティを設定する
    Private Sub cannotMinusKeyPressed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles inm_Tanisuu.KeyPress
        Dim c As String = e.KeyChar.ToString
        If c.Equals("-") Then
            e.Handled = True
        End If
    End Sub

#End Region

#Region "IメニューClosingHandler"

    ''' <summary>
    ''' Deletes unnecessary claim years only while editting is True, and not when the close comes
    ''' from an application exit call. The reference modes clear editting in DoLoad, so closing them
    ''' deletes nothing here.
    ''' </summary>
    Public Sub DoHandle(ByVal e As FormClosingEventArgs) Implements IMenuClosingHandler.DoHandle
        If editting Then
            If e.CloseReason <> CloseReason.ApplicationExitCall Then
                '閉じようとしているなら、不要なデータを削除
                Dim controller As New BenefitController
                controller.DeleteUnnecessaryClaimYears()
            End If
        End If

    End Sub

#End Region


End Class

''' <summary>
''' Holds at most one observer: SetObserver replaces any previous one, and RemoveObserver clears it.
''' NotifyDone calls Done on the stored observer, so calling it with none set raises
''' NullReferenceException.
''' </summary>
Public Class BenefitObservable

    Private observer As IBenefitObserver


    Public Sub SetObserver(ByVal observer As IBenefitObserver)
        Me.observer = observer
    End Sub

    Public Sub RemoveObserver()
        observer = Nothing
    End Sub

    Public Sub NotifyDone()
        observer.Done()
    End Sub

End Class
End Namespace
