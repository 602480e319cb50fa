' Serves lookups for the benefit and invoice screens by forwarding to singleton ledgers and
' masters. OfficeLedger supplies the login office and the office list, UserLedger supplies users,
' and CodeNameMaster supplies code-name lists. ServiceKindMaster, ServiceMaster and
' CalculationInvoiceSeven2 handle service codes. The class holds no fields, so each method obtains
' its singleton through GetInstance on every call and returns the result unchanged. The two
' care-support searches take two steps: screen selections are turned into a search-condition
' object, and ServiceMaster then queries with it together with the service kind and month.
Namespace Controller.Benefit
Public Class DataController

    Public Function GetLoginOffice() As Business.Ledger.MOffice.TO.Office

        ' The office is whoever is logged in, so results change with the login rather than with
        ' any argument.
        Return Business.Ledger.MOffice.OfficeLedger.GetInstance().GetLoginOffice()

    End Function

    Public Function GetUser(ByVal insuredNo As String, ByVal insuranceNo As String) As Business.Ledger.MUser.TO.User

        ' A user is identified by the pair of insured number and insurer number; both are passed
        ' on together.
        Return Business.Ledger.MUser.UserLedger.GetInstance().GetUser(insuredNo, insuranceNo)

    End Function

    Public Function GetAvailableBenefitStyleInfo(ByVal yyyymm As String) As IList

        Dim offt As Business.Ledger.MOffice.TO.Office = Business.Ledger.MOffice.OfficeLedger.GetInstance().GetLoginOffice()

        ' The available styles are decided by the office object for the given year-month, so two
        ' offices can get different lists for the same month.
        Return offt.GetAvailableBenefitStyleInfo(yyyymm)

    End Function

    Public Function GetAvailableInvoicesSevenStyleInfo(ByVal yyyymm As String) As IList

        Dim offt As Business.Ledger.MOffice.TO.Office = Business.Ledger.MOffice.OfficeLedger.GetInstance().GetLoginOffice()

        ' Follows the same pattern as the benefit variant, but asks the login office for the
        ' invoice Seven styles instead.
        Return offt.GetAvailableInvoicesSevenStyleInfo(yyyymm)

    End Function

    Public Function GetUserListSorts() As IList

        Dim instance As Business.ControlMaster.CodeNameMaster = Business.ControlMaster.CodeNameMaster.GetInstance()
        ' Each CodeNameMaster lookup in this controller fetches the singleton anew. It returns the
        ' master's list as is, with no sorting or filtering added here.
        Return instance.GetUserListSorts()

    End Function

    ''' <summary>
    ''' 情報区分コードをすべて取得します。
    ''' </summary>
    ''' <returns>情報区分コードリスト</returns>
    Public Function GetInformationDivisions() As IList

        Dim instance As Business.ControlMaster.CodeNameMaster = Business.ControlMaster.CodeNameMaster.GetInstance()
        Return instance.GetInformationDivisions()

    End Function

    ''' <summary>
    ''' 加算コードをすべて取得します。
    ''' </summary>
    ''' <returns>加算コードリスト</returns>
    Public Function GetAddition() As IList

        Dim instance As Business.ControlMaster.CodeNameMaster = Business.ControlMaster.CodeNameMaster.GetInstance()
        Return instance.GetAddition()

    End Function

    Public Function GetTokuteiCode_R0303() As IList

        Dim instance As Business.ControlMaster.CodeNameMaster = Business.ControlMaster.CodeNameMaster.GetInstance()
        ' The R0303 and R0304 lists are separate master lists. The controller does not merge them,
        ' so the caller chooses which one to show.
        Return instance.GetTokuteiCode_R0303()

    End Function

    Public Function GetTokuteiCode_R0304() As IList

        Dim instance As Business.ControlMaster.CodeNameMaster = Business.ControlMaster.CodeNameMaster.GetInstance()
        Return instance.GetTokuteiCode_R0304()

    End Function

    ''' <summary>
    ''' 減算コードをすべて取得します。
    ''' </summary>
    ''' <returns>減算コードリスト</returns>
    Public Function GetSubtraction() As IList

        Dim instance As Business.ControlMaster.CodeNameMaster = Business.ControlMaster.CodeNameMaster.GetInstance()
        Return instance.GetSubtraction()

    End Function

    ''' <summary>
    ''' 状態像に関する定数を取得します。
    ''' </summary>
    ''' <returns>状態像に関するリスト</returns>
    Public Function GetCareStateKaind2() As IList

        Dim instance As Business.ControlMaster.CodeNameMaster = Business.ControlMaster.CodeNameMaster.GetInstance()
        Return instance.GetCareStateKaind2()

    End Function

    ''' <summary>
    ''' 状態像をすべて取得します。
    ''' </summary>
    ''' <returns>状態像リスト</returns>
    Public Function GetCareStates(ByVal yyyymm As String) As IList

        Dim controlMaster As Business.ControlMaster.CodeNameMaster = Business.ControlMaster.CodeNameMaster.GetInstance()
        ' The list comes from GetFrom2104CareStates, called with no argument. This is the same
        ' source that InvoiceSevenController.GetCode scans by name.
        Return controlMaster.GetFrom2104CareStates()

    End Function


    ''' <summary>
    ''' 事業所のリストを取得します。
    ''' </summary>
    ''' <returns>事業所リスト</returns>
    Public Function GetOffices() As IList

        ' The office list comes from OfficeLedger itself, not from the login office object used
        ' elsewhere in this controller.
        Return Business.Ledger.MOffice.OfficeLedger.GetInstance().GetOffices()

    End Function

    Public Function GetNyuuinRenkeiKasan() As IList

        Dim instance As Business.ControlMaster.CodeNameMaster = Business.ControlMaster.CodeNameMaster.GetInstance()
        Return instance.GetNyuuinRenkeiKasan()

    End Function

    Public Function GetUserCareStates(ByVal insuredNo As String, ByVal insuranceNo As String, ByVal yyyymm As String) As IList

        ' Two lookups happen in one expression: the user is found by insured number and insurer
        ' number, and is then asked for its care states in yyyymm.
        Return Business.Ledger.MUser.UserLedger.GetInstance().GetUser(insuredNo, insuranceNo).GetUserCareStates(yyyymm)

    End Function

    ''' <summary>
    ''' 表示用サービス種類コード情報を取得します。
    ''' </summary>
    ''' <returns>表示用サービス種類コード情報</returns>
    Public Function GetServiceKind(ByVal serviceKindCode As String, ByVal yyyymm As String) As Business.Master.TO.ServiceKind

        Dim master As Business.Master.ServiceKindMaster = Business.Master.ServiceKindMaster.GetInstance()
        ' The kind is looked up by code and year-month together, so the same code can give
        ' different display data in different months.
        Return master.GetServiceKind(serviceKindCode, yyyymm)

    End Function

    ''' <summary>
    ''' 表示用サービスコード情報を取得します。
    ''' </summary>
    ''' <returns>表示用サービスコード情報</returns>
    Public Function GetCareService(ByVal serviceKindCode As String, ByVal serviceItemCode As String, ByVal yyyymm As String) As Business.Master.TO.CareService

        Dim master As Business.Master.ServiceMaster = Business.Master.ServiceMaster.GetInstance()
        ' Routed to ServiceMaster.GetInvoiceCareService and keyed by kind code, item code and
        ' year-month.
        Return master.GetInvoiceCareService(serviceKindCode, serviceItemCode, yyyymm)

    End Function

    Public Function GetHomeNursingSupportExpense3() As IList

        ' Uses a property-style call with no parentheses. The 3 and 4 variants are separate lists
        ' kept in CodeNameMaster.
        Return Business.ControlMaster.CodeNameMaster.GetInstance().GetHomeNursingSupportExpense3

    End Function

    Public Function GetHomeNursingSupportExpense4() As IList

        Return Business.ControlMaster.CodeNameMaster.GetInstance().GetHomeNursingSupportExpense4

    End Function

    ''' <summary>
    ''' All screen selections arrive as Strings except serviceOfferContent, which is an IList.
    ''' serviceKindCode and serviceMonth stay out of the search condition and go to ServiceMaster
    ''' directly.
    ''' </summary>
    Public Function GetSevenInfoCareServiceNursing2(ByVal serviceKindCode As String _
                                                    , ByVal serviceMonth As String _
                                                    , ByVal acceptUserCount As String _
                                                    , ByVal specialArea As String _
                                                    , ByVal managementStandard As String _
                                                    , ByVal specialOfficeType As String _
                                                    , ByVal firstTime As String _
                                                    , ByVal littleOfficeType As String _
                                                    , ByVal serviceUseCondition As String _
                                                    , ByVal serviceOfferContent As IList _
                                                    , ByVal medicineType As String _
                                                    , ByVal nakayamaType As String _
                                                    , ByVal zaitakuType As String _
                                                    , ByVal fukugoType As String _
                                                    , ByVal careStateKaindCode As String _
                                                    , ByVal ttjgskytType As String _
                                                    , ByVal tercare As String _
                                                    , ByVal ttjgskytType123 As String _
                                                    , ByVal tuuinRen As String _
                                                    , ByVal eldabuNotadmini As String _
                                                    , ByVal smbuild As String _
                                                    , ByVal workNotPlan As String) As IList

        '介護報酬＿サービス単価表から地域単価表の地域単価/12(１未満四捨五入）の地域区分と電算処理番号と一致するサービスを取得

        Dim condition As Business.Master.TO.CareSupportSearchConditionNursing2 = Business.Benefit.CalculationInvoiceSeven2.GetCareSupportSearchConditionNursing(acceptUserCount _
                                                                                                                                       , specialArea _
                                                                                                                                       , managementStandard _
                                                                                                                                       , specialOfficeType _
                                                                                                                                       , firstTime _
                                                                                                                                       , careStateKaindCode _
                                                                                                                                       , littleOfficeType _
                                                                                                                                       , medicineType _
                                                                                                                                       , serviceUseCondition _
                                                                                                                                       , serviceOfferContent _
                                                                                                                                       , nakayamaType _
                                                                                                                                       , zaitakuType _
                                                                                                                                       , fukugoType _
                                                                                                                                       , ttjgskytType _
                                                                                                                                       , tercare _
                                                                                                                                       , ttjgskytType123 _
                                                                                                                                       , tuuinRen _
                                                                                                                                       , eldabuNotadmini _
                                                                                                                                       , smbuild _
                                                                                                                                       , workNotPlan)
        ' The condition builder receives careStateKaindCode, littleOfficeType, medicineType and
        ' serviceUseCondition in a different order from this method's parameters. Because nearly
        ' all of them are Strings, a swapped argument would still compile. Keep the call in step
        ' with GetCareSupportSearchConditionNursing's parameter order when changing either side.
        Dim master As Business.Master.ServiceMaster = Business.Master.ServiceMaster.GetInstance()
        ' The nursing search calls GetCareSupportService2, while the prevention search below calls
        ' GetCareSupportService.
        Return master.GetCareSupportService2(serviceKindCode, serviceMonth, condition)

    End Function

    ''' <summary>
    ''' Its arguments reach GetCareSupportSearchConditionPrevention in the same order as this
    ''' method's parameters. serviceOfficeContent is a single String here, not the list the nursing
    ''' search takes.
    ''' </summary>
    Public Function GetSevenInfoCareServicePrevention2(ByVal serviceKindCode As String _
                                                    , ByVal serviceMonth As String _
                                                    , ByVal nursingPreventionSupportExpense As String _
                                                    , ByVal specialArea As String _
                                                    , ByVal littleOfficeType As String _
                                                    , ByVal nakayamaType As String _
                                                    , ByVal firstTime As String _
                                                    , ByVal serviceOfficeContent As String _
                                                    , ByVal entrustCooperate As String _
                                                    , ByVal eldabuNotadmini As String _
                                                    , ByVal workNotPlan As String) As IList

        '介護報酬＿サービス単価表から地域単価表の地域単価/12(１未満四捨五入）の地域区分と電算処理番号と一致するサービスを取得

        Dim condition As Business.Master.TO.CareSupportSearchConditionPrevention2 = Business.Benefit.CalculationInvoiceSeven2.GetCareSupportSearchConditionPrevention(nursingPreventionSupportExpense _
                                                                                                                                       , specialArea _
                                                                                                                                       , littleOfficeType _
                                                                                                                                       , nakayamaType _
                                                                                                                                       , firstTime _
                                                                                                                                       , serviceOfficeContent _
                                                                                                                                       , entrustCooperate _
                                                                                                                                        , eldabuNotadmini _
                                                                                                                                       , workNotPlan)
        Dim master As Business.Master.ServiceMaster = Business.Master.ServiceMaster.GetInstance()
        ' Queries with the prevention condition, keyed by service kind code and service month.
        Return master.GetCareSupportService(serviceKindCode, serviceMonth, condition)

    End Function

    ''' <summary>
    ''' 表示用事業所サービスコード情報を取得します。
    ''' </summary>
    ''' <returns>表示用事業所サービスコード情報</returns>
    Public Function GetEnterpriseService(ByVal serviceKindCode As String, ByVal serviceItemCode As String, ByVal yyyymm As String, ByVal insuranceNo As String) As Business.Master.TO.EnterpriseService

        Dim master As Business.Master.ServiceMaster = Business.Master.ServiceMaster.GetInstance()
        ' Unlike GetCareService, the insurer number is part of the key, so the result can differ
        ' per insurer for the same service code and month.
        Return master.GetEnterpriseService(serviceKindCode, serviceItemCode, yyyymm, insuranceNo)

    End Function

    ''' <summary>
    ''' 大阪広域認定なし訪問通所・居宅サービス利用者を取得します。
    ''' </summary>
    ''' <param name="serviceYM">対象年月</param>
    ''' <returns>大阪広域認定なし訪問通所・居宅サービス利用者</returns>
    Public Function GetTainnCode(ByVal serviceYM As String) As IList
        ' Of the CodeNameMaster lookups in this controller, only this one forwards a year-month to
        ' the master.
        Return Business.ControlMaster.CodeNameMaster.GetInstance().GetTainnCode(serviceYM)
    End Function

    Public Function GetNPSupportExpenseCodeBeFor202403() As IList

        ' The controller picks neither the BeFor nor the Aft code list. Callers must choose the
        ' variant that fits their service month.
        Return Business.ControlMaster.CodeNameMaster.GetInstance().GetNPSupportExpenseCodeBeFor202403

    End Function

    Public Function GetNPSupportExpenseCodeAft202403() As IList

        Return Business.ControlMaster.CodeNameMaster.GetInstance().GetNPSupportExpenseCodeAft202403

    End Function

    Public Function GetSyoguKaizenKasanList() As IList

        ' Returns the list from GetSyoguKaizenKasanListSorts, so any ordering comes from that
        ' master method.
        Return Business.ControlMaster.CodeNameMaster.GetInstance().GetSyoguKaizenKasanListSorts

    End Function

End Class
End Namespace
