' Supplies the benefit screens with reference data. This covers the login office and the office
' list, users and their care states, the code-name lists behind screen controls, service kinds,
' and care service items from the service master. Most methods are a single call on a business
' singleton: OfficeLedger, UserLedger, CodeNameMaster, ServiceKindMaster, ServiceMaster or
' IdentificationNoMaster. The care-service lookups take two steps. A CalculationInvoiceSeven or
' CalculationInvoiceSeven2 helper first turns the screen's selections into a search-condition
' object, and ServiceMaster then searches with it for the given kind code and month. GetCareStates
' is the one method that branches, choosing a care-state list by service month.
Imports Solratra.Zalvaria.Jigyosyo.Business
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MOffice
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MUser
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Business.Master.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.ControlMaster.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MUser.TO
Namespace Solratra.Zalvaria.Jigyosyo.Controller.Benefit
Public Class DataController
    ''' <summary>
    ''' Returns the office the session is logged in as, read from the OfficeLedger singleton on
    ''' every call.
    ''' </summary>
    Public Function GetLoginOffice() As Solratra.Zalvaria.Jigyosyo.Business.Ledger.MOffice.TO.Office
        Dim office As OfficeLedger = OfficeLedger.GetInstance
        Return office.GetLoginOffice
    End Function

    ''' <summary>
    ''' Finds a user by the pair of insured number and insurance number, and the UserLedger decides
    ''' what happens when no user matches.
    ''' </summary>
    Public Function GetUser(ByVal insuredNo As String, ByVal insuranceNo As String) As Solratra.Zalvaria.Jigyosyo.Business.Ledger.MUser.TO.User
        Dim ledger As UserLedger = UserLedger.GetInstance
        Return ledger.GetUser(insuredNo, insuranceNo)
    End Function

    '   利用可能な給付物情報の取得
    Public Function GetAvailableBenefitStyleInfo(ByVal yyyymm As String) As IList
        Dim office As OfficeLedger = OfficeLedger.GetInstance
        ' The login office object answers for itself which benefit styles are available in the
        ' given month.
        Return office.GetLoginOffice.GetAvailableBenefitStyleInfo(yyyymm)
    End Function

    '   一覧作成に使われるソートの取得
    Public Function GetUserListSorts() As IList
        ' Returns the sort options used when the creation list is built, taken straight from
        ' CodeNameMaster.
        Return Business.ControlMaster.CodeNameMaster.GetInstance.GetUserListSorts
    End Function

    '-----------------------ステップに表示するコントロール対応用------------------------
    '   情報区分一覧
    Public Function GetInformationDivisions() As IList
        ' This and the following list getters each return one CodeNameMaster list unchanged, for
        ' filling step controls on screen.
        Return Business.ControlMaster.CodeNameMaster.GetInstance.GetInformationDivisions
    End Function
    '   在宅看護支援費一覧
    Public Function GetHomeNursingSupportExpense() As IList
        Return Business.ControlMaster.CodeNameMaster.GetInstance.GetHomeNursingSupportExpense
    End Function


    '   施設管理区分一覧の取得
    Public Function GetManagementStandard() As IList
        Return Business.ControlMaster.CodeNameMaster.GetInstance.GetManagementStandard
    End Function

    '   初回一覧の取得
    Public Function GetFirstTime() As IList
        Return Business.ControlMaster.CodeNameMaster.GetInstance.GetFirstTime
    End Function

    '   加算一覧の取得
    Public Function GetAddition() As IList
        Return Business.ControlMaster.CodeNameMaster.GetInstance.GetAddition
    End Function
    '   特定認知加算一覧
    Public Function GetTokuteiCode() As IList
        Return Business.ControlMaster.CodeNameMaster.GetInstance.GetTokuteiCode
    End Function
    '   減算一覧の取得
    Public Function GetSubtraction() As IList
        Return Business.ControlMaster.CodeNameMaster.GetInstance.GetSubtraction
    End Function

    '   利用者状態一覧の取得
    Public Function GetCareStateKaind() As IList
        ' GetCareStateKaind and GetCareStateKaind2 read two separate CodeNameMaster lists, and
        ' neither depends on a month.
        Return Business.ControlMaster.CodeNameMaster.GetInstance.GetCareStateKaind
    End Function
    '　要介護状態区分等
    Public Function GetCareStateKaind2() As IList
        Return Business.ControlMaster.CodeNameMaster.GetInstance.GetCareStateKaind2
    End Function
    '   事業対象者一覧の取得
    Public Function GetNursingPrevention() As IList
        Return Business.ControlMaster.CodeNameMaster.GetInstance.GetNursingPrevention
    End Function

    '   要介護状態区分の取得
    '   対象サービス年月により対象が変わる
    Public Function GetCareStates(ByVal yyyymm As String) As IList
        ' CInt throws on an empty or non-numeric month. The comparison is numeric: "202103" gives
        ' the first list, while "202104" and later give the second.
        If CInt(yyyymm) < 202104 Then
            Return Business.ControlMaster.CodeNameMaster.GetInstance.GetFrom1804CareStates
        Else
            Return Business.ControlMaster.CodeNameMaster.GetInstance.GetFrom2104CareStates
        End If
    End Function

    '　入院時連携加算（Ⅰ）又は（Ⅱ）の種類一覧
    Public Function GetNyuuinRenkeiKasan() As IList
        Return Business.ControlMaster.CodeNameMaster.GetInstance.GetNyuuinRenkeiKasan
    End Function
    '   事業所情報一覧を取得
    Public Function GetOffices() As IList
        ' Returns every office known to the OfficeLedger, not only the login office.
        Dim office As OfficeLedger = OfficeLedger.GetInstance
        Return office.GetOffices()
    End Function


    '   利用者状態一覧を取得
    Public Function GetUserCareStates(ByVal insuredNo As String, ByVal insuranceNo As String, ByVal yyyymm As String) As IList
        ' Looks the user up by both numbers first and then asks that user object for its care
        ' states in the given month.
        Dim ledger As UserLedger = UserLedger.GetInstance
        Dim user As User = ledger.GetUser(insuredNo, insuranceNo)
        Return user.GetUserCareStates(yyyymm)
    End Function
    '   サービス種類一覧を取得
    Public Function GetServiceKinds(ByVal yyyymm As String, ByVal assignationCorrespondTypes As String) As IList
        ' assignationCorrespondTypes is passed through unchanged, and any filtering by it happens
        ' inside ServiceKindMaster.
        Return Business.Master.ServiceKindMaster.GetInstance.GetServiceKinds(yyyymm, assignationCorrespondTypes)
    End Function
    '   指定コードのサービス種類を取得
    Public Function GetServiceKind(ByVal serviceKindCode As String, ByVal yyyymm As String) As Business.Master.TO.ServiceKind
        Return Business.Master.ServiceKindMaster.GetInstance.GetServiceKind(serviceKindCode, yyyymm)
    End Function
    '   指定コードのサービス項目情報（請求用）を取得
    Public Function GetCareService(ByVal serviceKindCode As String, ByVal serviceItemCode As String, ByVal yyyymm As String) As Business.Master.TO.CareService
        ' Uses the invoice lookup GetInvoiceCareService, keyed by kind code, item code and month.
        Return Business.Master.ServiceMaster.GetInstance.GetInvoiceCareService(serviceKindCode, serviceItemCode, yyyymm)
    End Function

    '   サービス項目情報の取得７表政府支援金対応
    Public Function GetSevenInfoCareServiceNursingH1803(ByVal serviceKindCode As String, ByVal serviceMonth As String, ByVal specialArea As String, ByVal managementStandard As String, ByVal kindNumCalcType As String) As Business.Master.TO.CareService
        ' This variant builds its condition from only three selections (special area, management
        ' standard and kind count type).
        Dim condition As Business.Master.TO.CareSupportSearchCondition = Business.Benefit.CalculationInvoiceSeven.GetCareSupportSearchConditionNursingH1803(specialArea, managementStandard, kindNumCalcType)
        Return Business.Master.ServiceMaster.GetInstance.GetCareSupportService(serviceKindCode, serviceMonth, condition)
    End Function

    '   サービス項目情報の取得（指定条件で取得）７表政府支援金対応
    Public Function GetSevenInfoCareServiceNursing(ByVal serviceKindCode As String, ByVal serviceMonth As String,
                                                   ByVal acceptUserCount As String,
                                                   ByVal specialArea As String,
                                                   ByVal managementStandard As String,
                                                   ByVal specialOfficeType As String,
                                                   ByVal firstTime As String,
                                                   ByVal careStateKaindCode As String) As Business.Master.TO.CareService
        ' Six screen selections go into the condition, while serviceKindCode and serviceMonth stay
        ' outside it and are passed to the search separately.
        Dim condition As Business.Master.TO.CareSupportSearchConditionNursing = Business.Benefit.CalculationInvoiceSeven.GetCareSupportSearchConditionNursing(acceptUserCount, specialArea, managementStandard, specialOfficeType, firstTime, careStateKaindCode)
        Return Business.Master.ServiceMaster.GetInstance.GetCareSupportService(serviceKindCode, serviceMonth, condition)
    End Function
    '   サービス項目情報の取得（予防用の指定条件で取得）７表政府支援金対応
    Public Function GetSevenInfoCareServicePrevention(ByVal serviceKindCode As String, ByVal serviceMonth As String, ByVal firstTime As String) As Business.Master.TO.CareService
        ' The prevention condition is built from the first-time selection alone.
        Dim condition As Business.Master.TO.CareSupportSearchConditionPrevention = Business.Benefit.CalculationInvoiceSeven.GetCareSupportSearchConditionPrevention(firstTime)
        Return Business.Master.ServiceMaster.GetInstance.GetCareSupportService(serviceKindCode, serviceMonth, condition)
    End Function

    '   指定給付物番号の被保険者番号取得
    Public Function GetIdentificationNo(ByVal styleNo As String, ByVal yyyymm As String) As IdentificationNo
        ' Resolves the IdentificationNo for a style number as of the given month.
        Return Business.ControlMaster.IdentificationNoMaster.GetInstance.GetIdentificationNoFromStyleNo(styleNo, yyyymm)
    End Function

    '   在宅看護支援費一覧２
    Public Function GetHomeNursingSupportExpense2() As IList
        Return Business.ControlMaster.CodeNameMaster.GetInstance.GetHomeNursingSupportExpense2()
    End Function
    ''' <summary>
    ''' Returns a third home-nursing support expense list from CodeNameMaster, in the same way as
    ''' the two getters above.
    ''' </summary>
    Public Function GetHomeNursingSupportExpense3() As IList
        Return Business.ControlMaster.CodeNameMaster.GetInstance.GetHomeNursingSupportExpense3
    End Function
    '   サービス情報取得するための条件で取得 新８表用
    Public Function GetSevenInfoCareServiceNursing2(ByVal serviceKindCode As String, ByVal serviceMonth As String, _
                                                    ByVal acceptUserCount As String, _
                                                    ByVal specialArea As String, _
                                                    ByVal managementStandard As String, _
                                                    ByVal specialOfficeType As String, _
                                                    ByVal firstTime As String, _
                                                    ByVal littleOfficeType As String, _
                                                    ByVal serviceUseCondition As String, _
                                                    ByVal serviceOfferContent As IList, _
                                                    ByVal medicineType As String, _
                                                    ByVal nakayamaType As String, _
                                                    ByVal careStateKaindCode As String) As IList
        ' The builder takes careStateKaindCode sixth, ahead of littleOfficeType, medicineType,
        ' serviceUseCondition, serviceOfferContent and nakayamaType, so its argument order differs
        ' from this method's parameter order. Keep the two in step when adding a parameter.
        Dim condition As CareSupportSearchConditionNursing2 = Business.Benefit.CalculationInvoiceSeven2.GetCareSupportSearchConditionNursing(acceptUserCount, specialArea, managementStandard, specialOfficeType, firstTime, careStateKaindCode, littleOfficeType, medicineType, serviceUseCondition, serviceOfferContent, nakayamaType)
        ' Returns an IList of matching services, unlike the older lookups in this class that
        ' return a single CareService.
        Return Business.Master.ServiceMaster.GetInstance.GetCareSupportService(serviceKindCode, serviceMonth, condition)

    End Function

    '   サービス情報取得するための条件で取得 新８表用
    Public Function GetSevenInfoCareServiceNursing2(ByVal serviceKindCode As String, ByVal serviceMonth As String, _
                                                    ByVal acceptUserCount As String, _
                                                    ByVal specialArea As String, _
                                                    ByVal managementStandard As String, _
                                                    ByVal specialOfficeType As String, _
                                                    ByVal firstTime As String, _
                                                    ByVal littleOfficeType As String, _
                                                    ByVal serviceUseCondition As String, _
                                                    ByVal serviceOfferContent As IList, _
                                                    ByVal medicineType As String, _
                                                    ByVal nakayamaType As String, _
                                                    ByVal zaitakuType As String, _
                                                    ByVal fukugoType As String, _
                                                    ByVal careStateKaindCode As String) As IList
        ' This overload also puts zaitakuType and fukugoType into the condition, again with
        ' careStateKaindCode moved to sixth place.
        Dim condition As CareSupportSearchConditionNursing2 = Business.Benefit.CalculationInvoiceSeven2.GetCareSupportSearchConditionNursing(acceptUserCount, specialArea, managementStandard, specialOfficeType, firstTime, careStateKaindCode, littleOfficeType, medicineType, serviceUseCondition, serviceOfferContent, nakayamaType, zaitakuType, fukugoType)
        ' Searches with GetCareSupportService2, whereas the shorter overload searches with
        ' GetCareSupportService.
        Return Business.Master.ServiceMaster.GetInstance.GetCareSupportService2(serviceKindCode, serviceMonth, condition)

    End Function
    '   サービス項目情報の取得（予防用の指定条件で取得）７表政府支援金対応新８表
    Public Function GetSevenInfoCareServicePrevention2(ByVal serviceKindCode As String, ByVal serviceMonth As String, ByVal firstTime As String, ByVal serviceOfficeContent As String) As IList
        ' serviceOfficeContent joins firstTime in the condition and is the only input that differs
        ' from the older prevention lookup.
        Dim condition As CareSupportSearchConditionPrevention2 = Business.Benefit.CalculationInvoiceSeven2.GetCareSupportSearchConditionPrevention(firstTime, serviceOfficeContent)
        Return Business.Master.ServiceMaster.GetInstance.GetCareSupportService(serviceKindCode, serviceMonth, condition)
    End Function

    '   対応一覧の追加　新８表
    Public Function GetTaiinType() As IList
        ' Reads the list from CodeNameMaster.GetTainnCode.
        Return Business.ControlMaster.CodeNameMaster.GetInstance.GetTainnCode()
    End Function
    '   事業者情報のサービス項目の取得
    Public Function GetEnterpriseService(ByVal serviceKindCode As String, ByVal serviceItemCode As String, ByVal yyyymm As String, ByVal insuranceNo As String) As EnterpriseService
        ' Unlike the other service-item lookups, the insurance number is part of the key here.
        Return Business.Master.ServiceMaster.GetInstance.GetEnterpriseService(serviceKindCode, serviceItemCode, yyyymm, insuranceNo)
    End Function

    '   サービス項目情報の取得７表政府支援金対応
    Public Function GetSevenSOInfoCareService(ByVal serviceKindCode As String, ByVal serviceMonth As String, ByVal firstTime As String) As Business.Master.TO.CareService
        ' Builds the same prevention condition and runs the same search as
        ' GetSevenInfoCareServicePrevention, so both return the same result for the same inputs.
        Dim condition As Business.Master.TO.CareSupportSearchConditionPrevention = Business.Benefit.CalculationInvoiceSeven.GetCareSupportSearchConditionPrevention(firstTime)
        Return Business.Master.ServiceMaster.GetInstance.GetCareSupportService(serviceKindCode, serviceMonth, condition)
    End Function
End Class
End Namespace
