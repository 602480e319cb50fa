' Sets which controls of the invoice-seven user list screen can be used, and fills or colours some
' of them. Modes 0, 1 and 2 give the initial, editable and display states. In mode 1 the branch
' follows offerService.GetOffer(), which also picks the home-nursing code list and decides whether
' Input may be enabled. Some office-group branches go straight on to
' SetControlToUserSearchGroup(1), and that method reads the home-nursing selection, so office data
' and state come first. The button methods read spreadsheet Enabled, the active row and
' btn_SetUser, so they belong after the list and search-group calls.
Imports Solratra.Zalvaria.Jigyosyo.Util.StringUtil
Imports Solratra.Zalvaria.Jigyosyo.Util.DateUtil
Imports Solratra.Zalvaria.Jigyosyo.Application.Common.UI
Imports Solratra.Zalvaria.Jigyosyo.DB.Common
Imports Solratra.Zalvaria.Jigyosyo.Util
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO


Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit

    Partial Public Class InvoiceSevenUserListControl
        Inherits System.Windows.Forms.UserControl
        Implements IMenuClosingHandler

#Region "内部メソッド （画面制御）"
        '*******************************************************************************
        ' 機能: 事業所検索グループのコントロールの状態を設定
        '
        ' 引数: mode = 設定する状態
        ' 　　　　　　　　0:初期値
        ' 　　　　　　　　1:編集可
        ' 　　　　　　　　2:表示

        ' 戻り値: なし
        '*******************************************************************************
        Private Sub SetControlToOfficeSearchGroup(ByVal mode As Short)

            ' Mode 2 passes state code 3 for all three combos and disables btn_SetOffice whatever
            ' the offer is. A mode other than 0, 1 or 2 leaves every control as it was.
            Dim toMonth As String

            toMonth = ToDominicalMonth(idt_ServiceMonth.Text)

            Select Case mode
                ' In the initial state all three combos get state code 0, and office search is
                ' off.
                Case 0
                    '表示のみ
                    '在宅高齢者加算
                    SetControlToComboBox(icmb_HomeNursingSupportExpense, 0)
                    '特定地域加算の情報
                    SetControlToComboBox(icmb_SpecialRegionValue, 0)
                    '少規模事業所加算の情報
                    SetControlToComboBox(icmb_SyokiboOfficeType, 0)
                    btn_SetOffice.Enabled = False
                    Exit Select
                ' Mode 1 branches fall into two groups. Where btn_SetOffice is disabled, the user
                ' search group is refreshed at once with SetControlToUserSearchGroup(1). Where it
                ' stays enabled (Yobou_Inkan_KasanHigher, Kaigo_Inkan_KasanLess,
                ' Kaigo_Tokutei_Kyotakukaigo and Kaigo_Tokutei_TaseiKanou), the user group is not
                ' refreshed here. Those four are exactly the offers whose user-group branch reads
                ' icmb_HomeNursingSupportExpense.SelectedIndex. An offer with no Case changes
                ' nothing.
                Case 1
                    '業務区分で１つ前に明細書７を選択している場合

                    Select Case offerService.GetOffer()
                        Case InvoiceSevenOfferService.InvoiceSevenService.MEISAISYO7_Yobou_Inkan_KasanLess
                            '介護予防_居宅介護、介護予防_認知症対応型

                            '在宅高齢者
                            SetControlToComboBox(icmb_HomeNursingSupportExpense, 3)
                            '特定地域加算の情報
                            SetControlToComboBox(icmb_SpecialRegionValue, 1)
                            '少規模事業所加算の情報
                            SetControlToComboBox(icmb_SyokiboOfficeType, 0)
                            ' The value from GetSpecialRegionCodeName, for the offer's service
                            ' kind code and service month, is used directly as a position in the
                            ' items that SetDataToOfficeSearchGroup loads from GetAddition.
                            icmb_SpecialRegionValue.SelectedIndex = InvoiceSevenUserListControl.SpecialRegionInfo.GetSpecialRegionCodeName(offerService.GetServiceKindCode, offerService.GetServiceMonth)
                            btn_SetOffice.Enabled = False
                            ' Office search stays off for this offer, so the user group is set at
                            ' once. Its Yobou_Inkan_KasanLess branch does not read the
                            ' home-nursing selection.
                            SetControlToUserSearchGroup(1)

                        Case InvoiceSevenOfferService.InvoiceSevenService.MEISAISYO7_Yobou_Inkan_KasanHigher
                            '介護予防_居宅介護、介護予防_認知症対応型

                            '在宅高齢者加算の情報
                            SetHomeNursingSupportExpense(icmb_HomeNursingSupportExpense, True, False)
                            '特定地域加算の情報
                            SetControlToComboBox(icmb_SpecialRegionValue, 1)
                            '少規模事業所加算の情報
                            SetControlToComboBox(icmb_SyokiboOfficeType, 0)
                            icmb_SpecialRegionValue.SelectedIndex = InvoiceSevenUserListControl.SpecialRegionInfo.GetSpecialRegionCodeName(offerService.GetServiceKindCode, offerService.GetServiceMonth)
                            btn_SetOffice.Enabled = True

                        ' This branch and the Kaigo_Teiinkaigo_Nouryoku, Yobou_Tenkimunohukkun and
                        ' Yobou_Tenkitanki branches do the same thing. All three combos get code
                        ' 3, office search is disabled and the user group is refreshed at once.
                        Case InvoiceSevenOfferService.InvoiceSevenService.MEISAISYO7_Yobou_Teiinka_Nouryoku
                            '介護予防_認知症対応施設

                            '在宅高齢者加算
                            SetControlToComboBox(icmb_HomeNursingSupportExpense, 3)
                            '特定地域加算の情報
                            SetControlToComboBox(icmb_SpecialRegionValue, 3)

                            btn_SetOffice.Enabled = False
                            ' The user group is refreshed before icmb_SyokiboOfficeType gets its
                            ' state. No user-group branch reads that combo, so this order does not
                            ' change the result.
                            SetControlToUserSearchGroup(1)


                            '少規模事業所加算の情報
                            SetControlToComboBox(icmb_SyokiboOfficeType, 3)


                        ' Kaigo_Inkan_KasanLess and Kaigo_Tokutei_Kyotakukaigo are handled
                        ' identically. Both the special-region and little-office combos get code 1
                        ' and are then positioned from the lookup helpers, and office search stays
                        ' enabled.
                        Case InvoiceSevenOfferService.InvoiceSevenService.MEISAISYO7_Kaigo_Inkan_KasanLess

                            '在宅高齢者加算の情報
                            SetHomeNursingSupportExpense(icmb_HomeNursingSupportExpense, False, False)
                            '特定地域加算の情報
                            SetControlToComboBox(icmb_SpecialRegionValue, 1)
                            '少規模事業所加算の情報
                            SetControlToComboBox(icmb_SyokiboOfficeType, 1)
                            icmb_SpecialRegionValue.SelectedIndex = InvoiceSevenUserListControl.SpecialRegionInfo.GetSpecialRegionCodeName(offerService.GetServiceKindCode, offerService.GetServiceMonth)

                            btn_SetOffice.Enabled = True
                            ' GetLittleOfficeCodeName, called with the same service kind code and
                            ' month, gives the position in the little-office combo, whose items
                            ' also come from GetAddition.
                            icmb_SyokiboOfficeType.SelectedIndex = InvoiceSevenUserListControl.LittleOfficeInfo.GetLittleOfficeCodeName(offerService.GetServiceKindCode, offerService.GetServiceMonth)

                        Case InvoiceSevenOfferService.InvoiceSevenService.MEISAISYO7_Kaigo_Teiinkaigo_Nouryoku
                            '介護_認知症対応施設

                            '在宅高齢者加算
                            SetControlToComboBox(icmb_HomeNursingSupportExpense, 3)
                            '特定地域加算の情報
                            SetControlToComboBox(icmb_SpecialRegionValue, 3)
                            btn_SetOffice.Enabled = False
                            SetControlToUserSearchGroup(1)


                            '少規模事業所加算の情報
                            SetControlToComboBox(icmb_SyokiboOfficeType, 3)


                        Case InvoiceSevenOfferService.InvoiceSevenService.MEISAISYO7_Kaigo_Tokutei_Kyotakukaigo

                            '在宅高齢者加算の情報
                            SetHomeNursingSupportExpense(icmb_HomeNursingSupportExpense, False, False)

                            '特定地域加算の情報
                            SetControlToComboBox(icmb_SpecialRegionValue, 1)
                            '少規模事業所加算の情報
                            SetControlToComboBox(icmb_SyokiboOfficeType, 1)

                            icmb_SpecialRegionValue.SelectedIndex = InvoiceSevenUserListControl.SpecialRegionInfo.GetSpecialRegionCodeName(offerService.GetServiceKindCode, offerService.GetServiceMonth)

                            btn_SetOffice.Enabled = True

                            icmb_SyokiboOfficeType.SelectedIndex = InvoiceSevenUserListControl.LittleOfficeInfo.GetLittleOfficeCodeName(offerService.GetServiceKindCode, offerService.GetServiceMonth)


                        ' This offer is handled the same as Yobou_Teiinka_Nouryoku above.
                        Case InvoiceSevenOfferService.InvoiceSevenService.MEISAISYO7_Yobou_Tenkimunohukkun

                            '在宅高齢者加算
                            SetControlToComboBox(icmb_HomeNursingSupportExpense, 3)
                            '特定地域加算の情報
                            SetControlToComboBox(icmb_SpecialRegionValue, 3)
                            btn_SetOffice.Enabled = False
                            SetControlToUserSearchGroup(1)


                            '少規模事業所加算の情報
                            SetControlToComboBox(icmb_SyokiboOfficeType, 3)
                            Exit Select
                        ' This branch matches Kaigo_Inkan_KasanLess except that
                        ' SetHomeNursingSupportExpense gets False, True. The home-nursing list for
                        ' this offer comes from GetHomeNursingSupportExpense3, and its user-group
                        ' branch accepts positions 3, 4 and 5 from that list.
                        Case InvoiceSevenOfferService.InvoiceSevenService.MEISAISYO7_Kaigo_Tokutei_TaseiKanou
                            '介護_特定施設入居者生活介護

                            '在宅高齢者加算の情報
                            SetHomeNursingSupportExpense(icmb_HomeNursingSupportExpense, False, True)

                            '特定地域加算の情報
                            SetControlToComboBox(icmb_SpecialRegionValue, 1)

                            '少規模事業所加算の情報
                            SetControlToComboBox(icmb_SyokiboOfficeType, 1)

                            icmb_SpecialRegionValue.SelectedIndex = InvoiceSevenUserListControl.SpecialRegionInfo.GetSpecialRegionCodeName(offerService.GetServiceKindCode, offerService.GetServiceMonth)

                            btn_SetOffice.Enabled = True
                            icmb_SyokiboOfficeType.SelectedIndex = InvoiceSevenUserListControl.LittleOfficeInfo.GetLittleOfficeCodeName(offerService.GetServiceKindCode, offerService.GetServiceMonth)

                        ' This offer is handled the same as Yobou_Tenkimunohukkun above.
                        Case InvoiceSevenOfferService.InvoiceSevenService.MEISAISYO7_Yobou_Tenkitanki

                            '在宅高齢者加算
                            SetControlToComboBox(icmb_HomeNursingSupportExpense, 3)
                            '特定地域加算の情報
                            SetControlToComboBox(icmb_SpecialRegionValue, 3)
                            btn_SetOffice.Enabled = False
                            SetControlToUserSearchGroup(1)


                            '少規模事業所加算の情報
                            SetControlToComboBox(icmb_SyokiboOfficeType, 3)
                            Exit Select
                    End Select

                ' In display mode every combo gets code 3 and office search is disabled,
                ' regardless of the offer.
                Case 2

                    '在宅高齢者加算の情報
                    SetControlToComboBox(icmb_HomeNursingSupportExpense, 3)
                    '特定地域加算の情報
                    SetControlToComboBox(icmb_SpecialRegionValue, 3)

                    btn_SetOffice.Enabled = False


                    '少規模事業所加算の情報
                    SetControlToComboBox(icmb_SyokiboOfficeType, 3)

            End Select
        End Sub
        '*******************************************************************************
        ' 機能: 利用者検索グループのコントロールの状態を設定
        '
        ' 引数: mode = 設定する状態
        ' 　　　　　　　　0:初期値
        ' 　　　　　　　　1:編集可
        ' 　　　　　　　　2:表示

        ' 戻り値: なし
        '*******************************************************************************
        Private Sub SetControlToUserSearchGroup(ByVal mode As Short)

            ' Combo states are applied with the four SelectedIndexChanged handlers detached, so
            ' index or state changes made here do not run them. The handlers are attached again
            ' after the Select, whatever mode or offer was given.
            Dim toMonth As String

            RemoveHandler icmb_ManagementStandard.SelectedIndexChanged, AddressOf icmb_ManagementStandard_SelectedIndexChanged
            RemoveHandler icmb_FirstTime.SelectedIndexChanged, AddressOf icmb_FirstTime_SelectedIndexChanged
            RemoveHandler icmb_EachKind.SelectedIndexChanged, AddressOf icmb_EachKind_SelectedIndexChanged
            RemoveHandler icmb_TaiinKasan.SelectedIndexChanged, AddressOf icmb_TaiinKasan_SelectedIndexChanged

            toMonth = ToDominicalMonth(idt_ServiceMonth.Text)

            Select Case mode
                ' In the initial state all twelve combos get state code 0 and user search is
                ' disabled.
                Case 0
                    '表示のみ
                    '管理区分
                    SetControlToComboBox(icmb_ManagementStandard, 0)
                    '初回時期
                    SetControlToComboBox(icmb_FirstTime, 0)
                    '通院集中
                    SetControlToComboBox(icmb_Concentration, 0)
                    '種類別
                    SetControlToComboBox(icmb_EachKind, 0)
                    'Ｉ_療養通所指導
                    SetControlToComboBox(icmb_ILyouKasan, 0)
                    '対応対応
                    SetControlToComboBox(icmb_TaiinKasan, 0)
                    '認知症専門ケア
                    SetControlToComboBox(icmb_NintiKasan, 0)
                    '高齢者痍死度
                    SetControlToComboBox(icmb_KoreishaKasan, 0)
                    '少規模多機能型居宅介護事業所の加算
                    SetControlToComboBox(icmb_Shyokibo, 0)
                    '中山間地域等連携加算
                    SetControlToComboBox(icmb_Nakayama, 0)
                    '在宅復帰・在宅療養支援機能加算の情報
                    SetControlToComboBox(icmb_Zaitaku, 0)
                    '複数事業所
                    SetControlToComboBox(icmb_Fukugo, 0)

                    '事業所検索
                    btn_SetUser.Enabled = False

                ' Every branch below enables btn_SetUser, which makes SetControlToCommitBtn keep
                ' Commit disabled. The Yobou_Inkan_KasanLess, Yobou_Inkan_KasanHigher and
                ' Yobou_Teiinka_Nouryoku branches set only six combos. They leave ILyouKasan,
                ' TaiinKasan, NintiKasan, KoreishaKasan, Shyokibo and Nakayama in whatever state
                ' they already had. An offer with no Case changes no combo but still ends with the
                ' handlers attached again.
                Case 1
                    '業務区分で１つ前に明細書７を選択している場合

                    Select Case offerService.GetOffer()
                        ' Management standard and kind-by-type open with code 1 and the others
                        ' with 3. There is no test on the home-nursing selection here.
                        Case InvoiceSevenOfferService.InvoiceSevenService.MEISAISYO7_Yobou_Inkan_KasanLess
                            '介護予防_居宅介護、介護予防_認知症対応型

                            '管理区分
                            SetControlToComboBox(icmb_ManagementStandard, 1)
                            '初回時期
                            SetControlToComboBox(icmb_FirstTime, 3)
                            '通院集中
                            SetControlToComboBox(icmb_Concentration, 3)
                            '種類別
                            SetControlToComboBox(icmb_EachKind, 1)
                            '在宅復帰・在宅療養支援機能加算の情報
                            SetControlToComboBox(icmb_Zaitaku, 3)
                            '複数事業所
                            SetControlToComboBox(icmb_Fukugo, 3)
                            '事業所検索
                            btn_SetUser.Enabled = True

                        Case InvoiceSevenOfferService.InvoiceSevenService.MEISAISYO7_Yobou_Inkan_KasanHigher
                            '介護予防_居宅介護、介護予防_認知症対応型

                            '管理区分
                            If icmb_HomeNursingSupportExpense.SelectedIndex = 3 Then
                                SetControlToComboBox(icmb_ManagementStandard, 3)
                                '初回時期
                                SetControlToComboBox(icmb_FirstTime, 1)

                                '通院集中
                                SetControlToComboBox(icmb_Concentration, 3)
                            Else
                                SetControlToComboBox(icmb_ManagementStandard, 1)
                                '初回時期
                                SetControlToComboBox(icmb_FirstTime, 1)
                                '通院集中
                                SetControlToComboBox(icmb_Concentration, 1)
                            End If

                            '種類別
                            SetControlToComboBox(icmb_EachKind, 3)
                            '在宅復帰・在宅療養支援機能加算の情報
                            SetControlToComboBox(icmb_Zaitaku, 3)
                            '複数事業所
                            SetControlToComboBox(icmb_Fukugo, 3)
                            '事業所検索
                            btn_SetUser.Enabled = True

                        ' This branch sets the same six combos as the two branches above, but only
                        ' first time opens (code 1); the rest get 3.
                        Case InvoiceSevenOfferService.InvoiceSevenService.MEISAISYO7_Yobou_Teiinka_Nouryoku
                            '介護予防_認知症対応施設

                            '管理区分
                            SetControlToComboBox(icmb_ManagementStandard, 3)
                            '初回時期
                            SetControlToComboBox(icmb_FirstTime, 1)

                            '通院集中
                            SetControlToComboBox(icmb_Concentration, 3)
                            '種類別
                            SetControlToComboBox(icmb_EachKind, 3)

                            '在宅復帰・在宅療養支援機能加算の情報
                            SetControlToComboBox(icmb_Zaitaku, 3)
                            '複数事業所
                            SetControlToComboBox(icmb_Fukugo, 3)
                            '事業所検索
                            btn_SetUser.Enabled = True

                        ' Everything here is locked to code 3 except FirstTime and Shyokibo, which
                        ' open with code 1. Yobou_Tenkimunohukkun and Yobou_Tenkitanki below set
                        ' the same codes.
                        Case InvoiceSevenOfferService.InvoiceSevenService.MEISAISYO7_Kaigo_Teiinkaigo_Nouryoku
                            '介護_認知症対応施設

                            '管理区分
                            SetControlToComboBox(icmb_ManagementStandard, 3)
                            '初回時期
                            SetControlToComboBox(icmb_FirstTime, 1)

                            '通院集中
                            SetControlToComboBox(icmb_Concentration, 3)
                            '種類別
                            SetControlToComboBox(icmb_EachKind, 3)

                            SetControlToComboBox(icmb_ILyouKasan, 3)

                            SetControlToComboBox(icmb_TaiinKasan, 3)
                            SetControlToComboBox(icmb_NintiKasan, 3)
                            SetControlToComboBox(icmb_KoreishaKasan, 3)

                            '少規模多機能型居宅介護事業所の加算
                            SetControlToComboBox(icmb_Shyokibo, 1)

                            '中山間地域等連携加算
                            SetControlToComboBox(icmb_Nakayama, 3)

                            '在宅復帰・在宅療養支援機能加算の情報
                            SetControlToComboBox(icmb_Zaitaku, 3)

                            '複数事業所
                            SetControlToComboBox(icmb_Fukugo, 3)

                            '事業所検索
                            btn_SetUser.Enabled = True

                        Case InvoiceSevenOfferService.InvoiceSevenService.MEISAISYO7_Kaigo_Inkan_KasanLess

                            ' For this offer the home-nursing list comes from
                            ' GetHomeNursingSupportExpense2, and positions 3 and 4 both lock
                            ' management standard and concentration to code 3. For example,
                            ' SelectedIndex 4 gives codes 3, 1, 3 for management standard, first
                            ' time and concentration. SelectedIndex 1 gives 1, 1, 1.
                            If icmb_HomeNursingSupportExpense.SelectedIndex = 3 Or icmb_HomeNursingSupportExpense.SelectedIndex = 4 Then
                                SetControlToComboBox(icmb_ManagementStandard, 3)
                                '初回時期
                                SetControlToComboBox(icmb_FirstTime, 1)

                                '通院集中
                                SetControlToComboBox(icmb_Concentration, 3)

                            Else
                                SetControlToComboBox(icmb_ManagementStandard, 1)
                                '初回時期
                                SetControlToComboBox(icmb_FirstTime, 1)

                                '通院集中
                                SetControlToComboBox(icmb_Concentration, 1)

                            End If

                            '種類別
                            SetControlToComboBox(icmb_EachKind, 3)

                            btn_SetUser.Enabled = True

                            ' The six addition combos open with code 1 here, while Zaitaku and
                            ' Fukugo stay at 3. The Kaigo_Tokutei_Kyotakukaigo branch differs only
                            ' in opening Zaitaku and Fukugo too.
                            SetControlToComboBox(icmb_ILyouKasan, 1)

                            SetControlToComboBox(icmb_TaiinKasan, 1)
                            SetControlToComboBox(icmb_NintiKasan, 1)
                            SetControlToComboBox(icmb_KoreishaKasan, 1)

                            '少規模多機能型居宅介護事業所の加算
                            SetControlToComboBox(icmb_Shyokibo, 1)

                            '中山間地域等連携加算
                            SetControlToComboBox(icmb_Nakayama, 1)

                            '在宅復帰・在宅療養支援機能加算の情報
                            SetControlToComboBox(icmb_Zaitaku, 3)

                            '複数事業所
                            SetControlToComboBox(icmb_Fukugo, 3)

                        ' This branch uses the same combo codes as Kaigo_Teiinkaigo_Nouryoku.
                        Case InvoiceSevenOfferService.InvoiceSevenService.MEISAISYO7_Yobou_Tenkimunohukkun

                            '管理区分
                            SetControlToComboBox(icmb_ManagementStandard, 3)
                            '初回時期
                            SetControlToComboBox(icmb_FirstTime, 1)

                            '通院集中
                            SetControlToComboBox(icmb_Concentration, 3)
                            '種類別
                            SetControlToComboBox(icmb_EachKind, 3)

                            SetControlToComboBox(icmb_ILyouKasan, 3)

                            SetControlToComboBox(icmb_TaiinKasan, 3)
                            SetControlToComboBox(icmb_NintiKasan, 3)
                            SetControlToComboBox(icmb_KoreishaKasan, 3)

                            '少規模多機能型居宅介護事業所の加算
                            SetControlToComboBox(icmb_Shyokibo, 1)

                            '中山間地域等連携加算
                            SetControlToComboBox(icmb_Nakayama, 3)

                            '在宅復帰・在宅療養支援機能加算の情報
                            SetControlToComboBox(icmb_Zaitaku, 3)

                            '複数事業所
                            SetControlToComboBox(icmb_Fukugo, 3)

                            '事業所検索
                            btn_SetUser.Enabled = True

                        Case InvoiceSevenOfferService.InvoiceSevenService.MEISAISYO7_Kaigo_Tokutei_Kyotakukaigo

                            ' This uses the same 3-or-4 rule as Kaigo_Inkan_KasanLess, on the same
                            ' GetHomeNursingSupportExpense2 list.
                            If icmb_HomeNursingSupportExpense.SelectedIndex = 3 Or icmb_HomeNursingSupportExpense.SelectedIndex = 4 Then
                                SetControlToComboBox(icmb_ManagementStandard, 3)
                                '初回時期
                                SetControlToComboBox(icmb_FirstTime, 1)

                                '通院集中
                                SetControlToComboBox(icmb_Concentration, 3)

                            Else
                                SetControlToComboBox(icmb_ManagementStandard, 1)
                                '初回時期
                                SetControlToComboBox(icmb_FirstTime, 1)

                                '通院集中
                                SetControlToComboBox(icmb_Concentration, 1)

                            End If


                            '種類別
                            SetControlToComboBox(icmb_EachKind, 3)

                            SetControlToComboBox(icmb_ILyouKasan, 1)

                            SetControlToComboBox(icmb_TaiinKasan, 1)
                            SetControlToComboBox(icmb_NintiKasan, 1)
                            SetControlToComboBox(icmb_KoreishaKasan, 1)

                            '少規模多機能型居宅介護事業所の加算
                            SetControlToComboBox(icmb_Shyokibo, 1)

                            '中山間地域等連携加算
                            SetControlToComboBox(icmb_Nakayama, 1)

                            '在宅復帰・在宅療養支援機能加算の情報
                            SetControlToComboBox(icmb_Zaitaku, 1)

                            '複数事業所
                            SetControlToComboBox(icmb_Fukugo, 1)

                            '事業所検索
                            btn_SetUser.Enabled = True

                        ' This branch uses the same combo codes as Kaigo_Teiinkaigo_Nouryoku and
                        ' Yobou_Tenkimunohukkun.
                        Case InvoiceSevenOfferService.InvoiceSevenService.MEISAISYO7_Yobou_Tenkitanki

                            '管理区分
                            SetControlToComboBox(icmb_ManagementStandard, 3)
                            '初回時期
                            SetControlToComboBox(icmb_FirstTime, 1)

                            '通院集中
                            SetControlToComboBox(icmb_Concentration, 3)
                            '種類別
                            SetControlToComboBox(icmb_EachKind, 3)

                            SetControlToComboBox(icmb_ILyouKasan, 3)

                            SetControlToComboBox(icmb_TaiinKasan, 3)
                            SetControlToComboBox(icmb_NintiKasan, 3)
                            SetControlToComboBox(icmb_KoreishaKasan, 3)

                            '少規模多機能型居宅介護事業所の加算
                            SetControlToComboBox(icmb_Shyokibo, 1)

                            '中山間地域等連携加算
                            SetControlToComboBox(icmb_Nakayama, 3)

                            '在宅復帰・在宅療養支援機能加算の情報
                            SetControlToComboBox(icmb_Zaitaku, 3)

                            '複数事業所
                            SetControlToComboBox(icmb_Fukugo, 3)

                            '事業所検索
                            btn_SetUser.Enabled = True

                        ' For this offer the home-nursing list comes from
                        ' GetHomeNursingSupportExpense3, and positions 3, 4 and 5 lock management
                        ' standard and concentration to code 3. Compared with
                        ' Kaigo_Tokutei_Kyotakukaigo, NintiKasan and KoreishaKasan stay at 3 while
                        ' the other additions open with 1.
                        Case InvoiceSevenOfferService.InvoiceSevenService.MEISAISYO7_Kaigo_Tokutei_TaseiKanou
                            '介護_特定施設入居者生活介護

                            If icmb_HomeNursingSupportExpense.SelectedIndex = 3 Or icmb_HomeNursingSupportExpense.SelectedIndex = 4 Or icmb_HomeNursingSupportExpense.SelectedIndex = 5 Then
                                SetControlToComboBox(icmb_ManagementStandard, 3)
                                '初回時期
                                SetControlToComboBox(icmb_FirstTime, 1)

                                '通院集中
                                SetControlToComboBox(icmb_Concentration, 3)

                            Else
                                SetControlToComboBox(icmb_ManagementStandard, 1)
                                '初回時期
                                SetControlToComboBox(icmb_FirstTime, 1)

                                '通院集中
                                SetControlToComboBox(icmb_Concentration, 1)

                            End If

                            '種類別
                            SetControlToComboBox(icmb_EachKind, 3)

                            SetControlToComboBox(icmb_ILyouKasan, 1)
                            SetControlToComboBox(icmb_TaiinKasan, 1)
                            SetControlToComboBox(icmb_NintiKasan, 3)
                            SetControlToComboBox(icmb_KoreishaKasan, 3)

                            '少規模多機能型居宅介護事業所の加算
                            SetControlToComboBox(icmb_Shyokibo, 1)

                            '中山間地域等連携加算
                            SetControlToComboBox(icmb_Nakayama, 1)

                            '在宅復帰・在宅療養支援機能加算の情報
                            SetControlToComboBox(icmb_Zaitaku, 1)

                            '複数事業所
                            SetControlToComboBox(icmb_Fukugo, 1)

                            '事業所検索
                            btn_SetUser.Enabled = True
                    End Select


                ' In display mode all twelve combos get code 3 and user search is disabled, which
                ' lets SetControlToCommitBtn enable Commit when a row is selected.
                Case 2

                    '管理区分
                    SetControlToComboBox(icmb_ManagementStandard, 3)
                    '初回時期
                    SetControlToComboBox(icmb_FirstTime, 3)
                    '通院集中
                    SetControlToComboBox(icmb_Concentration, 3)
                    '種類別
                    SetControlToComboBox(icmb_EachKind, 3)

                    '事業所検索
                    btn_SetUser.Enabled = False

                    SetControlToComboBox(icmb_ILyouKasan, 3)
                    SetControlToComboBox(icmb_TaiinKasan, 3)
                    SetControlToComboBox(icmb_NintiKasan, 3)
                    SetControlToComboBox(icmb_KoreishaKasan, 3)

                    '少規模多機能型居宅介護事業所の加算
                    SetControlToComboBox(icmb_Shyokibo, 3)

                    '中山間地域等連携加算
                    SetControlToComboBox(icmb_Nakayama, 3)

                    '在宅復帰・在宅療養支援機能加算の情報
                    SetControlToComboBox(icmb_Zaitaku, 3)

                    '複数事業所
                    SetControlToComboBox(icmb_Fukugo, 3)


            End Select
            ' Each RemoveHandler above removes at most one subscription, and each AddHandler here
            ' adds one. A handler that was attached once, or not at all, before the call therefore
            ' ends up attached exactly once.
            AddHandler icmb_ManagementStandard.SelectedIndexChanged, AddressOf icmb_ManagementStandard_SelectedIndexChanged
            AddHandler icmb_FirstTime.SelectedIndexChanged, AddressOf icmb_FirstTime_SelectedIndexChanged
            AddHandler icmb_EachKind.SelectedIndexChanged, AddressOf icmb_EachKind_SelectedIndexChanged
            AddHandler icmb_TaiinKasan.SelectedIndexChanged, AddressOf icmb_TaiinKasan_SelectedIndexChanged
        End Sub
        '*******************************************************************************
        ' 機能: 明細書７作成済コントロールの状態を設定
        '
        ' 引数: mode = 設定する状態
        '                     0:初期値
        '                     1:編集可

        ' 戻り値: なし
        '*******************************************************************************
        Private Sub SetControlToBeforeInvoiceSevenList(ByVal mode As Short)

            ' Mode 0 disables the before-list and empties it, while mode 1 only enables it and
            ' keeps its rows. For any mode, the column colours and the count are refreshed
            ' afterwards. The parameterless SetForeColorToBeforeInvoiceSevenList reads
            ' spr_BeforeInvoiceSeven.Enabled, so it has to follow the Enabled change.
            With spr_BeforeInvoiceSeven_Sheet1.Models.Data
                Select Case mode
                    Case 0
                        '初期表示
                        spr_BeforeInvoiceSeven.Enabled = False
                        .RowCount = 0
                    Case 1
                        spr_BeforeInvoiceSeven.Enabled = True
                End Select
                SetForeColorToBeforeInvoiceSevenList()
                ' After mode 0 this reports a count of 0.
                SetDataToBeforeUserCount(.RowCount)
            End With
        End Sub
        '*******************************************************************************
        ' 機能: 作成結果コントロールの状態を設定
        '
        ' 引数: mode = 設定する状態
        '                     0:初期値
        '                     1:編集可

        ' 戻り値: なし
        '*******************************************************************************
        Private Sub SetControlToAfterInvoiceSevenList(ByVal mode As Short)
            ' This mirrors the before-list method without a colour refresh. After mode 0 the
            ' after-list count passed on is 0.
            With spr_AfterInvoiceSeven_Sheet1.Models.Data
                Select Case mode
                    Case 0
                        '初期表示
                        spr_AfterInvoiceSeven.Enabled = False
                        .RowCount = 0
                    Case 1
                        spr_AfterInvoiceSeven.Enabled = True
                End Select
                SetDataToAfterUserCount(.RowCount)
            End With
        End Sub
        '*******************************************************************************
        ' 機能: 入力ボタンコントロールの状態を設定
        '
        ' 引数: mode = 設定する状態
        '                     FALSE:使用不可
        '                     TRUE :作成済リストが選択されている　かつ
        '　　　　　　　　　　　　　　　　使用可能件数が１件以上である

        ' 戻り値: なし
        '*******************************************************************************
        Private Sub SetControlToInputBtn(ByVal mode As Boolean)
            ' Input needs the before-list enabled, a non-negative active row, at least one row,
            ' and an offer other than Yobou_Inkan_KasanLess. For example, an enabled list with 3
            ' rows, active row 1 and offer Kaigo_Inkan_KasanLess gives Enabled True. The same list
            ' under Yobou_Inkan_KasanLess gives False.
            Dim toMonth As String
            toMonth = ToDominicalMonth(idt_ServiceMonth.Text)
            If mode = False Then
                btn_Input.Enabled = False
            ElseIf mode = True Then
                ' A disabled list blocks Input before its rows are looked at.
                If spr_BeforeInvoiceSeven.Enabled = False Then
                    btn_Input.Enabled = False
                ElseIf spr_BeforeInvoiceSeven_Sheet1.ActiveRowIndex >= 0 And _
                        spr_BeforeInvoiceSeven_Sheet1.RowCount <> 0 Then
                    If offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.MEISAISYO7_Yobou_Inkan_KasanLess Then
                        btn_Input.Enabled = False
                    Else
                        btn_Input.Enabled = True
                    End If
                Else
                    btn_Input.Enabled = False
                End If
            End If
        End Sub
        '*******************************************************************************
        ' 機能: 確定ボタンコントロールの状態を設定
        '
        ' 引数: mode = 設定する状態
        '                     FALSE:使用不可
        '                     TRUE :作成済リストが選択されている　かつ
        '　　　　　　　　　　　　　　　　使用可能件数が１件以上である　かつ
        '　　　　　　　　　　　　　　　　事業所検索が無効である

        ' 戻り値: なし
        '*******************************************************************************
        Private Sub SetControlToCommitBtn(ByVal mode As Boolean)
            ' Commit uses the same list checks as Input but, instead of the offer, needs
            ' btn_SetUser disabled. It therefore depends on the state SetControlToUserSearchGroup
            ' left. After that method's mode 1, which always enables user search, Commit stays
            ' off; after mode 0 or 2 it can be on.
            If mode = False Then
                btn_Commit.Enabled = False
            ElseIf mode = True Then
                If spr_BeforeInvoiceSeven.Enabled = False Then
                    btn_Commit.Enabled = False
                ElseIf spr_BeforeInvoiceSeven_Sheet1.ActiveRowIndex >= 0 And _
                        spr_BeforeInvoiceSeven_Sheet1.RowCount <> 0 Then
                    If btn_SetUser.Enabled = False Then
                        btn_Commit.Enabled = True
                    Else
                        btn_Commit.Enabled = False
                    End If
                Else
                    btn_Commit.Enabled = False
                End If
            End If
        End Sub
        '*******************************************************************************
        ' 機能: 参照ボタンコントロールの状態を設定
        '
        ' 引数: mode = 設定する状態
        '                     FALSE:使用不可
        '                     TRUE :作成結果リストが選択されている

        ' 戻り値: なし
        '*******************************************************************************
        Private Sub SetControlToReferenceBtn(ByVal mode As Boolean)
            ' Reference checks only the after-list's active row and row count. Unlike Input and
            ' Commit, it does not look at whether the list is enabled.
            If mode = False Then
                btn_Reference.Enabled = False
            ElseIf mode = True Then
                If spr_AfterInvoiceSeven_Sheet1.ActiveRowIndex >= 0 And _
                        spr_AfterInvoiceSeven_Sheet1.RowCount <> 0 Then
                    btn_Reference.Enabled = True
                Else
                    btn_Reference.Enabled = False
                End If
            End If
        End Sub

        '*******************************************************************************
        ' 機能: 明細書７作成済みタブのコントロールの状態を設定
        '
        ' 引数: mode = 設定する状態
        '                     FALSE:使用不可
        '                     TRUE :　表示

        ' 戻り値: なし
        '*******************************************************************************
        Private Sub SetControlToTabInvoceSevenBefore(ByVal mode As Boolean)
            ' In both branches tabBeforeDispMode is kept equal to tab_Before.Enabled, with grey
            ' text going with disabled and black with enabled.
            If mode = False Then
                tab_Before.ForeColor = Color.Gray
                tab_Before.Enabled = False
                tabBeforeDispMode = False

            ElseIf mode = True Then
                tab_Before.ForeColor = Color.Black
                tab_Before.Enabled = True
                tabBeforeDispMode = True


            End If
        End Sub
        '*******************************************************************************
        ' 機能: 作成済リストのチェックボックスのセルの背景色を設定
        '
        ' 引数: sender = 発生したイベントを発生させたオブジェクト
        '       e = イベントデータを格納しているオブジェクト

        ' 戻り値: なし
        '*******************************************************************************
        Private Sub SetCheckBackColorToBeforeInvoiceSevenList(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' This method has an event-handler signature but uses neither argument; it works on
            ' the before-list's active row. It colours that row by its column-0 check value,
            ' unless the row currently carries the orange selection colour set by
            ' SetSelectBackColorToBeforeInvoiceSevenList.
            Dim setColor As Color
            Dim setStartColumn, setEndColumn As Integer
            Dim rowIndex As Integer

            setStartColumn = 0
            setEndColumn = spr_BeforeInvoiceSeven_Sheet1.ColumnCount - 1
            rowIndex = spr_BeforeInvoiceSeven.ActiveSheet.ActiveRowIndex


            Dim flg As Boolean = False
            ' The count is refreshed before the early exit below, so it is updated even when the
            ' active row is the highlighted one.
            Call SetDataToBeforeUserCount(spr_BeforeInvoiceSeven_Sheet1.RowCount)


            ' Column 0 holds the check value, which is converted to Boolean, so an empty cell
            ' counts as unchecked.
            If spr_BeforeInvoiceSeven_Sheet1.Cells(rowIndex, 0).Value Then
                flg = True
            End If
            Dim select_color As Color
            select_color = Color.FromArgb(255, 199, 60)

            ' Colours are compared through GetHashCode. A row that already shows the selection
            ' orange is left alone, so checking or unchecking the selected row keeps its
            ' highlight.
            If spr_BeforeInvoiceSeven_Sheet1.Cells(rowIndex, 0).BackColor.GetHashCode = select_color.GetHashCode Then
                Exit Sub
            End If

            If flg = True Then
                ' Checked rows alternate shades by row parity. Row 4 (4 Mod 2 = 0) gets (220, 230,
                ' 255), and row 3 gets the darker (180, 200, 255).
                If rowIndex Mod 2 = 0 Then
                    setColor = Color.FromArgb(220, 230, 255)
                Else
                    setColor = Color.FromArgb(180, 200, 255)
                End If
                spr_BeforeInvoiceSeven_Sheet1.Cells(rowIndex, setStartColumn, rowIndex, setEndColumn).BackColor = setColor
            Else
                ' Unchecked rows get Nothing as their back colour, the same value used when
                ' restoring an unchecked previous row in the selection method.
                spr_BeforeInvoiceSeven_Sheet1.Cells(rowIndex, setStartColumn, rowIndex, setEndColumn).BackColor = Nothing
            End If
        End Sub
        '*******************************************************************************
        ' 機能: 作成済リストの選択された行のセルの背景色を設定
        '
        ' 引数: row = 選択された行

        ' 戻り値: なし
        '*******************************************************************************
        Private Sub SetSelectBackColorToBeforeInvoiceSevenList(ByVal row As Integer)
            ' This highlights the newly selected row in orange and restores the previously
            ' highlighted row, named by beforeInvoiceSevenActiveRow, to its check colour. The
            ' field is only read here, so the caller has to store the new row for the next call to
            ' restore the right one.
            Dim setColor As Color
            Dim setStartColumn, setEndColumn As Integer
            setStartColumn = 0
            setEndColumn = spr_BeforeInvoiceSeven_Sheet1.ColumnCount - 1

            Dim flg As Boolean = False
            ' An empty list returns before any cell is touched.
            If spr_BeforeInvoiceSeven_Sheet1.RowCount <= 0 Then
                Exit Sub
            End If

            setColor = Color.FromArgb(255, 199, 60)
            spr_BeforeInvoiceSeven_Sheet1.Cells(row, setStartColumn, row, setEndColumn).BackColor = setColor

            ' Selecting the same row again keeps it orange and skips the restore.
            If beforeInvoiceSevenActiveRow = row Then
                Exit Sub
            End If

            ' When the list has shrunk and the old row no longer exists, the restore is skipped.
            ' For example, with old row 5 and 4 rows left, the last index is 3.
            If beforeInvoiceSevenActiveRow > spr_BeforeInvoiceSeven_Sheet1.RowCount - 1 Then
                Exit Sub
            End If

            If spr_BeforeInvoiceSeven_Sheet1.Cells(beforeInvoiceSevenActiveRow, 0).Value Then
                flg = True
            End If


            ' The previous row gets the same parity colours as in
            ' SetCheckBackColorToBeforeInvoiceSevenList. For example, with old row 2 checked and
            ' new row 4, row 4 stays orange and row 2 gets (220, 230, 255).
            If flg = True Then
                If beforeInvoiceSevenActiveRow Mod 2 = 0 Then
                    setColor = Color.FromArgb(220, 230, 255)
                Else
                    setColor = Color.FromArgb(180, 200, 255)
                End If
                spr_BeforeInvoiceSeven_Sheet1.Cells(beforeInvoiceSevenActiveRow, setStartColumn, beforeInvoiceSevenActiveRow, setEndColumn).BackColor = setColor
            Else
                spr_BeforeInvoiceSeven_Sheet1.Cells(beforeInvoiceSevenActiveRow, setStartColumn, beforeInvoiceSevenActiveRow, setEndColumn).BackColor = Nothing
            End If
        End Sub
        '*******************************************************************************
        ' 機能: 作成済リストのセルの文字色を設定
        '
        ' 引数: creationUsers = 利用者に付与されている各コードのリスト

        ' 戻り値: なし
        '*******************************************************************************
        Private Sub SetForeColorToBeforeInvoiceSevenList(ByVal creationUsers As IList)
            ' This turns red the text of every before-list row whose user appears in
            ' creationUsers, matching on both insured number and insurance number, and then
            ' refreshes the count. An empty creationUsers list returns before the count refresh.
            If creationUsers.Count <= 0 Then
                Exit Sub
            End If
            With spr_BeforeInvoiceSeven_Sheet1.Models.Data
                Dim row As Integer
                Dim user As InvoiceSevenCreationUser
                Dim user2 As InvoiceSevenCreationUser
                Dim column As Integer

                For row = 0 To .RowCount - 1 Step 1
                    ' Column 6 holds the InvoiceSevenCreationUser behind each row. Every row is
                    ' compared with every entry, so a duplicate entry only paints the same cells
                    ' red again.
                    user = .GetValue(row, 6)
                    For Each user2 In creationUsers
                        If user2.GetInsuredNo.Equals(user.GetInsuredNo) AndAlso _
                           user2.GetInsuranceNo.Equals(user.GetInsuranceNo) Then
                            ' Only columns 1 to 5 turn red; columns 0 and 6 keep their colour.
                            For column = 1 To 5 Step 1
                                spr_BeforeInvoiceSeven_Sheet1.Cells(row, column).ForeColor = Color.Red
                            Next
                        End If
                    Next
                Next
                SetDataToBeforeUserCount(.RowCount)
            End With
        End Sub
        '*******************************************************************************
        ' 機能: 作成済リストのセルの文字色を設定
        '
        ' 引数: なし

        ' 戻り値: なし
        '*******************************************************************************
        Private Sub SetForeColorToBeforeInvoiceSevenList()

            ' This overload without arguments greys or blackens columns 1 to 4 and column 6 of the
            ' before-list according to its Enabled state, leaving columns 0 and 5 alone.
            Dim foreColor As Color
            With spr_BeforeInvoiceSeven_Sheet1.Models.Data
                foreColor = New Color
                If spr_BeforeInvoiceSeven.Enabled = True Then
                    foreColor = Color.Black
                Else
                    foreColor = Color.Gray
                End If
                spr_BeforeInvoiceSeven_Sheet1.Columns(1, 4).ForeColor = foreColor
                spr_BeforeInvoiceSeven_Sheet1.Columns(6, 6).ForeColor = foreColor
            End With
        End Sub
        '*******************************************************************************
        ' 機能: 件数見出し項目に表示する値をセット
        '
        ' 引数: なし

        ' 戻り値: なし
        '*******************************************************************************
        Private Sub SetDataToCountTitle()
            ' The heading depends only on the resultInvoiceSeven field. True gives the
            ' statements-created label, and False gives the send-files-created label.
            Dim countTitle As String
            If (resultInvoiceSeven) Then
                countTitle = "明細書作成済件数："
            Else
                countTitle = "送付ファイル作成済件数："
            End If
            lbl_Kensu.Text = countTitle
        End Sub
        '*******************************************************************************
        ' 機能: サービス提供年月グループに表示する値をセット
        '
        ' 引数: なし

        ' 戻り値: なし
        '*******************************************************************************
        Private Sub SetDataToServiceMonthGroup()
            ' This delegates entirely to UIDateUtil.SetOfferMonth for idt_ServiceMonth.
            UIDateUtil.SetOfferMonth(idt_ServiceMonth)
        End Sub
        '*******************************************************************************
        ' 機能: 事業所検索グループに表示する値をセット
        '
        ' 引数: なし

        ' 戻り値: なし
        '*******************************************************************************
        Private Sub SetDataToOfficeSearchGroup()
            ' This reloads the three office-group combos from a new DataController. Each item
            ' shows the name and has the code added as a sub-item. Items are cleared first, so
            ' repeated calls do not pile up entries. The positions loaded here are what
            ' SetControlToOfficeSearchGroup assigns to SelectedIndex and what
            ' SetControlToUserSearchGroup tests against 3, 4 and 5.
            Dim dataCtrl As New Solratra.Zalvaria.Jigyosyo.Controller.Benefit.DataController
            icmb_HomeNursingSupportExpense.Items.Clear()
            Dim infos1 As IList = Nothing
            Dim info1 As Solratra.Zalvaria.Jigyosyo.Business.ControlMaster.TO.CodeName
            Dim itemIndex1 As Integer

            ' The list choice pairs with the user-group tests. Yobou_Inkan_KasanHigher uses the
            ' first list and tests position 3. Kaigo_Inkan_KasanLess and
            ' Kaigo_Tokutei_Kyotakukaigo use the second and test 3 or 4. Every other offer,
            ' Kaigo_Tokutei_TaseiKanou included, uses the third, where TaseiKanou tests 3 to 5.
            If offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.MEISAISYO7_Yobou_Inkan_KasanHigher Then
                infos1 = dataCtrl.GetHomeNursingSupportExpense()
            ElseIf offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.MEISAISYO7_Kaigo_Inkan_KasanLess OrElse _
                        offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.MEISAISYO7_Kaigo_Tokutei_Kyotakukaigo Then
                infos1 = dataCtrl.GetHomeNursingSupportExpense2()
            Else
                infos1 = dataCtrl.GetHomeNursingSupportExpense3()
            End If
            For Each info1 In infos1
                itemIndex1 = icmb_HomeNursingSupportExpense.Items.Add(info1.GetName())
                icmb_HomeNursingSupportExpense.Items(itemIndex1).SubItems.Add(info1.GetCode())
            Next

            icmb_SpecialRegionValue.Items.Clear()
            Dim infos2 As IList
            Dim info2 As Solratra.Zalvaria.Jigyosyo.Business.ControlMaster.TO.CodeName
            Dim itemIndex2 As Integer
            ' GetAddition is called separately for the special-region and little-office combos.
            ' The indexes from GetSpecialRegionCodeName and GetLittleOfficeCodeName are then
            ' applied against these items.
            infos2 = dataCtrl.GetAddition()
            For Each info2 In infos2
                itemIndex2 = icmb_SpecialRegionValue.Items.Add(info2.GetName())
                icmb_SpecialRegionValue.Items(itemIndex2).SubItems.Add(info2.GetCode())
            Next

            icmb_SyokiboOfficeType.Items.Clear()
            Dim infos3 As IList
            Dim info3 As Solratra.Zalvaria.Jigyosyo.Business.ControlMaster.TO.CodeName
            Dim itemIndex3 As Integer
            infos3 = dataCtrl.GetAddition()
            For Each info3 In infos3
                itemIndex3 = icmb_SyokiboOfficeType.Items.Add(info3.GetName())
                icmb_SyokiboOfficeType.Items(itemIndex3).SubItems.Add(info3.GetCode())
            Next

        End Sub
#End Region


    End Class
End Namespace
