' Turns the checked rows of the spr_BeforeInvoiceSeven sheet into saved InvoiceSeven records, then
' rebuilds the screen. For each checked row, DoPreservation (one care service) or DoPreservation2
' (a list of care services, one saved record per service) reads the row's InvoiceSevenCreationUser
' from column 5. It then looks up care services through DataController using codes that
' GetSelectedValue reads from the combo boxes, and builds a style entity through
' InvoiceSevenController. Payer numbers and amounts are filled in before saving. The shared
' offerService field chooses which lookup runs. A user whose save fails is collected, and the
' failure is reported only after the screen is reloaded. The remaining helpers set combo defaults,
' check that the service count matches the add-ons chosen on screen, and handle closing.
Imports Solratra.Zalvaria.Jigyosyo.Util.PropertyUtil
Imports Solratra.Zalvaria.Jigyosyo.Util.Resource
Imports GrapeCity.Win.Editors
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Windows.Forms
Imports Solratra.Zalvaria.Jigyosyo.Controller.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Master.TO
Imports Solratra.Zalvaria.Jigyosyo.Business
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MUser.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MOffice.TO
Imports Solratra.Zalvaria.Jigyosyo.DAO
Imports Solratra.Zalvaria.Jigyosyo.UI.Common
Imports Solratra.Zalvaria.Jigyosyo.Util.Logger
Imports Solratra.Zalvaria.Jigyosyo.Util.Exception
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MOffice
Imports Solratra.Zalvaria.Jigyosyo.Util.Info
Imports Solratra.Zalvaria.Jigyosyo.Business.Master

Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
Partial Public Class InvoiceSevenUserListControl
    Inherits System.Windows.Forms.UserControl
    Implements IMenuClosingHandler

#Region "別帳票集計結果画面表示"

    ''' <summary>
    ''' 保存処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DoPreservation()

        'データコントローラーを生成する
        Dim oDCtl As New DataController
        'アクションコントローラー（ビジネスロジック）
        Dim oActionCtl As New InvoiceSevenController

        'スプレッドデータモデルを格納する
        Dim oSpreadDataModel As FarPoint.Win.Spread.Model.ISheetDataModel = Me.spr_BeforeInvoiceSeven_Sheet1.Models.Data

        '作成に失敗した場合のエンティティーを格納するリスト
        Dim errList As IList = New ArrayList
        'スプレッド行数分処理する（VB6.0 薩摩番長行IDは0開始のため、終了は行数-1）
        For cnt As Integer = 0 To oSpreadDataModel.RowCount - 1

            ' Column 0 holds the selection check box and column 5 holds the
            ' InvoiceSevenCreationUser entity for the row, so both columns must keep these
            ' positions in the sheet layout.
            Dim bln_SelectCheck As Boolean = CType(oSpreadDataModel.GetValue(cnt, 0), Boolean)

            '選択された場合のみ（チェックがONになっている行のみ）取込処理（明細書作成とDB保存）をする
            If (bln_SelectCheck) Then

                '利用者エンティティーを取得する
                Dim creationUser As InvoiceSevenCreationUser = CType(oSpreadDataModel.GetValue(cnt, 5), InvoiceSevenCreationUser)

                ' トランザクション単位の例外処理
                Try
                    ' サービス種類マスタの呼び出し
                    Dim targetCareService As CareService = Nothing

                    'サービスの種類を取得する
                    Select Case (offerService.GetOffer())
                        ' offerService.GetOffer decides which DataController lookup builds the
                        ' single service. An offer that matches none of these cases leaves
                        ' targetCareService as Nothing.
                        Case InvoiceSevenOfferService.InvoiceSevenService.看護_7時間未満

                            ' Nursing under seven hours uses the special-region code and two combo
                            ' codes, but not the visit-support expense, concentration, first-time
                            ' code or the user's care state.
                            targetCareService = oDCtl.GetSevenInfoCareServiceNursingH1803(offerService.GetServiceKindCode(), offerService.GetServiceMonth(), SpecialRegionInfo.GetSpecialRegionCode(Me), GetSelectedValue(Me.icmb_ManagementStandard), GetSelectedValue(Me.icmb_EachKind))

                        Case InvoiceSevenOfferService.InvoiceSevenService.看護_7時間以上

                            ' Nursing of seven hours or more also takes the visit-support expense,
                            ' concentration and first-time codes, plus the care state kind code of
                            ' this row's user, so the result can differ from row to row.
                            targetCareService = oDCtl.GetSevenInfoCareServiceNursing(offerService.GetServiceKindCode(), offerService.GetServiceMonth(), GetSelectedValue(Me.icmb_HomeNursingSupportExpense), SpecialRegionInfo.GetSpecialRegionCode(Me), GetSelectedValue(Me.icmb_ManagementStandard), GetSelectedValue(Me.icmb_Concentration), GetSelectedValue(Me.icmb_FirstTime), creationUser.GetCareStateKaindCode())

                        ' Prevention depends only on the service kind code, the month and the
                        ' first-time combo.
                        Case InvoiceSevenOfferService.InvoiceSevenService.予防

                            targetCareService = oDCtl.GetSevenInfoCareServicePrevention(offerService.GetServiceKindCode(), offerService.GetServiceMonth(), GetSelectedValue(Me.icmb_FirstTime))

                    End Select

                    ' The user is looked up by insured number and insurance number. The style
                    ' entity is then created for the offer's service month and style number, and
                    ' its basic info starts out filled from that user.
                    Dim user7 As User = oDCtl.GetUser(creationUser.GetInsuredNo, creationUser.GetInsuranceNo)
                    '7表スタイルエンティティーを生成する
                    Dim sevenStyle As IStyleInvoiceSeven = oActionCtl.CreateStyleInvoiceSeven(offerService.GetServiceMonth(), offerService.GetInvoiceSevenStyleNo(), user7)

                    '7表基本情報エンティティーを取得する
                    Dim sevenBasicInfo As InvoiceSevenBasicInfo = sevenStyle.GetInvoiceSevenBasicInfo()

                    '生活保護の場合
                    If sevenBasicInfo.IsLifeInsurance Then
                        ' In the life-insurance branch, the defrayer and beneficiary numbers come
                        ' from the first public expense for the service month whose law number
                        ' equals "12", and the creation date is blanked. If no expense matches,
                        ' the values already loaded stay in place.
                        Dim userPublicExpenses As IList = sevenBasicInfo.GetUser.GetUserPublicExpenses(sevenBasicInfo.GetServiceMonth)
                        For Each expense As UserPublicExpense In userPublicExpenses
                            If expense.GetPublicExpense.GetLawNo.Equals("12") Then
                                sevenBasicInfo.SetDefrayerNo(expense.GetDefrayerNo)
                                sevenBasicInfo.SetBeneficiaryNo(expense.GetBeneficiaryNo)
                                sevenBasicInfo.SetCreationDate("")
                                Exit For
                            End If
                        Next
                    Else
                        ' Otherwise the payer fields are blanked and the creation date is taken
                        ' from the user's service record.
                        Dim userServiceInfo As UserService = sevenBasicInfo.GetUser.GetUserService
                        sevenBasicInfo.SetDefrayerNo("")
                        sevenBasicInfo.SetBeneficiaryNo("")
                        sevenBasicInfo.SetCreationDate(userServiceInfo.GetCreationDate)
                    End If

                    '7表基本情報のサービスコード
                    sevenBasicInfo.SetServiceCode(targetCareService.GetServiceKindCode + targetCareService.GetServiceItemCode)
                    '単位数
                    sevenBasicInfo.SetUnitage(CalculationInvoiceSeven.GetBaseServiceExpenseRateUnit(targetCareService, sevenBasicInfo))
                    '単位数単価
                    sevenBasicInfo.SetUnitPrice(CalculationInvoiceSeven.GetUnitPrice(targetCareService, sevenBasicInfo))
                    '請求金額(単位数*単位数単価)
                    sevenBasicInfo.SetAmountClaimed(CalculationInvoiceSeven.GetSyntheticUnit(sevenBasicInfo.GetUnitage, sevenBasicInfo.GetUnitPrice))

                    '担当ケアマネ番号
                    sevenBasicInfo.SetChargeCareManagerNumber(creationUser.GetChargeCareManagerNumber)
                    '摘要
                    sevenBasicInfo.SetRecapitulation(creationUser.GetRecapitulation)

                    '７表スタイルに７表基本情報を設定
                    sevenStyle.SetInvoiceSevenBasicInfo(sevenBasicInfo)
                    '7表を保存する
                    sevenStyle.SaveStyle()

                Catch ex As BusinessException
                    ' Only BusinessException is caught. The user is remembered and the loop goes
                    ' on to the next row, so one failed user does not stop the others. Any other
                    ' exception leaves the method before the screen is reloaded.
                    errList.Add(creationUser)
                End Try
            End If

        Next
        ' 前処理・スプレッドに読み込んでいる情報を一度クリアする
        SetControlToBeforeInvoiceSevenList(0)
        ' Both sheets are put back in mode 0 before they are rebound. The following calls reload
        ' the user list and the unsent list and restore the same control modes used at start-up.
        SetControlToAfterInvoiceSevenList(0)

        '取込対象利用者表データバインド → EDIT モード
        SetDataToBeforeInvoceSevenList()

        ' 事業所一覧表  ・未送信請求被保険者情報一覧表  データ読込
        SetUntransmissonInvoiceSevenInfoDataToAfterInvoceSevenList()

        ' 画面制御（初期処理と一緒）
        SetControlToOfficeSearchGroup(0)
        SetControlToUserSearchGroup(1)
        SetControlToBeforeInvoiceSevenList(2)
        SetControlToAfterInvoiceSevenList(1)
        SetControlToInputBtn(False)
        SetControlToCommitBtn(False)
        SetControlToReferenceBtn(True)   ' 参照ボタン

        ' The first row of each sheet is selected and the stored active-row fields are reset to
        ' match. On an empty sheet, SetSheetViewAddSelection does nothing but the field is still
        ' set to 0.
        SetSheetViewAddSelection(Me.spr_BeforeInvoiceSeven_Sheet1, 0)
        Me.beforeInvoiceSevenActiveRow = 0
        SetSheetViewAddSelection(Me.spr_AfterInvoiceSeven_Sheet1, 0)
        Me.afterInvoiceSevenActiveRow = 0

        ' Failures are reported only after the reload, so the screen is already refreshed when
        ' InvalidDataException reaches the caller. Tab 0 is shown on failure and tab 1 on success.
        If errList.Count > 0 Then
            Me.tab_InvoiceSevenSelected(0)
            ' The message key is passed to the exception as it stands.
            Throw New InvalidDataException("W048")
        Else
            ' With no failures, the second tab is shown.
            Me.tab_InvoiceSevenSelected(1)
        End If
    End Sub


    ''' <summary>
    ''' 保存処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DoPreservation2()

        'データコントローラーを生成する
        Dim oDCtl As New DataController
        'アクションコントローラー（ビジネスロジック）
        Dim oActionCtl As New InvoiceSevenController

        'スプレッドデータモデルを格納する
        Dim oSpreadDataModel As FarPoint.Win.Spread.Model.ISheetDataModel = Me.spr_BeforeInvoiceSeven_Sheet1.Models.Data

        ' beforeDetailCount is the 1-based position of the current care service within
        ' careServices. It decides whether a service is saved as a separate detail record or as
        ' the final record.
        Dim beforeDetailCount As Integer
        '作成に失敗した場合のエンティティーを格納するリスト
        Dim errList As IList = New ArrayList
        ' The count is set here and again for every spreadsheet row, so numbering restarts at 1
        ' for each user.
        beforeDetailCount = 0
        'スプレッド行数分処理する（VB6.0 薩摩番長行IDは0開始のため、終了は行数-1）
        For cnt As Integer = 0 To oSpreadDataModel.RowCount - 1

            ' Column 0 is the check box and column 5 holds the row's InvoiceSevenCreationUser, the
            ' same layout DoPreservation uses.
            Dim bln_SelectCheck As Boolean = CType(oSpreadDataModel.GetValue(cnt, 0), Boolean)

            ' This reset is needed because the count from the previous user's services would
            ' otherwise carry over and break both the final-row test and the service numbers.
            beforeDetailCount = 0

            '選択された場合のみ（チェックがONになっている行のみ）取込処理（明細書作成とDB保存）をする
            If (bln_SelectCheck) Then

                '利用者エンティティーを取得する
                Dim creationUser As InvoiceSevenCreationUser = CType(oSpreadDataModel.GetValue(cnt, 5), InvoiceSevenCreationUser)

                ' トランザクション単位の例外処理
                Try

                    ' サービス種類マスタの呼び出し
                    Dim careServices As IList = Nothing

                    'サービスの種類を取得する
                    Select Case (offerService.GetOffer())

                        ' Nursing from the 2015 offer passes thirteen criteria, including the
                        ' small-office code and the offer-content list built from three combo
                        ' positions. It returns a list with one entry per billable service.
                        Case InvoiceSevenOfferService.InvoiceSevenService.看護_7時間以上_平成27年4月以降

                            careServices = oDCtl.GetSevenInfoCareServiceNursing2(offerService.GetServiceKindCode(), offerService.GetServiceMonth(), GetSelectedValue(Me.icmb_HomeNursingSupportExpense), SpecialRegionInfo.GetSpecialRegionCode(Me), GetSelectedValue(Me.icmb_ManagementStandard), GetSelectedValue(Me.icmb_Concentration), GetSelectedValue(Me.icmb_FirstTime), LittleOfficeInfo.GetLittleOfficeCode(Me), GetSelectedValue(Me.icmb_TaiinKasan), GetServiceOfferContent(), GetSelectedValue(Me.icmb_ILyouKasan), GetSelectedValue(Me.icmb_Nakayama), creationUser.GetCareStateKaindCode())

                        ' The three prevention offers share one lookup, and the Shyokibo code is
                        ' added as a filter.
                        Case InvoiceSevenOfferService.InvoiceSevenService.予防_平成27年4月以降,
                             InvoiceSevenOfferService.InvoiceSevenService.予防_平成28年4月以降,
                             InvoiceSevenOfferService.InvoiceSevenService.予防_平成30年4月以降

                            ' Prevention looks up by kind, month, first-time code and Shyokibo
                            ' code only.
                            careServices = oDCtl.GetSevenInfoCareServicePrevention2(offerService.GetServiceKindCode(), offerService.GetServiceMonth(), GetSelectedValue(Me.icmb_FirstTime), GetSelectedValue(Me.icmb_Shyokibo))

                        ' The 2016 and 2018 nursing offers use the same lookup as 2015 but also
                        ' pass the Zaitaku and Fukugo codes.
                        Case InvoiceSevenOfferService.InvoiceSevenService.看護_7時間以上_平成28年4月以降,
                             InvoiceSevenOfferService.InvoiceSevenService.看護_7時間以上_平成30年4月以降

                            ' These are the two extra criteria compared with the 2015 nursing
                            ' lookup above.
                            careServices = oDCtl.GetSevenInfoCareServiceNursing2(offerService.GetServiceKindCode(), offerService.GetServiceMonth(), GetSelectedValue(Me.icmb_HomeNursingSupportExpense), SpecialRegionInfo.GetSpecialRegionCode(Me), GetSelectedValue(Me.icmb_ManagementStandard), GetSelectedValue(Me.icmb_Concentration), GetSelectedValue(Me.icmb_FirstTime), LittleOfficeInfo.GetLittleOfficeCode(Me), GetSelectedValue(Me.icmb_TaiinKasan), GetServiceOfferContent(), GetSelectedValue(Me.icmb_ILyouKasan), GetSelectedValue(Me.icmb_Nakayama), GetSelectedValue(Me.icmb_Zaitaku), GetSelectedValue(Me.icmb_Fukugo), creationUser.GetCareStateKaindCode())

                    End Select

                    '追加すべきサービスがすべてブレークダウンされているかをチェックする
                    Select Case (offerService.GetOffer())

                        ' The 2015 offers use the older count rule, where a TaiinKasan code of "3"
                        ' counts as two services.
                        Case InvoiceSevenOfferService.InvoiceSevenService.看護_7時間以上_平成27年4月以降,
                             InvoiceSevenOfferService.InvoiceSevenService.予防_平成27年4月以降

                            ' A count mismatch throws BusinessException, which the Catch below
                            ' turns into an error entry for this user, so nothing is saved for
                            ' them.
                            CheckForAddServices(careServices)

                        ' Later offers use the rule that also counts the Zaitaku and Fukugo
                        ' add-ons.
                        Case InvoiceSevenOfferService.InvoiceSevenService.看護_7時間以上_平成28年4月以降,
                             InvoiceSevenOfferService.InvoiceSevenService.予防_平成28年4月以降,
                             InvoiceSevenOfferService.InvoiceSevenService.看護_7時間以上_平成30年4月以降,
                             InvoiceSevenOfferService.InvoiceSevenService.予防_平成30年4月以降

                            ' After this check passes, careServices holds exactly the expected
                            ' number of entries, at least one.
                            CheckForAddServicesH2404(careServices)

                    End Select


                    '７表基本情報(家族分用)
                    Dim sevenBasicInfo2 As InvoiceSevenBasicInfo2 = Nothing

                    '７表基本情報(サービス種類分用)
                    Dim sevenBasicInfoOfKind As InvoiceSevenBasicInfo2

                    'Major Version Upgrade:20211005 start
                    Dim user7 As User = oDCtl.GetUser(creationUser.GetInsuredNo, creationUser.GetInsuranceNo)
                    '７表スタイルエンティティーを生成する 
                    Dim sevenStyle As IStyleInvoiceSeven2 = oActionCtl.CreateStyleInvoiceSeven2(offerService.GetServiceMonth(), offerService.GetInvoiceSevenStyleNo(), user7)

                    '7表基本情報エンティティーを取得する
                    Dim sevenBasicInfo As InvoiceSevenBasicInfo2 = sevenStyle.GetInvoiceSevenBasicInfo()

                    '生活保護の場合
                    If sevenBasicInfo.IsLifeInsurance Then
                        ' Payer numbers are set before any detail record is copied from
                        ' sevenBasicInfo, because the second-row branch reads them from there.
                        Dim userPublicExpenses As IList = sevenBasicInfo.GetUser.GetUserPublicExpenses(sevenBasicInfo.GetServiceMonth)
                        ' Only the first matching expense is used. If none matches, the values
                        ' already loaded are kept.
                        For Each expense As UserPublicExpense In userPublicExpenses
                            ' The law number is compared as an exact string.
                            If expense.GetPublicExpense.GetLawNo.Equals("12") Then
                                ' The defrayer and beneficiary numbers come from this expense.
                                sevenBasicInfo.SetDefrayerNo(expense.GetDefrayerNo)
                                ' The beneficiary number is copied alongside the defrayer number.
                                sevenBasicInfo.SetBeneficiaryNo(expense.GetBeneficiaryNo)
                                ' The creation date is blanked for this branch.
                                sevenBasicInfo.SetCreationDate("")
                                Exit For
                            End If
                        Next
                    Else
                        ' Non-life-insurance users get blank payer numbers and the creation date
                        ' from their service record.
                        Dim userServiceInfo As UserService = sevenBasicInfo.GetUser.GetUserService
                        ' The defrayer number is blanked.
                        sevenBasicInfo.SetDefrayerNo("")
                        ' The beneficiary number is blanked.
                        sevenBasicInfo.SetBeneficiaryNo("")
                        ' The creation date comes from the user's service record.
                        sevenBasicInfo.SetCreationDate(userServiceInfo.GetCreationDate)
                    End If

                    '単位数単価
                    sevenBasicInfo.SetUnitPrice(CalculationInvoiceSeven2.GetUnitPrice(offerService.GetServiceKindCode, sevenBasicInfo))

                    '担当ケアマネ番号
                    sevenBasicInfo.SetChargeCareManagerNumber(creationUser.GetChargeCareManagerNumber)

                    ' Every service except the last, or the 99th, is saved immediately as its own
                    ' detail record. The last one is written onto sevenBasicInfo itself.
                    Dim auxiliaryCareService As CareService
                    'その他の場合複数サービスブレークダウンを取得する
                    For Each auxiliaryCareService In careServices
                        ' The counter is incremented before the test, so the first service has
                        ' position 1.
                        beforeDetailCount += 1
                        ' The final record is written either at the end of the list or at position
                        ' 99, whichever comes first. With 120 services, positions 1 to 98 become
                        ' detail records, the 99th is saved as the final record, and the loop
                        ' exits, so services 100 to 120 are not saved. Or is used, so both
                        ' comparisons are evaluated.
                        If (beforeDetailCount = careServices.Count Or beforeDetailCount = 99) Then
                            '３行目
                            sevenBasicInfoOfKind = sevenBasicInfo
                            '7表基本情報のサービスコード
                            sevenBasicInfoOfKind.SetServiceCode(auxiliaryCareService.GetServiceKindCode + auxiliaryCareService.GetServiceItemCode)
                            '単位数
                            sevenBasicInfoOfKind.SetUnitage(CalculationInvoiceSeven2.GetBaseServiceExpenseRateUnit(auxiliaryCareService, sevenBasicInfoOfKind))
                            'Major Version Upgrade:20211005 start
                            ' 加算により単位数単価調整が必要なため、サービス単位数を取得後に単価取得
                            sevenBasicInfoOfKind.SetUnitPrice(CalculationInvoiceSeven2.GetUnitPrice(auxiliaryCareService.GetServiceKindCode, sevenBasicInfoOfKind))
                            'Major Version Upgrade:20211005 end
                            '摘要
                            sevenBasicInfoOfKind.SetRecapitulation(creationUser.GetRecapitulation)
                            'サービス毎の回数
                            sevenBasicInfoOfKind.SetTimes(1)
                            'サービス毎の単位数（単位数*サービス毎の回数）
                            sevenBasicInfoOfKind.SetServiceUnitage(sevenBasicInfoOfKind.GetTimes * sevenBasicInfoOfKind.GetUnitage)
                            'サービス単位数合計（サービス単位数合計＋サービス単位数）
                            sevenBasicInfoOfKind.SetServiceUnitageTotal(sevenBasicInfo.GetServiceUnitageTotal + sevenBasicInfoOfKind.GetServiceUnitage)
                            'Major Version Upgrade:20211005 start
                            ' サービス単位数合計に加算含めても単価「0」の場合の対応
                            sevenBasicInfoOfKind.SetAmountClaimed(CalculationInvoiceSeven2.GetSyntheticUnit(sevenBasicInfoOfKind.GetServiceUnitageTotal, sevenBasicInfoOfKind.GetUnitPrice))
                            'Major Version Upgrade:20211005 end
                            sevenStyle.SaveStyle(sevenBasicInfoOfKind)
                            ' Exit For ends the loop after the final record, which matters when it
                            ' is reached at position 99 before the end of the list.
                            Exit For

                        Else

                            '２行目
                            'インスタンス
                            sevenBasicInfo2 = New InvoiceSevenBasicInfo2(user7, offerService.GetServiceMonth())
                            ' The invoice sequence number, style number, payer numbers and
                            ' creation date are copied from the main entity, so every detail
                            ' record carries the same header values as the final record.
                            sevenBasicInfo2.SetInvoiceYmmSeqNo(sevenBasicInfo.GetInvoiceYmmSeqNo)
                            ' The style number is copied from the main entity.
                            sevenBasicInfo2.SetStyleNo(sevenBasicInfo.GetStyleNo)
                            ' The defrayer number is copied from the main entity.
                            sevenBasicInfo2.SetDefrayerNo(sevenBasicInfo.GetDefrayerNo)
                            ' The beneficiary number is copied from the main entity.
                            sevenBasicInfo2.SetBeneficiaryNo(sevenBasicInfo.GetBeneficiaryNo)
                            ' The creation date is copied from the main entity.
                            sevenBasicInfo2.SetCreationDate(sevenBasicInfo.GetCreationDate)
                            'サービスコード
                            sevenBasicInfo2.SetServiceCode(auxiliaryCareService.GetServiceKindCode + auxiliaryCareService.GetServiceItemCode)
                            '単位数
                            sevenBasicInfo2.SetUnitage(CalculationInvoiceSeven2.GetBaseServiceExpenseRateUnit(auxiliaryCareService, sevenBasicInfo2))
                            ' The unit price is fetched after the unitage is set, in the same
                            ' order used for the final record.
                            sevenBasicInfo2.SetUnitPrice(CalculationInvoiceSeven2.GetUnitPrice(auxiliaryCareService.GetServiceKindCode, sevenBasicInfo2))

                            ' Each detail record also carries the care manager number.
                            sevenBasicInfo2.SetChargeCareManagerNumber(creationUser.GetChargeCareManagerNumber)

                            ' Each detail record also carries the row's summary text.
                            sevenBasicInfo2.SetRecapitulation(creationUser.GetRecapitulation)

                            ' Times is fixed at 1, so the service unitage equals the unitage. For
                            ' example, a unitage of 300 gives 300.
                            sevenBasicInfo2.SetTimes(1)
                            ' The service unitage is Times multiplied by the unitage.
                            sevenBasicInfo2.SetServiceUnitage(sevenBasicInfo2.GetTimes * sevenBasicInfo2.GetUnitage)

                            'サービスオーダー（１，２，３）
                            sevenBasicInfo2.SetServiceNo(beforeDetailCount.ToString)

                            ' Each detail's unitage is added to the main entity's running total,
                            ' and the final record later adds its own. For example, unitages of
                            ' 500, 100 and 50 add 600 here and 50 in the final branch, so
                            ' GetSyntheticUnit receives the starting total plus 650.
                            sevenBasicInfo.SetServiceUnitageTotal(sevenBasicInfo.GetServiceUnitageTotal + sevenBasicInfo2.GetServiceUnitage)


                            ' Each detail record is saved separately through the same style
                            ' entity, with its position as the service number.
                            sevenStyle.SaveStyle(sevenBasicInfo2)
                        End If
                    Next

                Catch ex As BusinessException
                    ' A failed check, lookup or save for this user is recorded and the loop moves
                    ' on. Records already saved for this user before the failure are not removed
                    ' here.
                    errList.Add(creationUser)
                End Try
                'Major Version Upgrade:20211005 end
            End If

        Next

        ' 前処理・スプレッドに読み込んでいる情報を一度クリアする
        SetControlToBeforeInvoiceSevenList(0)
        ' After processing, the screen is rebuilt exactly as DoPreservation does.
        SetControlToAfterInvoiceSevenList(0)

        '取込対象利用者表データバインド → EDIT モード
        SetDataToBeforeInvoceSevenList()

        ' 事業所一覧表  ・未送信請求被保険者情報一覧表  データ読込
        SetUntransmissonInvoiceSevenInfoDataToAfterInvoceSevenList()

        ' 画面制御（初期処理と一緒）
        SetControlToOfficeSearchGroup(0)
        ' These are the same control modes restored after DoPreservation.
        SetControlToUserSearchGroup(1)
        ' The before sheet goes to mode 2.
        SetControlToBeforeInvoiceSevenList(2)
        ' The after sheet goes to mode 1.
        SetControlToAfterInvoiceSevenList(1)
        ' The input button is disabled.
        SetControlToInputBtn(False)
        ' The commit button is disabled.
        SetControlToCommitBtn(False)
        ' The reference button is enabled.
        SetControlToReferenceBtn(True)   ' 参照ボタン

        ' The first row of the before sheet is selected when it has rows.
        SetSheetViewAddSelection(Me.spr_BeforeInvoiceSeven_Sheet1, 0)
        ' The active-row field is reset to 0 to match.
        Me.beforeInvoiceSevenActiveRow = 0

        ' The same is done for the after sheet.
        SetSheetViewAddSelection(Me.spr_AfterInvoiceSeven_Sheet1, 0)
        ' The active-row field is reset to 0 to match.
        Me.afterInvoiceSevenActiveRow = 0
        ' The exception is thrown only after the reload, so the caller gets it with the refreshed
        ' screen already showing the first tab.
        If errList.Count > 0 Then
            ' Tab 0 is shown when any user failed.
            Me.tab_InvoiceSevenSelected(0)
            ' The message key is passed to the exception as it stands.
            Throw New InvalidDataException("W048")
        Else
            ' Tab 1 is shown when every checked user was saved.
            Me.tab_InvoiceSevenSelected(1)
        End If

    End Sub


    ''' <summary>
    ''' 終了処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DoReturn()

        ' Cleanup must come before NotifyMenu and Dispose, because after Dispose this control
        ' should no longer be used.
        Dim ctl As New InvoiceSevenController

        '不要請求年をデリーと(反映前に一覧表に算定3、4、5、6年のデータを取得する影響)
        ctl.DeleteUnnecessaryClaimYears()

        ' メインメニューボタンの制御
        ' 親に通知し、ボタンの使用を許可する
        observable.NotifyMenu()

        ' 参照画面を閉じる
        Me.Dispose()

    End Sub

#End Region


#Region "別帳票集計結果画面表示"

    ''' <summary>
    ''' 別帳票集計結果　タブの変更
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DoInvoiceSevenTabSelectedIndexChanged()
        ' 対象期間が入力可能な場合は何もしない
        If Me.idt_ServiceMonth.Enabled = True Then
            ' While the service month can still be edited, the toolbar is not changed on a tab
            ' switch.
            Return
        End If

        ' Tab 0 sets the toolbar to a fixed mode 1. The other tab sets it from the active row of
        ' its spreadsheet.
        If Me.tab_InvoiceSeven.SelectedIndex = 0 Then
            ' The toolbar goes to mode 1.
            SetControlToToolbar(1)
        Else
            ' The toolbar state follows the active spreadsheet row.
            SetControlToToolbarBySpreadActiveRow()
        End If

    End Sub

    ''' <summary>
    ''' 左タブの変更
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub tab_LeftSelected(ByVal tabIndex As Integer)
        ' Setting the index switches the visible tab.
        Me.tab_Left.SelectedIndex = tabIndex
    End Sub


    ''' <summary>
    ''' 7表一覧タブの変更
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub tab_InvoiceSevenSelected(ByVal tabIndex As Integer)
        ' DoPreservation and DoPreservation2 use this to show tab 0 after failures and tab 1 after
        ' success.
        Me.tab_InvoiceSeven.SelectedIndex = tabIndex
    End Sub


    ''' <summary>
    ''' スプレッドの行を選択し指定行にフォーカスする
    ''' </summary>
    ''' <param name="spread">対象スプレッド</param>
    ''' <param name="row">フォーカス行</param>
    ''' <remarks></remarks>
    Private Sub SetSheetViewAddSelection(ByVal spread As SheetView, ByVal row As Integer)
        ' スプレッドの行数が１行以上存在する場合
        If spread.RowCount <> 0 Then
            ' 指定行にフォーカスする
            spread.ActiveRowIndex = row
            ' アクティブ行を選択する 
            spread.AddSelection(row, 0, 1, 6)
        End If
    End Sub

    ''' <summary>
    ''' コンボボックスから選択された値を取得する
    ''' </summary>
    ''' <param name="cmb">コンボボックス</param>
    ''' <returns>コンボボックスで選択された値（なければ空白）</returns>
    ''' <remarks></remarks>
    Private Function GetSelectedValue(ByVal cmb As GcComboBox) As String
        ' コンボリストから選択されたアイテムが存在しなかった場合は、空白を返す。
        If cmb.SelectedItem Is Nothing Then
            ' Returning an empty string instead of Nothing lets callers use Equals directly. For
            ' example, with no selection, GetSelectedValue(...).Equals("1") is False rather than
            ' an error.
            Return ""
        End If
        ' The code is taken from the item's second sub-item, not from its display text, so every
        ' combo used here must keep its code in sub-item 1.
        Return CType(cmb.SelectedItem.SubItems(1).Value, String)
    End Function


    ''' <summary>
    ''' コンボリストの初期化処理
    ''' </summary>
    ''' <param name="combo">特別地域加算（従前相当）</param>
    ''' <remarks></remarks>
    Private Sub SetHomeNursingSupportExpense(ByVal combo As GcComboBox, ByVal nursingFlg As Boolean, ByVal nursingFlg2015 As Boolean)

        ' The four facility codes are compared against offerService.GetTokuteiJigyousyo to choose
        ' a default item by its code.
        Const SPECIAL_FACILITY0 As String = "0" ' 事業所種別 0:関連 

        ' Code "1" is one of the four facility codes.
        Const SPECIAL_FACILITY1 As String = "1" ' 事業所種別 1:一般 

        ' Code "2" is one of the four facility codes.
        Const SPECIAL_FACILITY2 As String = "2" ' 事業所種別 2:併設

        ' Code "3" is one of the four facility codes.
        Const SPECIAL_FACILITY3 As String = "3" ' 事業所種別 3:空所

        ' 項目を使用可にする
        If Not offerService.GetTokuteiJigyousyo.Equals("") Then
            ' A non-empty facility code enables the combo before the default is chosen.
            combo.Enabled = True
            ' The background is also set to white.
            combo.BackColor = Drawing.Color.White

        End If
        ' An empty combo is left as it is. In every case below, if no item carries the wanted
        ' code, the current selection stays.
        If combo.Items.Count > 0 Then
            ' Each facility code maps to an item code to select.
            Select Case offerService.GetTokuteiJigyousyo()
                ' When no facility code is set, the user is asked through dialog N149. Only OK
                ' enables the combo and selects its first item.
                Case String.Empty
                    ' Any answer other than OK leaves the combo unchanged.
                    If MessageBoxViewer.ShowDialog("N149") = DialogResult.OK Then
                        ' OK enables the combo.
                        combo.Enabled = True
                        ' The background is set to white.
                        combo.BackColor = Drawing.Color.White

                        ' The first item becomes the selection.
                        combo.SelectedIndex = 0

                    End If
                ' Facility code "0" selects the item coded "1".
                Case SPECIAL_FACILITY0
                    '関連
                    For index As Integer = 0 To combo.Items.Count - 1
                        ' Items are matched on sub-item 1, the same column GetSelectedValue reads.
                        If combo.Items(index).SubItems(1).Value.Equals("1") Then
                            ' The first match is selected.
                            combo.SelectedIndex = index
                            ' The search stops at the first match.
                            Exit For
                        End If
                    Next
                ' Facility code "1" selects the item coded "4".
                Case SPECIAL_FACILITY1
                    '一般
                    For index As Integer = 0 To combo.Items.Count - 1
                        ' Items are matched on sub-item 1.
                        If combo.Items(index).SubItems(1).Value.Equals("4") Then
                            ' The first match is selected.
                            combo.SelectedIndex = index
                            ' The search stops at the first match.
                            Exit For
                        End If
                    Next
                ' For facility code "2", nursingFlg chooses between item "4" and item "5".
                Case SPECIAL_FACILITY2
                    '併設
                    If nursingFlg Then
                        ' When nursingFlg is True, the item coded "4" is selected.
                        For index As Integer = 0 To combo.Items.Count - 1
                            ' Items are matched on sub-item 1.
                            If combo.Items(index).SubItems(1).Value.Equals("4") Then
                                ' The first match is selected.
                                combo.SelectedIndex = index
                                ' The search stops at the first match.
                                Exit For
                            End If
                        Next
                    Else
                        ' When nursingFlg is False, the item coded "5" is selected.
                        For index As Integer = 0 To combo.Items.Count - 1
                            ' Items are matched on sub-item 1.
                            If combo.Items(index).SubItems(1).Value.Equals("5") Then
                                ' The first match is selected.
                                combo.SelectedIndex = index
                                ' The search stops at the first match.
                                Exit For
                            End If
                        Next
                    End If

                'Major Version UpGrade:20210929 start
                Case SPECIAL_FACILITY3
                    '空所
                    If nursingFlg2015 Then
                        ' For facility code "3", nursingFlg2015 True selects item "6", which
                        ' CheckForAddServicesH2404 counts as an add-on.
                        For index As Integer = 0 To combo.Items.Count - 1
                            ' Items are matched on sub-item 1.
                            If combo.Items(index).SubItems(1).Value.Equals("6") Then
                                ' The first match is selected.
                                combo.SelectedIndex = index
                                ' The search stops at the first match.
                                Exit For
                            End If
                        Next
                    Else
                        ' When nursingFlg2015 is False, the item coded "1" is selected.
                        For index As Integer = 0 To combo.Items.Count - 1
                            ' Items are matched on sub-item 1.
                            If combo.Items(index).SubItems(1).Value.Equals("1") Then
                                ' The first match is selected.
                                combo.SelectedIndex = index
                                ' The search stops at the first match.
                                Exit For
                            End If
                        Next
                    End If
                    'Major Version UpGrade:20210929 end
            End Select
        End If
    End Sub


    ''' <summary>
    ''' コンボリストのコントロール
    ''' </summary>
    ''' <param name="combo">コンボリスト</param>
    ''' <remarks></remarks>
    Private Sub SetControlToComboBox(ByVal combo As GcComboBox, ByVal mode As Short)
        ' Mode 0 only disables and keeps the selection. Mode 1 enables and selects the first item.
        ' Mode 2 disables and selects the first item. Mode 3 clears the selection and disables.
        ' Any other mode does nothing.
        Select Case mode
            ' Mode 0 disables the combo and keeps its selection.
            Case 0
                ' The combo is disabled.
                combo.Enabled = False
            ' Mode 1 enables the combo and resets it to the first item.
            Case 1
                ' The combo is enabled.
                combo.Enabled = True
                ' The background is set to white.
                combo.BackColor = Drawing.Color.White
                ' The first item is selected only when there are items.
                If combo.Items.Count > 0 Then
                    ' The first item becomes the selection.
                    combo.SelectedIndex = 0
                End If
            ' Mode 2 disables the combo but still resets it to the first item.
            Case 2
                ' The combo is disabled.
                combo.Enabled = False
                ' The first item is selected only when there are items.
                If combo.Items.Count > 0 Then
                    ' The first item becomes the selection.
                    combo.SelectedIndex = 0
                End If
            ' After mode 3, GetSelectedValue returns an empty string, because SelectedItem is
            ' Nothing.
            Case 3
                ' The selection is cleared.
                combo.SelectedIndex = -1
                ' The combo is disabled.
                combo.Enabled = False
        End Select
    End Sub

    ' 加算単位数「認知症」処遇改善加算「経験・技能」チェックボックスを選択している場合
    ' サービス内容に追加するコレクションを作成する
    Private Function GetServiceOfferContent() As IList
        ' The list is built from combo positions, not codes. Index 1 of each combo adds a fixed
        ' code. For example, NintiKasan and Shyokibo at index 1 give ["1", "3"], and no match
        ' gives an empty list.
        Dim offerContents As IList = New ArrayList

        ' NintiKasan at index 1 adds "1".
        If Me.icmb_NintiKasan.SelectedIndex = 1 Then
            ' "1" is added to the list.
            offerContents.Add("1")
        End If
        ' KoreishaKasan at index 1 adds "2".
        If Me.icmb_KoreishaKasan.SelectedIndex = 1 Then
            ' "2" is added to the list.
            offerContents.Add("2")
        End If
        ' Shyokibo at index 1 adds "3".
        If Me.icmb_Shyokibo.SelectedIndex = 1 Then
            ' "3" is added to the list.
            offerContents.Add("3")
        End If
        ' The list is passed to the nursing lookups in DoPreservation2.
        Return offerContents
    End Function


    ''' <summary>
    ''' 追加すべきサービスがすべてブレークダウンされているかのチェック(H24、H04)
    ''' </summary>
    ''' <param name="careServices">サービス種類</param>
    ''' <remarks></remarks>
    Private Sub CheckForAddServicesH2404(ByVal careServices As IList)
        ' Home-nursing codes "4", "5" and "6" each count as one extra service here.
        Const ADC_KANRENADD4 As String = "4"             '在宅者に対する訪問看護・訪問リハビリテーション費
        ' Code "5" is the second of these home-nursing codes.
        Const ADC_KANRENADD5 As String = "5"             '併設の医療機関に対する訪問看護・訪問リハビリテーション費
        ' Any exception inside this block, including the mismatch below, is rethrown as
        ' BusinessException, so DoPreservation2 records the user as failed.
        Try
            ' The count starts at 1 for the base service, and each chosen add-on adds one. For
            ' example, HomeNursing "5", FirstTime "1" and Zaitaku "1" give 4, so careServices must
            ' hold exactly 4 entries.
            Dim count As Integer = 1   ' 居宅療養管理指導費（１）（２）以外。（総事業費で追加する）
            ' Or evaluates all three comparisons. A match on any one code adds a single service.
            If GetSelectedValue(Me.icmb_HomeNursingSupportExpense).Equals(ADC_KANRENADD4) Or GetSelectedValue(Me.icmb_HomeNursingSupportExpense).Equals(ADC_KANRENADD5) Or GetSelectedValue(Me.icmb_HomeNursingSupportExpense).Equals("6") Then
                ' One service is added for the home-nursing code.
                count += 1
            End If
            ' A FirstTime code of "1" adds one.
            If GetSelectedValue(Me.icmb_FirstTime).Equals("1") Then
                ' One service is added.
                count += 1
            End If
            ' An ILyouKasan code of "1" or "2" adds one.
            If GetSelectedValue(Me.icmb_ILyouKasan).Equals("1") Or GetSelectedValue(Me.icmb_ILyouKasan).Equals("2") Then
                ' One service is added.
                count += 1
            End If
            ' A TaiinKasan code of "1" adds one.
            If GetSelectedValue(Me.icmb_TaiinKasan).Equals("1") Then
                ' One service is added.
                count += 1
            End If
            ' NintiKasan at index 1 adds one.
            If Me.icmb_NintiKasan.SelectedIndex = 1 Then
                ' One service is added.
                count += 1
            End If
            ' KoreishaKasan at index 1 adds one.
            If Me.icmb_KoreishaKasan.SelectedIndex = 1 Then
                ' One service is added.
                count += 1
            End If
            ' Shyokibo at index 1 adds one.
            If Me.icmb_Shyokibo.SelectedIndex = 1 Then
                ' One service is added.
                count += 1
            End If
            ' A Zaitaku code of "1" adds one.
            If GetSelectedValue(Me.icmb_Zaitaku).Equals("1") Then
                ' One service is added.
                count += 1
            End If
            ' A Fukugo code of "1" adds one.
            If GetSelectedValue(Me.icmb_Fukugo).Equals("1") Then
                ' One service is added.
                count += 1
            End If

            ' Both too few and too many services fail. A Nothing list fails too, because the
            ' resulting exception is also wrapped below.
            If count <> careServices.Count Then
                ' A mismatch throws EntityNotFoundException.
                Throw New EntityNotFoundException(ErrorMessageResource.GetInstance.GetMessage("DAO004"))
            End If
        Catch ex As Exception
            ' The original exception is kept as the inner exception.
            Throw New BusinessException(ErrorMessageResource.GetInstance.GetMessage("BSN001"), ex)
        End Try

    End Sub

    ''' <summary>
    ''' 追加すべきサービスがすべてブレークダウンされているかのチェック
    ''' </summary>
    ''' <param name="careServices">サービス種類</param>
    ''' <remarks></remarks>
    Private Sub CheckForAddServices(ByVal careServices As IList)
        ' In this older rule, home-nursing code "6" does not count.
        Const ADC_KANRENADD4 As String = "4"             '在宅者に対する訪問看護・訪問リハビリテーション費
        ' Code "5" is the second home-nursing code that counts.
        Const ADC_KANRENADD5 As String = "5"             '併設の医療機関に対する訪問看護・訪問リハビリテーション費
        ' TaiinKasan codes "1" and "2" count once. Code "3" counts twice.
        Const ADC_TAIIN_SIRYO As String = "1"            '退院退所日加算　試行的
        ' Code "2" is the second TaiinKasan code that counts once.
        Const ADC_TAIIN_KYOKA As String = "2"            '退院退所日加算　強化
        ' Code "3" is the TaiinKasan code that counts twice.
        Const ADC_TAIIN_ILYO As String = "3"            '退院退所日加算　医療
        ' Failures are wrapped as BusinessException, the same way as in CheckForAddServicesH2404.
        Try
            ' For example, TaiinKasan "3" plus NintiKasan at index 1 gives 1 + 2 + 1 = 4 expected
            ' services.
            Dim count As Integer = 1   ' 居宅療養管理指導費（１）（２）以外。（総事業費で追加する）
            ' Only home-nursing codes "4" and "5" add one here.
            If GetSelectedValue(Me.icmb_HomeNursingSupportExpense).Equals(ADC_KANRENADD4) Or GetSelectedValue(Me.icmb_HomeNursingSupportExpense).Equals(ADC_KANRENADD5) Then
                ' One service is added.
                count += 1
            End If
            ' A FirstTime code of "1" adds one.
            If GetSelectedValue(Me.icmb_FirstTime).Equals("1") Then
                ' One service is added.
                count += 1
            End If
            ' Only ILyouKasan code "1" counts here, unlike the later rule, which also accepts "2".
            If GetSelectedValue(Me.icmb_ILyouKasan).Equals("1") Then
                ' One service is added.
                count += 1
            End If
            ' The branches exclude each other, so TaiinKasan adds at most 2.
            If GetSelectedValue(Me.icmb_TaiinKasan).Equals(ADC_TAIIN_SIRYO) Or GetSelectedValue(Me.icmb_TaiinKasan).Equals(ADC_TAIIN_KYOKA) Then
                ' Codes "1" and "2" add one.
                count += 1
            ElseIf GetSelectedValue(Me.icmb_TaiinKasan).Equals(ADC_TAIIN_ILYO) Then
                ' Code "3" adds two.
                count += 2
            End If

            ' NintiKasan at index 1 adds one.
            If Me.icmb_NintiKasan.SelectedIndex = 1 Then
                ' One service is added.
                count += 1
            End If
            '老人福祉施設連携加算
            If Me.icmb_KoreishaKasan.SelectedIndex = 1 Then
                ' KoreishaKasan at index 1 adds one.
                count += 1
            End If

            ' Shyokibo at index 1 adds one.
            If Me.icmb_Shyokibo.SelectedIndex = 1 Then
                ' One service is added.
                count += 1
            End If

            ' The expected count must equal the number of entries in careServices exactly.
            If count <> careServices.Count Then
                ' A mismatch throws EntityNotFoundException.
                Throw New EntityNotFoundException(ErrorMessageResource.GetInstance.GetMessage("DAO004"))
            End If
        Catch ex As Exception
            ' The original exception is kept as the inner exception.
            Throw New BusinessException(ErrorMessageResource.GetInstance.GetMessage("BSN001"), ex)
        End Try

    End Sub


    ''' <summary>
    ''' The prompt appears only while editting is set and the close was not caused by an application
    ''' exit. An exit closes without asking and without the cleanup.
    ''' </summary>
    Public Sub DoHandle(ByVal e As System.Windows.Forms.FormClosingEventArgs) Implements UI.Common.IMenuClosingHandler.DoHandle

        'Goto Menuボタン押下の場合　または　×ボタン押下 → 変更を行っている場合・・・ 
        If editting Then
            'アプリケーションの終了によりクローズが呼び出されるかを判定
            If Not e.CloseReason = CloseReason.ApplicationExitCall Then
                'アプリケーションの終了で無い場合
                ' 保存するかどうかを選択する()
                Dim answer As DialogResult = MessageBoxViewer.ShowDialog("C004")
                ' Only No cancels the close. Every other answer lets the close go ahead after the
                ' cleanup.
                If answer = DialogResult.No Then
                    '閉じるのをキャンセルする
                    e.Cancel = True
                Else
                    '不要請求年をデリーと
                    Dim ctl As New InvoiceSevenController
                    ' This is the same cleanup DoReturn does before closing normally.
                    ctl.DeleteUnnecessaryClaimYears()
                End If
            End If
        End If
    End Sub
#End Region


#Region "定数定義"

    ''' <summary>
    ''' The nested helpers turn combo positions into the code strings passed to DataController.
    ''' </summary>
    Private Class SpecialRegionInfo
        ''' <summary>
        ''' 特別地域加算種別（特別地域加算）を取得する
        ''' </summary>
        ''' <returns>特別地域加算種別（特別地域加算）</returns>
        ''' <remarks></remarks>
        Friend Shared Function GetSpecialRegionCode(ByVal controller As InvoiceSevenUserListControl) As String

            ' 特別地域加算入力値が設定
            If controller.icmb_SpecialRegionValue.SelectedIndex = 1 Then
                ' Index 1 gives "2". Any other index, including -1 for no selection, gives "0".
                Return "2"
            End If

            ' Every index other than 1 returns "0".
            Return "0"
        End Function


        ''' <summary>
        ''' 画面の特別地域加算種別から名称を取得する
        ''' </summary>
        ''' <param name="serviceKindCode">サービス種類コード</param>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <returns>特別地域加算種別（特別地域加算）</returns>
        ''' <remarks></remarks>
        Friend Shared Function GetSpecialRegionCodeName(ByVal serviceKindCode As String, ByVal serviceMonth As String) As Integer

            '予防サービスの場合、処理を終了する
            If serviceKindCode.Equals("46") Then
                ' Kind code "46" returns -1 before any data access, so no office lookup is made.
                Return -1
            End If

            ' The login office's service record for this kind and month gives the area type.
            Dim ctl As DataController = New DataController
            ' The login office is read through DataController.
            Dim loginOffice As Office = ctl.GetLoginOffice
            ' The office service record is chosen by kind code and month.
            Dim officeServiceInfo As OfficeService = loginOffice.GetOfficeService(serviceKindCode, serviceMonth)
            ' 特別地域加算種別
            If officeServiceInfo.GetAreaType().Equals("6") Then
                ' Area type "6" returns 1.
                Return 1
            End If
            ' Any other area type returns 0.
            Return 0
        End Function

    End Class

    Private Partial Class LittleOfficeInfo
        ''' <summary>
        ''' 小規模事業所種類を取得する
        ''' </summary>
        ''' <returns>事業所種類加算</returns>
        ''' <remarks></remarks>
        Friend Shared Function GetLittleOfficeCode(ByVal controller As InvoiceSevenUserListControl) As String
            ' 小規模事業所種類入力値が設定
            If controller.icmb_SyokiboOfficeType.SelectedIndex = 1 Then
                ' Index 1 of the small-office combo gives "2", and anything else gives "0". The
                ' result feeds GetSevenInfoCareServiceNursing2.
                Return "2"
            End If

            ' Every index other than 1 returns "0".
            Return "0"
        End Function

    End Class


#End Region

End Class
End Namespace
