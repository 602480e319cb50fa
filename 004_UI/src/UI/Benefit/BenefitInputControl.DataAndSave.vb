' Loads the benefit-management entry form from `currentBasicInfo`, `style`, `offerService` and the
' controllers, and turns the form back into those objects when saving. `DoLoad` must run the fill
' methods in order: `SetDataToControls` fills the combo boxes and office grid, and
' `SetDataToMakingInformationTab` and `SetDataToUserGroup` then select items in those combos by
' matching codes, so they find nothing if run first. `DoPreservationPreprocessing` validates the
' screen, writes its values into `currentBasicInfo` and `style`, and runs the detail and limit
' checks. Only if every step passes does it call `DoPreservation`, which saves, notifies observers
' and disposes the form. `DoReturn` leaves by the same route without saving.
Imports System.Collections.Generic
Imports Calendar
Imports Controller.Common
Imports Business.Common
Imports Util.DateUtil
Imports Util.StringConverter
Imports Business.Benefit
Imports Business.Benefit.TO
Imports Business.ControlMaster.TO
Imports Business.Common.TO
Imports Business.Ledger.MUser.TO
Imports Business.Ledger.MOffice.TO

Namespace UI.Benefit
    ''' <summary>
    ''' 給付管理 基本情報 設定状況
    ''' </summary>	
    ''' <remarks></remarks>
    Partial Public Class BenefitInputControl
        Inherits System.Windows.Forms.Form
        Implements IMenuClosingHandler

#Region "フォーカス取得"

        ''' <summary>
        ''' 事業所情報  >>ボタン
        ''' </summary>
        ''' <param name="mode"></param>
        ''' <remarks></remarks>
        Private Sub SetControlToRightBtn(ByVal mode As Boolean)
            ' Enables the office ">>" button only when mode is True, the office grid has at least
            ' one row and its first selected row has a non-negative index. With mode False the
            ' button is always disabled, whatever the grid holds.
            Select Case mode
                'フォーカスがある
                Case True
                    ' `SelectedRows(0)` is read only after the row-count test passes, because
                    ' `AndAlso` short-circuits on an empty grid.
                    If spr_JigyosyoList.RowCount <> 0 AndAlso spr_JigyosyoList.SelectedRows(0).Index >= 0 Then
                        btn_Right.Enabled = True
                    Else
                        btn_Right.Enabled = False
                    End If
                    'フォーカスがない
                Case False
                    btn_Right.Enabled = False
            End Select
        End Sub

        ''' <summary>
        ''' 本体情報 削除ボタン
        ''' </summary>
        ''' <param name="mode"></param>
        ''' <remarks></remarks>
        Private Sub SetControlToDeleteBtn(ByVal mode As Boolean)
            ' Same rule as `SetControlToRightBtn`, applied to the service list and its delete
            ' button: the button is enabled only while mode is True and the service list has a
            ' selected row.
            Select Case mode
                'フォーカスがある
                Case True
                    ' The service-list grid is the one `SetDataToServiceList` fills from
                    ' `style.GetDetailInfoList`, so this test follows whatever detail rows are
                    ' loaded.
                    If spr_ServiceList.RowCount <> 0 AndAlso spr_ServiceList.SelectedRows(0).Index >= 0 Then
                        btn_Delete.Enabled = True
                    Else
                        btn_Delete.Enabled = False
                    End If
                    'フォーカスがない
                Case False
                    btn_Delete.Enabled = False
            End Select
        End Sub

        ''' <summary>
        ''' 本体情報 上へボタン
        ''' </summary>
        ''' <param name="mode"></param>
        ''' <remarks></remarks>
        Private Sub SetControlToUpBtn(ByVal mode As Boolean)
            ' Same rule again for the service list's up button. A mode value of False always
            ' disables it.
            Select Case mode
                Case True
                    If spr_ServiceList.RowCount <> 0 AndAlso spr_ServiceList.SelectedRows(0).Index >= 0 Then
                        btn_Up.Enabled = True
                    Else
                        btn_Up.Enabled = False
                    End If
                Case False
                    btn_Up.Enabled = False
            End Select
        End Sub

#End Region

#Region "権限处理"

#Region "複写　修正　取消グループ"

        ''' <summary>
        ''' 複写　修正　取消グループの権利管理
        ''' </summary>
        ''' <param name="mode"></param>
        ''' <remarks></remarks>
        Private Sub SetControlToCopyGroup(ByVal mode As Integer)
            ' Sets visibility of the copy/correct/cancel group and enablement of the correct and
            ' cancel buttons for each ControlMode. Any other mode value matches no Case and leaves
            ' these controls as they were.
            Select Case mode
                'Mode 0 設定状況登録 
                '修正の場合区分変更の場合
                Case ControlMode.Mode_0_KyufuCreation
                    grp_Copy.Visible = False                '複写　修正　取消グループ
                    btn_Correction.Enabled = False          '修正ボタン
                    btn_Cancellation.Enabled = False        '取消ボタン

                    'Mode 1 設定状況修正
                Case ControlMode.Mode_1_KyufuEdit
                    grp_Copy.Visible = True
                    ' In edit mode both buttons are disabled only when the making division code is
                    ' exactly "3". Every other code enables them.
                    If currentBasicInfo.GetMakingDivisionCode.Equals("3") = True Then
                        btn_Correction.Enabled = False
                        btn_Cancellation.Enabled = False
                    Else
                        btn_Correction.Enabled = True           '修正ボタン
                        btn_Cancellation.Enabled = True         '取消ボタン
                    End If

                    'Mode 2 設定状況参照_未提供
                Case ControlMode.Mode_2_KyufuReferenceUntransmission
                    ' The group is shown in this mode, but correct and cancel stay disabled.
                    grp_Copy.Visible = True                     '複写　修正　取消グループ
                    btn_Correction.Enabled = False              '修正ボタン
                    btn_Cancellation.Enabled = False            '取消ボタン

            End Select
        End Sub

#End Region

#End Region

#Region "データセット処理"

        ''' <summary>
        ''' データセット処理 各項目 
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub SetDataToControls()
            ' Fills every selection control from the controller and CareManagerInfo. Each combo is
            ' cleared before it is refilled, so calling this again does not duplicate entries.
            ' SubItems holds, at the same index as each display text, the value later code reads
            ' back: a code string, a CareManager or an office number.
            Dim controller As New Controller.Benefit.DataController

            '区分コンボボックスにデータをセットする
            icmb_InfoKbn.Clear()
            ' Each CodeName becomes one display item, and its code is stored in SubItems under the
            ' index that Items.Add returned. `SetDataToMakingInformationTab` and
            ' `DoPreservationPreprocessing` rely on that pairing.
            Dim dataList As IList = controller.GetInformationDivisions()
            For Each dv As CodeName In dataList
                Dim index As Integer = icmb_InfoKbn.Items.Add(dv.GetName())
                icmb_InfoKbn.SubItems.Add(index, dv.GetCode())
            Next

            '要介護度コンボボックスにデータをセットする
            icmb_Yokaigodo.Clear()
            ' The care-state list depends on the service month, so `currentBasicInfo` must already
            ' hold it.
            dataList = controller.GetCareStates(currentBasicInfo.GetServiceMonth())
            For Each dv As CodeName In dataList
                '要支援２以外
                If CInt(dv.GetCode()) <> 1 Then
                    Dim index As Integer = icmb_Yokaigodo.Items.Add(dv.GetName())
                    icmb_Yokaigodo.SubItems.Add(index, dv.GetCode())
                End If
            Next

            '計画担当のコンボボックスの取得
            icmb_CareManager.Clear()
            ' A blank CareManager entry goes in at index 0 only when `GetOffer` is 2, or when it
            ' is 3 and the creation type is "3". In every other case index 0 is the first real
            ' care manager. `DoPreservationPreprocessing` treats SelectedIndex < 1 as "no care
            ' manager" only on the branch where the blank entry exists.
            Dim creationType As String = currentBasicInfo.GetCreationType()
            '事業者が訪問の場合
            If offerService.GetOffer() = 2 Then
                Dim careMN As New CareManager(String.Empty)
                Dim index As Integer = icmb_CareManager.Items.Add(String.Empty)
                icmb_CareManager.SubItems.Add(index, careMN)
                '事業者が居宅の場合
            ElseIf offerService.GetOffer() = 3 Then
                '計画作成区分が居宅の場合
                If creationType = "3" Then
                    Dim careMN As New CareManager(String.Empty)
                    Dim index As Integer = icmb_CareManager.Items.Add(String.Empty)
                    icmb_CareManager.SubItems.Add(index, careMN)
                End If
            End If

            ' Each care manager is shown as "number：name" and the CareManager object itself is
            ' kept in SubItems. Later code casts SubItems back to CareManager to read its number.
            Dim selectList As IList = CareManagerInfo.GetCareManagers()
            For Each careMN As CareManager In selectList
                Dim wkName As String = careMN.GetCareManagerNo() + "：" + careMN.GetCareManagerName()
                Dim index As Integer = icmb_CareManager.Items.Add(wkName)
                icmb_CareManager.SubItems.Add(index, careMN)
            Next

            '委託事業所コンボボックスにデータをセットする
            icmb_ConsignmentOffice.Clear()
            ' Index 0 of the consignment-office combo is always an empty text with an empty
            ' SubItem. Lookups in `SetDataToUserGroup` start at 1, and the save treats
            ' SelectedIndex < 1 as no consignment office.
            selectList = CareManagerInfo.GetConsignmentOffices()
            icmb_ConsignmentOffice.Items.Add(String.Empty)
            icmb_ConsignmentOffice.SubItems.Add(0, String.Empty)
            For Each ofc As Office In selectList
                Dim index As Integer = icmb_ConsignmentOffice.Items.Add(ofc.GetOfficeNo + "：" + ofc.GetOfficeName)
                icmb_ConsignmentOffice.SubItems.Add(index, ofc.GetOfficeNo)
            Next

            '事業所情報 事業所一覧にデータをセットする
            Dim lst As IList = controller.GetOffices()
            spr_JigyosyoList.RowCount = 0
            Dim gridListIndex As Integer = 0

            For ib As Integer = 0 To lst.Count - 1
                Dim datas As Office = lst(ib)
                spr_JigyosyoList.RowCount += 1
                spr_JigyosyoList.Rows(gridListIndex).Cells(0).Value = datas.GetOfficeNo
                spr_JigyosyoList.Rows(gridListIndex).Cells(1).Value = datas.GetOfficeName
                spr_JigyosyoList.Rows(gridListIndex).Cells(2).Value = datas

                gridListIndex += 1
            Next

            '　参照モード　-　閉じる
            If screenDispMode = DispMode.ReferenceTransmission Or _
               screenDispMode = DispMode.ReferenceUntransmission Then
                ' Both reference modes relabel the return button as close. All other display modes
                ' show cancel.
                btn_Return.Text = "閉じる"
            Else
                btn_Return.Text = "キャンセル"
            End If

        End Sub

        ''' <summary>
        ''' Rebuilds the consignment care-manager combo for the office currently selected in the
        ''' consignment-office combo. The office number stored in SubItems at SelectedIndex is
        ''' passed to `GetConsignmentCereManagers`. When the office combo is empty or its text is
        ''' "", the combo is just left cleared.
        ''' </summary>
        Private Sub SetDataToConsignmentCareManager()
            icmb_ConsignmentCareManager.Clear()

            '委託担当のコンボボックスの取得
            Dim selectList As IList
            ' A blank office text, such as the index-0 entry, skips the lookup, so no care
            ' managers are listed without an office.
            If icmb_ConsignmentOffice.Items.Count > 0 AndAlso _
                Not icmb_ConsignmentOffice.Text.Equals("") = True Then
                ' The office number string comes from SubItems, not from the displayed
                ' "number：name" text.
                selectList = CareManagerInfo.GetConsignmentCereManagers(
                                CStr(icmb_ConsignmentOffice.SubItems(icmb_ConsignmentOffice.SelectedIndex)))
                For Each ofc As CareManager In selectList
                    ' Entries mirror the care-manager combo: "number：name" text, with the
                    ' CareManager object in SubItems.
                    Dim index As Integer = icmb_ConsignmentCareManager.Items.Add(ofc.GetCareManagerNo + "：" + ofc.GetCareManagerName)
                    icmb_ConsignmentCareManager.SubItems.Add(index, ofc)
                Next

            End If

        End Sub

        ''' <summary>
        ''' 外部項目　作成処理情報を取得
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub SetDataToMakingInformationTab()
            ' Shows the service month and selects the information-division entry whose stored code
            ' equals the basic info's making division code. If no code matches, the loop ends
            ' without changing SelectedIndex.
            ied_Date.Text = ToServiceSubjectYears(currentBasicInfo.GetServiceMonth)

            ' This relies on `SetDataToControls` having already filled `icmb_InfoKbn` and its
            ' SubItems.
            For ic As Integer = 0 To icmb_InfoKbn.Items.Count - 1
                If icmb_InfoKbn.SubItems(ic).Equals(currentBasicInfo.GetMakingDivisionCode) = True Then
                    icmb_InfoKbn.SelectedIndex = ic
                    Exit For
                End If
            Next
        End Sub

        ''' <summary>
        ''' データセット処理 ユーザ　グループ
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub SetDataToUserGroup()
            ' Fills the user group from `currentBasicInfo`. How the care state, pay limit and
            ' limit period are found depends on `screenDispMode`. In Creation mode they come from
            ' the user's care-state records for the service month. In Open and DivisionCorrection
            ' they come from the saved basic info. In the reference modes the limit is the stored
            ' terminal-info amount.
            Dim controller As New Controller.Benefit.DataController
            '保険者番号
            ied_HokensyaNo.Text = currentBasicInfo.GetInsuredNo()

            '被保険者氏名
            ied_HihokensyaName.Text = currentBasicInfo.GetName()

            '作成区分
            ied_SakuseiKbn.Text = currentBasicInfo.GetCreationTypeName()

            ' A display mode not named in any Case leaves the care state, limit and period fields
            ' untouched. The care-manager and consignment selections below still run.
            Select Case screenDispMode
                Case DispMode.Creation
                    '基本情報.限度額を取得する
                    Dim userCSLst As IList = controller.GetUserCareStates(currentBasicInfo.GetInsuredNo(),
                                                                          currentBasicInfo.GetInsuranceNo(),
                                                                          currentBasicInfo.GetServiceMonth())


                    '抽出したデータの要介護を採用する
                    If userCSLst.Count >= 1 Then
                        ' Only `getImportantUserCareState`'s single pick drives the combo, limit
                        ' and period here, even when several records came back.
                        Dim newVerUsCs As UserCareState = getImportantUserCareState(userCSLst) '有効期間内で、期間終了日が 一番大きものを取得

                        '時点と要介護状態
                        'コンボボックスに、選ばれたデータを、設定する
                        For ci As Integer = 0 To icmb_Yokaigodo.Items.Count - 1
                            ' SubItems hold code strings, so the match is a string comparison
                            ' against the record's care-state code. A code that was filtered out
                            ' in `SetDataToControls` finds no entry and leaves the combo
                            ' unselected.
                            If icmb_Yokaigodo.SubItems(ci).Equals(newVerUsCs.GetCareStateCode) = True Then
                                icmb_Yokaigodo.SelectedIndex = ci
                                Exit For
                            End If
                        Next

                        '給付限度額
                        '要介護状態が01の場合
                        If newVerUsCs.GetCareStateCode.Equals(UserOfEnterpriseCode) Then
                            ' When the care state equals `UserOfEnterpriseCode`, the limit is
                            ' looked up with the fixed division "12". Otherwise it is looked up
                            ' with the care-state code itself. Both read the insurance for the
                            ' service month.
                            ied_SikyuuGendo.Text = ToCommaEditZeroToZero(currentBasicInfo.GetUser() _
                                                                                 .GetInsurance(currentBasicInfo.GetServiceMonth()) _
                                                                                 .GetInsuranceDivisionPayLimit("12"))
                        Else
                            ied_SikyuuGendo.Text = ToCommaEditZeroToZero(currentBasicInfo.GetUser() _
                                                                                 .GetInsurance(currentBasicInfo.GetServiceMonth()) _
                                                                                 .GetInsuranceDivisionPayLimit(newVerUsCs.GetCareStateCode))
                        End If

                        '限度額適用期間　開始
                        idt_GendoKikanFrom.JapaneseDate = ToJapaneseMonth(newVerUsCs.GetStartDate())

                        '限度額適用期間　終了
                        idt_GendoKikanTo.JapaneseDate = ToJapaneseMonth(newVerUsCs.GetEndDate())
                    Else
                        '時点と要介護状態
                        icmb_Yokaigodo.SelectedIndex = -1

                        '給付限度額
                        ied_SikyuuGendo.Text = String.Empty

                        '限度額適用期間　開始
                        idt_GendoKikanFrom.DominicalDate = String.Empty

                        '限度額適用期間　終了
                        idt_GendoKikanTo.DominicalDate = String.Empty
                    End If

                ' Open and DivisionCorrection load `initUserCareStates`, but the values shown
                ' below all come from `currentBasicInfo`.
                Case DispMode.Open,
                     DispMode.DivisionCorrection
                    '②表示対象　利用者要介護より　有効期間内　データを取得す る。
                    Dim initUserCareStates As IList = controller.GetUserCareStates(currentBasicInfo.GetInsuredNo(),
                                                                              currentBasicInfo.GetInsuranceNo(),
                                                                              currentBasicInfo.GetServiceMonth())
                    '②表示項目　要介護　にセットする。

                    '基本情報.TO 要介護状態　を　コンボボックスにセット
                    For ci As Integer = 0 To icmb_Yokaigodo.Items.Count - 1
                        ' Selects the saved care-state code in the combo. If the saved code is
                        ' absent from the combo, the selection is left unchanged.
                        If icmb_Yokaigodo.SubItems(ci).Equals(currentBasicInfo.GetCareStateCode) = True Then
                            icmb_Yokaigodo.SelectedIndex = ci
                            Exit For
                        End If
                    Next

                    '要介護状態が01の場合
                    If currentBasicInfo.GetCareStateCode.Equals(UserOfEnterpriseCode) Then
                        ' Same limit rule as in Creation mode, keyed on the saved care-state code
                        ' instead of a looked-up record.
                        ied_SikyuuGendo.Text = ToCommaEditZeroToZero(currentBasicInfo.GetUser() _
                                                                                     .GetInsurance(currentBasicInfo.GetServiceMonth()) _
                                                                                     .GetInsuranceDivisionPayLimit("12"))
                    Else
                        ied_SikyuuGendo.Text = ToCommaEditZeroToZero(currentBasicInfo.GetUser() _
                                                                                     .GetInsurance(currentBasicInfo.GetServiceMonth()) _
                                                                                     .GetInsuranceDivisionPayLimit(currentBasicInfo.GetCareStateCode))
                    End If

                    '基本情報.TO 保険適用開始年月　を　日付(開始)にセット
                    Dim insuranceStartMonth As String = currentBasicInfo.GetUserInsuranceStartYmd()
                    ' Only the exact value "198901" has "08" appended before conversion. Any other
                    ' start value, including other months of that year, is passed to
                    ' `ToJapaneseMonth` unchanged.
                    If insuranceStartMonth.Equals("198901") Then
                        insuranceStartMonth = insuranceStartMonth + "08"
                        idt_GendoKikanFrom.JapaneseDate = ToJapaneseMonth(insuranceStartMonth)
                    Else
                        idt_GendoKikanFrom.JapaneseDate = ToJapaneseMonth(insuranceStartMonth)
                    End If

                    '基本情報.TO 保険適用終了年月　を　日付(終了)にセット
                    idt_GendoKikanTo.JapaneseDate = ToJapaneseMonth(currentBasicInfo.GetUserInsuranceEndYmd())
                ' The reference modes select the saved care state but do not recompute the limit.
                ' It is read from the terminal info already stored in `style`.
                Case DispMode.ReferenceUntransmission,
                     DispMode.ReferenceTransmission

                    '②　時点と要介護状態
                    '　　基本情報.TO 要介護状態　を　コンボボックスにセット
                    For icsr As Integer = 0 To icmb_Yokaigodo.Items.Count - 1
                        If icmb_Yokaigodo.SubItems(icsr).Equals(currentBasicInfo.GetCareStateCode) = True Then
                            icmb_Yokaigodo.SelectedIndex = icsr
                            Exit For
                        End If
                    Next

                    '給付限度額
                    ied_SikyuuGendo.Text = ToCommaEditZeroToZero(style.GetTerminalInfo.GetAmountSuppliedLimit())

                    '限度額適用期間　開始
                    '　　基本情報.TO保険者適用開始年月　を　日付(開始)にセット
                    Dim strtStartMonth As String = currentBasicInfo.GetUserInsuranceStartYmd
                    ' Same special case as the Open branch: only "198901" gets "08" appended.
                    If strtStartMonth.Equals("198901") Then
                        strtStartMonth = strtStartMonth + "08"
                        idt_GendoKikanFrom.JapaneseDate = ToJapaneseMonth(strtStartMonth)
                    Else
                        idt_GendoKikanFrom.JapaneseDate = ToJapaneseMonth(strtStartMonth)
                    End If

                    '限度額適用期間　終了
                    '　　基本情報.TO保険者適用終了年月　を　日付(終了)にセット
                    idt_GendoKikanTo.JapaneseDate = ToJapaneseMonth(currentBasicInfo.GetUserInsuranceEndYmd())
            End Select

            '③計画担当
            '初期表示　計画作成区分=訪問、居宅は「空白」　「※利用者紐づけのデフォルト値」
            For icm As Integer = 0 To icmb_CareManager.Items.Count - 1
                ' Selects the care manager whose number equals the stored charge care-manager
                ' number. The blank entry, when present, holds CareManager(String.Empty), so an
                ' empty stored number selects it.
                If CType(icmb_CareManager.SubItems(icm), CareManager).GetCareManagerNo _
                    .Equals(currentBasicInfo.GetChargeCareManagerNumber()) = True Then
                    icmb_CareManager.SelectedIndex = icm
                    Exit For
                End If
            Next

            '④委託事業所
            For ico As Integer = 1 To icmb_ConsignmentOffice.Items.Count - 1
                ' The loop starts at 1, skipping the blank entry, so an empty stored office number
                ' selects nothing here.
                If CStr(icmb_ConsignmentOffice.SubItems(ico)).Equals(currentBasicInfo.GetConsignmentOfficeNo) = True Then
                    icmb_ConsignmentOffice.SelectedIndex = ico
                    Exit For
                End If
            Next

            '委託担当のコンボボックスの取得
            SetDataToConsignmentCareManager()

            '担当者
            For ico As Integer = 0 To icmb_ConsignmentCareManager.Items.Count - 1
                ' Selects the consignment care manager by number. An empty combo skips the loop.
                If CType(icmb_ConsignmentCareManager.SubItems(ico), CareManager).GetCareManagerNo _
                    .Equals(currentBasicInfo.GetConsignmentChargeCareManagerNumber) = True Then
                    icmb_ConsignmentCareManager.SelectedIndex = ico
                    Exit For
                End If
            Next
        End Sub

        ''' <summary>
        ''' 　サービス情報 の　事業所 項目の設定(事業所関連)
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub SetDataToControlServiceGroup()
            'Mode=2 (未関連)
            '事業所番号
            ied_JigyoshoNo.Text = editDetailInfo.GetServiceOfficeNo()


            '事業所名称
            ied_JigyosyoName.Text = editDetailInfo.GetServiceOfficeName()


            '指定基準区分
            ied_SiteiKijunKubun.Text = editDetailInfo.GetBusinessOfficeTypeName()


            '　サービス情報のサービス種類Infoをセット(Mode=0,1,2,3がサービス情報Tab)
            If editDetailInfo.GetServiceKindCode <> Nothing Then
                'サービス種類コード
                ied_ServiceSyuruiCode.Text = editDetailInfo.GetServiceKindCode()


                'サービス種類名称
                ied_ServiceSyuruiName.Text = editDetailInfo.GetServiceKindName()

                '単位数
                inm_Tanisuu.Text = editDetailInfo.GetSupplyPlanUnitage().ToString
            End If
        End Sub

        ''' <summary>
        ''' サービス情報　グループ
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub SetDataToServiceList()
            ' Rebuilds the service-list grid from `style.GetDetailInfoList` and recomputes the
            ' total units.
            Dim listIndx As Integer

            spr_ServiceList.RowCount = 0
            '　給付 サービス情報グループ　にデータを表示する。 リストの確認

            '　給付(Style).明細Infoリスト数分繰り返す。
            spr_ServiceList.RowCount = style.GetDetailInfoList.Count
            For ib As Integer = 0 To style.GetDetailInfoList.Count - 1

                listIndx = ib

                Dim datas As BenefitDetailInfo = style.GetDetailInfoList(ib)

                spr_ServiceList.Rows(listIndx).Cells(0).Value = datas.GetServiceOfficeNo
                spr_ServiceList.Rows(listIndx).Cells(1).Value = datas.GetServiceOfficeName
                spr_ServiceList.Rows(listIndx).Cells(2).Value = datas.GetBusinessOfficeTypeName
                spr_ServiceList.Rows(listIndx).Cells(3).Value = datas.GetServiceKindCode
                spr_ServiceList.Rows(listIndx).Cells(4).Value = datas.GetServiceKindName
                spr_ServiceList.Rows(listIndx).Cells(5).Value = datas.GetSupplyPlanUnitage
                spr_ServiceList.Rows(listIndx).Cells(6).Value = datas
            Next

            '　給付基本情報(Style).端末情報を作成する。
            Dim terminalInfo As BenefitTerminalInfo
            ' The total shown comes from a terminal info built by `style.CreateTerminalInfo` from
            ' the current basic info, not from summing the grid cells here.
            terminalInfo = style.CreateTerminalInfo(currentBasicInfo)
            '単位数 合計
            ied_Goukei.Text = ToCommaEditZeroToZero(terminalInfo.GetSupplyPlanTotalUnits())

        End Sub

        ''' <summary>
        ''' Runs the whole fill sequence for the form, then applies a control mode. With exec True
        ''' the mode is chosen from `screenDispMode`. With exec False it is always `SetControl(3)`
        ''' and `editting` becomes True.
        ''' </summary>
        Private Sub DoLoad(ByVal exec As Boolean)
            'スクロールバーの設定
            Spr_ServiceListt_ScrollBar_Load(spr_ServiceList)
            Spr_JigyosyoList_ScrollBar_Load(spr_JigyosyoList)

            ' `eventCtl` is False for the whole fill and is set back to True only after
            ' `SetControl`, so every control change made during the load happens with it False.
            eventCtl = False
            ' The order matters: the later fill methods select items by code in combos that this
            ' call populates.
            SetDataToControls()
            SetDataToMakingInformationTab()
            SetDataToUserGroup()
            '　サービス情報グループにデータをセット
            SetDataToServiceList()

            '　(２)に戻り、各項目にイベントを起こす。

            'SetData
            If exec Then
                Select Case screenDispMode
                    ' Creation and DivisionCorrection share mode 0. The two reference modes set
                    ' `editting` False.
                    Case DispMode.Creation,
                         DispMode.DivisionCorrection
                        SetControl(ControlMode.Mode_0_KyufuCreation)
                    Case DispMode.Open
                        SetControl(ControlMode.Mode_1_KyufuEdit)
                    Case DispMode.ReferenceUntransmission
                        SetControl(ControlMode.Mode_2_KyufuReferenceUntransmission)
                        editting = False
                    Case DispMode.ReferenceTransmission
                        ' ReferenceTransmission passes the literal 4 rather than a ControlMode
                        ' member.
                        SetControl(4)
                        editting = False
                End Select
            Else
                '←給付管理一覧->
                SetControl(3)
                editting = True
            End If

            eventCtl = True
        End Sub

        ''' <summary>
        ''' Returns True when the code stored for the combo's selected entry equals the care-state
        ''' code of any record the user has for the service month. It returns False when the user
        ''' has no records or none match.
        ''' </summary>
        Private Function IsCareState(ByVal serviceMonth As String, ByVal user As User, combo As CustomControl.CustomComboBox) As Boolean
            Dim userCSL As IList = user.GetUserCareStates(serviceMonth)
            For Each sub_usCS As Business.Ledger.MUser.TO.UserCareState In userCSL
                ' This reads SubItems at SelectedIndex directly, so callers run it only after the
                ' combo's required check has passed.
                If CType(combo.SubItems(combo.SelectedIndex), String).Equals(sub_usCS.GetCareStateCode) Then
                    Return True
                End If
            Next

            Return False
        End Function

#End Region

#Region "保存処理"

        ''' <summary>
        ''' 保存処理前処理
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub DoPreservationPreprocessing()
            ' Validates the form, writes it into `currentBasicInfo` and `style`, runs the detail
            ' and limit checks, and saves only if none of them stops the flow. A check that raises
            ' InvalidDataException jumps to the Catch, which shows the message and focuses the
            ' reported control without saving. Answering No to a confirmation dialog exits without
            ' saving.
            Try
                'データを単一チェックする
                '時点と要介護状態 - コンボボックス必須チェック
                UIDataValidator.CheckRequire(icmb_Yokaigodo)
                '限度額適用期間from 開始 必須チェック
                UIDataValidator.CheckRequire(idt_GendoKikanFrom)
                '限度額適用期間from 終了 必須チェック
                UIDataValidator.CheckRequire(idt_GendoKikanTo)

                ' The required checks above run first, so the selected index read by `IsCareState`
                ' has been checked before use.
                Dim serviceMonth As String = currentBasicInfo.GetServiceMonth()
                If IsCareState(serviceMonth, currentBasicInfo.GetUser(), icmb_Yokaigodo) = False Then
                    ' A mismatch is only a warning: answering No leaves without saving, and any
                    ' other answer continues the save.
                    If MessageBoxViewer.ShowDialog(New InvalidDataException("QKC034").GetCode()) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                End If
                '限度額適用期間from 開始 未来日付をチェックする
                BenefitDataValidator.CheckFutureDaysStart(idt_GendoKikanFrom, currentBasicInfo.GetServiceMonth)
                '限度額適用期間from 終了 未来日付をチェックする
                BenefitDataValidator.CheckFutureDaysEnd(idt_GendoKikanTo, currentBasicInfo.GetServiceMonth)

                '限度額適用期間from 開始日≦限度額適用期間from 終了 を入力チェックする
                UIDataValidator.CheckRange(idt_GendoKikanFrom, idt_GendoKikanTo, {"限度額適用期間（終了）", "限度額適用期間（開始）"})


                ' Which care-manager fields are required depends on the offer service and, for the
                ' two single-type services, on the creation type. Only "1" and "3" are checked.
                ' Any other creation type, or an offer service not named in a Case, requires
                ' neither.
                Dim screen_CreateTypeCode As String = currentBasicInfo.GetCreationType()
                Dim service_Rslt As BenefitOfferService.BenefitService = offerService.GetOffer()

                '必須チェック　計画作成区分
                Select Case service_Rslt
                    '事業者　両方
                    Case BenefitOfferService.BenefitService.Both
                        ' For Both, a care manager is required.
                        UIDataValidator.CheckRequire(icmb_CareManager)

                    '事業者　居宅、訪問看護
                    Case BenefitOfferService.BenefitService.OffServiceCenter,
                         BenefitOfferService.BenefitService.VisitingNurseStation

                        ' With creation type "1" a care manager is required. With "3" the
                        ' consignment office and its care manager are validated together instead.
                        If screen_CreateTypeCode = "1" Then
                            UIDataValidator.CheckRequire(icmb_CareManager)
                        ElseIf screen_CreateTypeCode = "3" Then
                            '委託事業所-必須チェック かつ 委託担当者-必須チェック
                            BenefitDataValidator.CheckRequireCareManager(icmb_ConsignmentOffice,
                                                                         icmb_ConsignmentCareManager)
                        End If
                End Select

                '事業所情報を設定する
                '画面上の項目を取得し、取得した値を事業所情報（TO）にセットする
                Dim w_info_Kbn_Code As String = CType(icmb_InfoKbn.SubItems(icmb_InfoKbn.SelectedIndex), String)
                ' Both dates are converted back from Japanese month form, and the care-state code
                ' is read from SubItems. The code is stored with the period as one unit through
                ' `SetCareStateCode`.
                Dim w_strt_StartMonth As String = ToDominicalMonth(idt_GendoKikanFrom.JapaneseDate)
                Dim w_strt_EndMonth As String = ToDominicalMonth(idt_GendoKikanTo.JapaneseDate)
                Dim w_yokaigodo_codeStr As String = CType(icmb_Yokaigodo.SubItems(icmb_Yokaigodo.SelectedIndex), String)

                '給付管基本情報（TO）
                'base_Info 作成区分-->設定情報 -->
                currentBasicInfo.SetMakingDivisionCode(w_info_Kbn_Code)
                'base_Info 時点　from　to　設定情報-->
                currentBasicInfo.SetCareStateCode(w_strt_StartMonth, w_strt_EndMonth, w_yokaigodo_codeStr)


                ' Writes the care-manager and consignment fields by the same offer and
                ' creation-type split as the required checks. Each branch sets all three fields,
                ' so values from an earlier save do not survive a change of branch.
                Select Case offerService.GetOffer
                    Case BenefitOfferService.BenefitService.Both
                        ' Both always takes the selected care manager and clears the consignment
                        ' fields.
                        Dim careMN As CareManager = icmb_CareManager.SubItems(icmb_CareManager.SelectedIndex)
                        currentBasicInfo.SetChargeCareManagerNumber(careMN.GetCareManagerNo())
                        currentBasicInfo.SetConsignmentOfficeNo(String.Empty)
                        currentBasicInfo.SetConsignmentChargeCareManagerNumber(String.Empty)

                    Case BenefitOfferService.BenefitService.OffServiceCenter,
                         BenefitOfferService.BenefitService.VisitingNurseStation
                        If screen_CreateTypeCode = "1" Then
                            Dim careMN As CareManager = icmb_CareManager.SubItems(icmb_CareManager.SelectedIndex)
                            currentBasicInfo.SetChargeCareManagerNumber(careMN.GetCareManagerNo())
                            currentBasicInfo.SetConsignmentOfficeNo(String.Empty)
                            currentBasicInfo.SetConsignmentChargeCareManagerNumber(String.Empty)

                        ElseIf screen_CreateTypeCode = "3" Then

                            ' With creation type "3", index 0 is the blank entry added in
                            ' `SetDataToControls`, so SelectedIndex < 1 covers both no selection
                            ' and the blank entry, and the number is stored as empty.
                            If icmb_CareManager.SelectedIndex < 1 Then
                                currentBasicInfo.SetChargeCareManagerNumber(String.Empty)
                            Else
                                Dim careMN As CareManager = icmb_CareManager.SubItems(icmb_CareManager.SelectedIndex)
                                currentBasicInfo.SetChargeCareManagerNumber(careMN.GetCareManagerNo())
                            End If

                            ' No consignment office, or the blank index-0 entry, clears both
                            ' consignment fields.
                            If icmb_ConsignmentOffice.SelectedIndex < 1 Then
                                currentBasicInfo.SetConsignmentOfficeNo(String.Empty)
                                currentBasicInfo.SetConsignmentChargeCareManagerNumber(String.Empty)
                            Else
                                ' The consignment office number is read from the selected
                                ' CareManager's `GetCommitmentOfficeNo`, not from the office
                                ' combo's SubItem.
                                Dim careMN As CareManager = icmb_ConsignmentCareManager.SubItems(icmb_ConsignmentCareManager.SelectedIndex)

                                currentBasicInfo.SetConsignmentOfficeNo(careMN.GetCommitmentOfficeNo())
                                currentBasicInfo.SetConsignmentChargeCareManagerNumber(careMN.GetCareManagerNo())
                            End If
                        End If

                    Case Else
                        ' An offer service outside the named cases clears all three fields.
                        currentBasicInfo.SetChargeCareManagerNumber(String.Empty)
                        currentBasicInfo.SetConsignmentOfficeNo(String.Empty)
                        currentBasicInfo.SetConsignmentChargeCareManagerNumber(String.Empty)
                End Select

                '給付（TO) <-  基本情報(TO)
                style.SetBasicInfo(currentBasicInfo)

                Dim terminalInfo As BenefitTerminalInfo
                terminalInfo = style.GetTerminalInfo()

                ' The pay limit is parsed back from the displayed text of `ied_SikyuuGendo` with
                ' CLng.
                terminalInfo.SetAmountSuppliedLimit(CLng(ied_SikyuuGendo.Text))

                '給付（TO) <-  端末情報(TO)
                style.SetTerminalInfo(terminalInfo)

                '本体情報を設定する
                '1.0内部項目チェック

                '明細の存在チェック
                BenefitDataValidator.CheckExistenceDetail(style.GetDetailInfoList())

                '空行入力チェック
                '　　 明細最大行数を超えてないかをチェックする
                BenefitDataValidator.CheckMaxRowsDetail(style.GetDetailInfoList())

                '　　 ブランクチェックを行う。
                BenefitDataValidator.CheckZeroBlendDetail(style.GetDetailInfoList())

                '　　 重複キーチェックを行う。
                BenefitDataValidator.CheckRepetitionKeyDetail(style.GetDetailInfoList())

                ' When the care state equals `UserOfEnterpriseCode`, two checks run. The first can
                ' only stop the save by raising. The second returns True when the limit is
                ' exceeded, and then QKC054 asks whether to continue. Other care states run the
                ' two non-interactive limit checks instead.
                If currentBasicInfo.GetCareStateCode = UserOfEnterpriseCode Then
                    BenefitDataValidator.CheckSupport2AmountSuppliedLimitOrver(terminalInfo, currentBasicInfo)
                    If BenefitDataValidator.CheckDivisionAmountSuppliedLimitOrver(currentBasicInfo, terminalInfo) Then
                        '「月間限度額オーバーの場合、保存して良いかを一般メッセージを出し、ユーザの操作を受付る。
                        Dim msgBoxRet As DialogResult = MessageBoxViewer.ShowDialog("QKC054")
                        ' "No" abandons the save with the data already copied into `style`. Any
                        ' other answer falls through to `DoPreservation`.
                        If msgBoxRet = Windows.Forms.DialogResult.No Then
                            'ユーザが"いいえ"を押下するの場合、保存処理前処理を抜ける。 
                            Exit Sub
                        End If
                    End If
                Else
                    ' The overall limit is checked against the terminal info first, then the
                    ' per-kind limits against the detail list.
                    BenefitDataValidator.CheckAmountSuppliedLimitOrver(terminalInfo)

                    BenefitDataValidator.CheckKindAmountSuppliedLimitOrver(currentBasicInfo, style.GetDetailInfoList)
                End If

                '保存処理
                DoPreservation()

            Catch ime As InvalidDataException
                'メッセージエリアに処理エラーメッセージを表示する
                MessageBoxViewer.ShowDialog(ime.GetCode, ime.GetParams)

                'フォーカスを移す
                If Not ime.GetControl Is Nothing Then
                    ' Focus moves only when the exception carries a control. Exceptions of any
                    ' other type are not caught here.
                    ime.GetControl.Focus()
                End If
            End Try
        End Sub


        ''' <summary>
        ''' 保存処理
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub DoPreservation()
            ' Saves `style`, notifies observers, runs the controller's
            ' `DeleteUnnecessaryClaimYears`, closes reference mode, clears
            ' `BenefitUserListControl.closeFlg` and disposes the form. Dispose comes last because
            ' the earlier steps still use this form's fields.
            style.SaveStyle()
            ' Observers are notified only after `SaveStyle` has returned. If the save throws,
            ' nothing after it runs and the form stays open.
            benefitObservable.NotifyDone()
            Dim controller As New Controller.Benefit.BenefitController
            controller.DeleteUnnecessaryClaimYears()
            ReferenceModeClose()
            BenefitUserListControl.closeFlg = False
            Me.Dispose()
        End Sub


        ''' <summary>
        ''' Leaves the form by the same steps as `DoPreservation` but without `SaveStyle`, so values
        ''' written into `style` or `currentBasicInfo` during editing are not persisted here.
        ''' </summary>
        Private Sub DoReturn()
            benefitObservable.NotifyDone()
            Dim controller As New Controller.Benefit.BenefitController
            controller.DeleteUnnecessaryClaimYears()
            ' `closeFlg` is cleared on this path too, and `Me.Dispose` ends the form, so nothing
            ' may use it after this call.
            ReferenceModeClose()
            BenefitUserListControl.closeFlg = False
            Me.Dispose()
        End Sub

#End Region


    End Class
End Namespace
