' Serves lists of code-name master rows, each picked out by a code-type string such as "A001" or
' "C019", to the rest of the program through one shared instance. Each public getter first checks
' a Hashtable cache keyed by code type or by service kind. On a miss it calls one of five private
' loaders, which open a connection, query the Code1Name or Code2Name master DAO and close the
' connection again; the result is stored so later calls skip the database. A few getters re-query
' on every call because their lists depend on a service month. Several others filter the loaded
' rows by a service kind code or by a start/end date window before returning them. Load failures
' propagate out of the getters, so nothing is cached for a code type whose query threw.
Imports Business.ControlMaster.DAO
Imports Business.ControlMaster.TO
Imports DAO
Imports Util.Logger
Imports Util.Resource

''' <summary>
''' All caches are instance fields of the single shared instance, so a cached list lives as long as
''' that instance does. Nothing clears the caches; the only exception is the month-dependent
''' getters, which replace their own entries on each call.
''' </summary>
Public Class CodeNameMaster

    '区分コード
    Private Const MakingMediumCode As String = "A001" '媒体作成区分
    ''' <summary>
    ''' These code-type strings are passed unchanged to the DAO and are also the keys of
    ''' codeNamesMap. Every constant has a distinct value, so each getter owns its own cache entry.
    ''' Whichever loader fills an entry first decides its contents, because the key carries no
    ''' record of which query produced it.
    ''' </summary>
    Private Const GenderTypeCode As String = "A003" '性別区分
    Private Const CreationTypeCode As String = "A004" '計画作成区分
    Private Const OfficeTypeCode As String = "A005" '事業所区分
    Private Const InformationDivision As String = "A009" '情報区分
    Private Const AreaTypeCode As String = "A011" '地区町名
    Private Const InsuranceTypeCode As String = "A012" '保険区分
    Private Const UserListSortCode As String = "A014" 'ユーザー一覧ソート
    Private Const Addition As String = "A018" '加算
    Private Const Subtraction As String = "A019" '減算
    Private Const CancelReasonCode As String = "A022" '区分
    Private Const AfterSituationCode As String = "A023" '異動後状態
    Private Const BeforeSituationCode As String = "A024" '異動前状態
    Private Const CareStateKaind2 As String = "A026" '2104区分
    ''' <summary>
    ''' Read in full through GetCode1Names by GetTokuteiCode_R0303; the newer list under
    ''' TokuteiCode_R0304 has its own getter and its own cache entry.
    ''' </summary>
    Private Const TokuteiCode_R0303 As String = "A028" '算出単位（特定入所者_旧）
    Private Const TokuteiCode_R0304 As String = "A095" '届出区分（特定入所者_新）
    Private Const SyogukaizenCode As String = "A029" 'R3.9クローズ
    Private Const TokuteiSyogukaizenCode As String = "A091" '届出区分（特定処遇）
    ''' <summary>
    ''' GetBaseupSienCode() reads this code type in full, while the dated overload
    ''' GetBaseupSienCode(serviceYM) reads BaseupSienType instead, so the two overloads return rows
    ''' of different code types.
    ''' </summary>
    Private Const BaseupSienCode As String = "A099" '届出区分(ベース･アップ等支援加算)
    Private Const BaseupSienType As String = "A098" '算定単位ベース・アップ等支援加算
    ''' <summary>
    ''' A042 through A047 each have a matching GetPayrollTypeKubunNamesA04x getter near the end of
    ''' the class, and all six load through GetCode1Names.
    ''' </summary>
    Private Const PayrollTypeKubunA042 As String = "A042"
    Private Const PayrollTypeKubunA043 As String = "A043"
    Private Const PayrollTypeKubunA044 As String = "A044"
    Private Const PayrollTypeKubunA045 As String = "A045"
    Private Const PayrollTypeKubunA046 As String = "A046"
    Private Const PayrollTypeKubunA047 As String = "A047"
    ''' <summary>
    ''' Read only by GetFromKyufuritsu, which loads it through GetCode1Names and caches it.
    ''' </summary>
    Private Const Kyufuritsu As String = "A060"
    'その他コード
    Private Const MotionTargetCode As String = "B002" '請求不能異動対象
    ''' <summary>
    ''' From MotionTargetCode through kaisuuLmtTrm, every code type except jusyochiInfo is loaded
    ''' through the Code2Name DAO; the remaining A-prefixed types go through the Code1Name DAO.
    ''' </summary>
    Private Const MotionResonCode As String = "B003" '請求不能理由
    Private Const SpecialSettingCode As String = "B005" '各種単位数で適用する特別な設定
    ''' <summary>
    ''' GetCareState searches the cached list for this code type when it looks up a single care
    ''' state.
    ''' </summary>
    Private Const CareStateFrom2104Code As String = "B006" '21.04.01制度改正に関連する状態コード
    Private Const CalcUnitCode As String = "C003" '算定単位
    Private Const RemarksConditionCode As String = "C019" '備考欄条件
    Private Const CalcPriodCode As String = "C021" '微調整(端数処理)区分
    ''' <summary>
    ''' Loaded through GetCode2Names and cached by GetLackStandards.
    ''' </summary>
    Private Const LackStandardCode As String = "C061" '不足区分
    Private Const ServiceKindTypeCode As String = "D003" 'サービス種類区分
    Private Const ShisetuRukeiCode As String = "C096" '分離先区分
    ''' <summary>
    ''' Despite sitting among the Code2Name types, this one is loaded through GetCode1NamesId by
    ''' GetChiikiKubun.
    ''' </summary>
    Private Const jusyochiInfo As String = "A041" '居所地区分
    ''' <summary>
    ''' Loaded through GetCode2Names and cached by GetKaisuuLmtTrms.
    ''' </summary>
    Private Const kaisuuLmtTrm As String = "S021"
    Private Const HomeNursingSupportExpense3 As String = "A058" '居宅訪問看護関連3入所者(施行規則第65条の4第4項)
    Private Const HomeNursingSupportExpense4 As String = "A094" '居宅訪問看護関連4利用者(指定介護老人福祉施設(基準該当)
    ''' <summary>
    ''' SyogukaizenType, TokuteiSyogukaizenType and SyogukaizenType_81 are read only through
    ''' GetCode1NamesIdOnDate. Their cache entries therefore hold every row, and the date filtering
    ''' runs on each call.
    ''' </summary>
    Private Const SyogukaizenType As String = "A080" '処遇改善加算の処遇区分(算定単位)
    Private Const TokuteiSyogukaizenType As String = "A092" '特定処遇改善加算
    Private Const SyogukaizenType_81 As String = "A081" '処遇改善加算の処遇区分(算定単位)
    ''' <summary>
    ''' Read by GetNyuuinRenkeiKasan through GetCode1Names.
    ''' </summary>
    Private Const NyuuinRenkeiKasan As String = "A059"
    ''' <summary>
    ''' masterDeleteCode and OfficeKindCode are both loaded through the Id variant, GetCode1NamesId.
    ''' </summary>
    Private Const masterDeleteCode As String = "A061"
    Private Const OfficeKindCode As String = "A062"

    '区分コードマスタMap
    Private codeNamesMap As New Hashtable

    '備考欄条件区分マスタMap
    Private remarksConditionsMap As New Hashtable
    '各種単位数で適用する特別な設定区分マスタMap
    Private specialSettingsMap As New Hashtable

    ''' <summary>
    ''' Loaded through GetCode1NamesId and cached by GetReceiveName.
    ''' </summary>
    Private Const ReceiveName As String = "A090" '機能訓練指導員２名体制、ベース・アップ等支援加算、入浴介助体制

    ''' <summary>
    ''' GetTainnCode re-queries this code type with a service month on every call and replaces the
    ''' cached entry.
    ''' </summary>
    Private Const TainnCode As String = "A027"

    ''' <summary>
    ''' Never cached: GetMenuHyoujiItems queries it on every call.
    ''' </summary>
    Private Const MenuHyoujiCode As String = "A093"
    ''' <summary>
    ''' KikanKaisuCode loads through GetCode1NamesId, while KijungakuKikanCode just below loads
    ''' through the plain GetCode1Names.
    ''' </summary>
    Private Const KikanKaisuCode As String = "A096"
    Private Const KijungakuKikanCode As String = "A097"


    '備考欄条件区分マスタMap

    Private remarksConditionsMap_Meisai As New Hashtable

    '居宅療養管理指導の医療保険連携
    Private Const NPSupportExpenseCodeBeFor202403 As String = "A100"
    ''' <summary>
    ''' The A100 and A101 code types each have their own getter and cache entry; both load through
    ''' GetCode1NamesId.
    ''' </summary>
    Private Const NPSupportExpenseCodeAft202403 As String = "A101"

    '処遇改善加算の区分グループ
    Private Const SyoguKaizenKasanListSortCode As String = "A082"

    ''' <summary>
    ''' Created by the shared field initializer when the type is first used. Together with the
    ''' private constructor, this makes it the only instance, so every caller shares the same
    ''' caches.
    ''' </summary>
    Private Shared singleton As New CodeNameMaster

    ''/' <summary>
    ' CodeNameMaster型のSingletonインスタンスを取得する
    ' </summary>
    ' <returns>CodeNameMasterのインスタンス</returns>
    Public Shared Function GetInstance() As CodeNameMaster
        ' Always returns the same object; callers must not assume they get fresh caches.
        Return singleton
    End Function

    ''' <summary>
    ''' Private so outside code has to go through GetInstance. Nothing is loaded here; every list is
    ''' fetched lazily on its first request.
    ''' </summary>
    Private Sub New()
    End Sub

    ''/' <summary>
    ' 媒体作成区分リストを返す
    ' </summary>
    ' <returns>媒体作成区分リスト</returns>
    Public Function GetMakingMediums() As IList
        ' On a cache miss the list is loaded once and stored under its code type. Later calls
        ' return that same IList object, so a caller that changes the returned list changes what
        ' every other caller sees.
        If codeNamesMap.ContainsKey(MakingMediumCode) = False Then
            Dim makingMediums As IList = GetCode1Names(MakingMediumCode)
            codeNamesMap.Add(MakingMediumCode, makingMediums)
        End If
        ' The Hashtable stores Object, so the list is cast back to IList. If the loader returned
        ' Nothing, ContainsKey is still true afterwards, and Nothing is returned on later calls
        ' without another query.
        Return CType(codeNamesMap(MakingMediumCode), IList)
    End Function

    ''/' <summary>
    ' 性別区分リストを返す
    ' </summary>
    ' <returns>性別区分リスト</returns>
    Public Function GetGenderTypes() As IList
        ' Same load-once pattern, using the plain FindByType query of the Code1Name DAO.
        If codeNamesMap.ContainsKey(GenderTypeCode) = False Then
            Dim genderTypes As IList = GetCode1Names(GenderTypeCode)
            codeNamesMap.Add(GenderTypeCode, genderTypes)
        End If
        Return CType(codeNamesMap(GenderTypeCode), IList)
    End Function

    ''/' <summary>
    ' 計画作成区分リストを返す
    ' </summary>
    ' <returns>計画作成区分リスト</returns>
    Public Function GetServicePlanCreationTypes() As IList
        ' Loaded once through GetCode1Names and served from codeNamesMap afterwards.
        If codeNamesMap.ContainsKey(CreationTypeCode) = False Then
            Dim creationTypes As IList = GetCode1Names(CreationTypeCode)
            codeNamesMap.Add(CreationTypeCode, creationTypes)
        End If
        Return CType(codeNamesMap(CreationTypeCode), IList)
    End Function

    ''/' <summary>
    ' 事業所区分リストを返す
    ' </summary>
    ' <returns>事業所区分リスト</returns>
    Public Function GetOfficeTypes() As IList
        ' Loaded once through GetCode1Names; a failed load throws before Add, so the next call
        ' retries the query.
        If codeNamesMap.ContainsKey(OfficeTypeCode) = False Then
            Dim officeTypes As IList = GetCode1Names(OfficeTypeCode)
            codeNamesMap.Add(OfficeTypeCode, officeTypes)
        End If
        Return CType(codeNamesMap(OfficeTypeCode), IList)
    End Function

    ''/' <summary>
    ' 情報区分リストを返す
    ' </summary>
    ' <returns>情報区分リスト</returns>
    Public Function GetInformationDivisions() As IList
        ' Same cached Code1Name lookup, keyed by the InformationDivision code type.
        If codeNamesMap.ContainsKey(InformationDivision) = False Then
            Dim informationDivisions As IList = GetCode1Names(InformationDivision)
            codeNamesMap.Add(InformationDivision, informationDivisions)
        End If
        Return CType(codeNamesMap(InformationDivision), IList)
    End Function

    ''/' <summary>
    ' 地区町名リストを返す
    ' </summary>
    ' <returns>地区町名リスト</returns>
    Public Function GetAreaTypes() As IList
        ' Uses the Id variant, FindByTypeId, rather than FindByType. Any other getter added for
        ' this code type would receive whatever this query stored.
        If codeNamesMap.ContainsKey(AreaTypeCode) = False Then
            Dim areaTypes As IList = GetCode1NamesId(AreaTypeCode)
            codeNamesMap.Add(AreaTypeCode, areaTypes)
        End If
        Return CType(codeNamesMap(AreaTypeCode), IList)
    End Function

    ''/' <summary>
    ' 保険区分リストを返す
    ' </summary>
    ' <returns>保険区分リスト</returns>
    Public Function GetInsuranceTypes() As IList
        ' Cached on first use through GetCode1Names.
        If codeNamesMap.ContainsKey(InsuranceTypeCode) = False Then
            Dim insuranceTypes As IList = GetCode1Names(InsuranceTypeCode)
            codeNamesMap.Add(InsuranceTypeCode, insuranceTypes)
        End If
        Return CType(codeNamesMap(InsuranceTypeCode), IList)
    End Function

    ''/' <summary>
    ' ユーザー一覧ソートリストを返す
    ' </summary>
    ' <returns>ユーザー一覧ソートリスト</returns>
    Public Function GetUserListSorts() As IList
        ' Cached on first use through GetCode1Names.
        If codeNamesMap.ContainsKey(UserListSortCode) = False Then
            Dim userListSorts As IList = GetCode1Names(UserListSortCode)
            codeNamesMap.Add(UserListSortCode, userListSorts)
        End If
        Return CType(codeNamesMap(UserListSortCode), IList)
    End Function

    ''/' <summary>
    ' 加算リストを返す
    ' </summary>
    ' <returns>加算リスト</returns>
    Public Function GetAddition() As IList
        ' Cached on first use through GetCode1Names.
        If codeNamesMap.ContainsKey(Addition) = False Then
            Dim additions As IList = GetCode1Names(Addition)
            codeNamesMap.Add(Addition, additions)
        End If
        Return CType(codeNamesMap(Addition), IList)
    End Function

    ''/' <summary>
    ' 減算リストを返す
    ' </summary>
    ' <returns>減算リスト</returns>
    Public Function GetSubtraction() As IList
        ' Cached on first use through GetCode1Names.
        If codeNamesMap.ContainsKey(Subtraction) = False Then
            Dim subtractions As IList = GetCode1Names(Subtraction)
            codeNamesMap.Add(Subtraction, subtractions)
        End If
        Return CType(codeNamesMap(Subtraction), IList)
    End Function

    ''/' <summary>
    ' キャンセル理由リストを返す
    ' </summary>
    ' <returns>キャンセル理由リスト</returns>
    Public Function GetCancelReasons(ByVal serviceYM As String) As IList
        ' Unlike the cached getters, this entry is rebuilt on every call: the month-aware query
        ' runs again and replaces whatever was stored, so the map only ever holds the list for the
        ' most recent serviceYM. Both branches run the same query and differ only in removing the
        ' old entry first.
        If codeNamesMap.ContainsKey(CancelReasonCode) = False Then
            Dim cancelReasons As IList = GetCode1Names(CancelReasonCode, serviceYM)
            codeNamesMap.Add(CancelReasonCode, cancelReasons)
        Else
            ' The old entry must be removed because Hashtable.Add throws when the key already
            ' exists.
            codeNamesMap.Remove(CancelReasonCode)
            Dim cancelReasons As IList = GetCode1Names(CancelReasonCode, serviceYM)
            codeNamesMap.Add(CancelReasonCode, cancelReasons)
        End If
        Return CType(codeNamesMap(CancelReasonCode), IList)
    End Function

    ''' <summary>
    ''' Cached on first use through GetCode1Names.
    ''' </summary>
    Public Function GetNyuuinRenkeiKasan() As IList
        If codeNamesMap.ContainsKey(NyuuinRenkeiKasan) = False Then
            Dim nyuuinRenkeiKasans As IList = GetCode1Names(NyuuinRenkeiKasan)
            codeNamesMap.Add(NyuuinRenkeiKasan, nyuuinRenkeiKasans)
        End If
        Return CType(codeNamesMap(NyuuinRenkeiKasan), IList)
    End Function

    ''/' <summary>
    ' 異動後状態リストを返す
    ' </summary>
    ' <returns>異動後状態リスト</returns>
    Public Function GetAfterSituations(ByVal yyyymm As String) As IList
        ' Same replace-on-every-call pattern as GetCancelReasons. Calling with one month and then
        ' another leaves only the second month's list in codeNamesMap.
        If codeNamesMap.ContainsKey(AfterSituationCode) = False Then
            Dim afterSituations As IList = GetCode1Names(AfterSituationCode, yyyymm)
            codeNamesMap.Add(AfterSituationCode, afterSituations)
        Else
            ' Removed first so that the Add below does not fail on a duplicate key.
            codeNamesMap.Remove(AfterSituationCode)
            Dim afterSituations As IList = GetCode1Names(AfterSituationCode, yyyymm)
            codeNamesMap.Add(AfterSituationCode, afterSituations)
        End If
        Return CType(codeNamesMap(AfterSituationCode), IList)
    End Function

    ''/' <summary>
    ' 異動前状態リストを返す
    ' </summary>
    ' <returns>異動前状態リスト</returns>
    Public Function GetBeforeSituations(ByVal yyyymm As String) As IList
        ' Re-queried with yyyymm on every call, exactly as for the after-situation list.
        If codeNamesMap.ContainsKey(BeforeSituationCode) = False Then
            Dim beforeSituations As IList = GetCode1Names(BeforeSituationCode, yyyymm)
            codeNamesMap.Add(BeforeSituationCode, beforeSituations)
        Else
            codeNamesMap.Remove(BeforeSituationCode)
            Dim beforeSituations As IList = GetCode1Names(BeforeSituationCode, yyyymm)
            codeNamesMap.Add(BeforeSituationCode, beforeSituations)
        End If
        Return CType(codeNamesMap(BeforeSituationCode), IList)
    End Function

    ''/' <summary>
    ' 請求不能異動対象リストを返す
    ' </summary>
    ' <param name="serviceKindCode">サービス種類コード</param>
    ' <returns>請求不能異動対象リスト</returns>
    Public Function GetMotionTargets(ByVal serviceKindCode As String, ByVal serviceYM As String) As IList
        ' Only the full B002 list is cached here. The service-kind filtering runs on every call,
        ' and unless the cached list is empty or Nothing, each call returns a new ArrayList.
        If codeNamesMap.ContainsKey(MotionTargetCode) = False Then
            Dim motionTargets As IList = GetCode2Names(MotionTargetCode)
            codeNamesMap.Add(MotionTargetCode, motionTargets)
        End If
        Dim motionTargetCodeNames As IList = CType(codeNamesMap(MotionTargetCode), IList)
        ' serviceKindCode decides which motion-target codes survive; see
        ' GetMothinTargetsByServiceKind for the per-kind code sets.
        Return GetMothinTargetsByServiceKind(motionTargetCodeNames, serviceKindCode, serviceYM)
    End Function

    ''/' <summary>
    ' 請求不能理由リストを返す
    ' </summary>
    ' <returns>請求不能理由リスト</returns>
    Public Function GetMotionResons() As IList
        ' Cached on first use through GetCode2Names.
        If codeNamesMap.ContainsKey(MotionResonCode) = False Then
            Dim motionResons As IList = GetCode2Names(MotionResonCode)
            codeNamesMap.Add(MotionResonCode, motionResons)
        End If
        Return CType(codeNamesMap(MotionResonCode), IList)
    End Function

    ''/' <summary>
    ' 各種単位数で適用する特別な設定リストを返す
    ' </summary>
    ' <param name="serviceKindCode">サービス種類コード</param>
    ' <returns>各種単位数で適用する特別な設定リスト</returns>
    Public Function GetSpecialSettings(ByVal serviceKindCode As String) As IList
        ' Cached per service kind rather than per code type. Each unseen serviceKindCode triggers
        ' a fresh query of the whole B005 list, which is then filtered and stored under that
        ' service kind. A kind that matches no case is still cached, as an empty list, so it is
        ' not queried again.
        If specialSettingsMap.ContainsKey(serviceKindCode) = False Then
            Dim specialSettings As IList = GetCode2NamesId(SpecialSettingCode)
            specialSettingsMap.Add(serviceKindCode, GetServiceSpecialSettings(specialSettings, serviceKindCode))
        End If
        Return CType(specialSettingsMap(serviceKindCode), IList)
    End Function


    ''' <summary>
    ''' Loaded through GetCode1NamesId and cached under KikanKaisuCode.
    ''' </summary>
    Public Function GetKikanSettings() As IList
        If codeNamesMap.ContainsKey(KikanKaisuCode) = False Then
            Dim KIKAN_SETTING As IList = GetCode1NamesId(KikanKaisuCode)
            codeNamesMap.Add(KikanKaisuCode, KIKAN_SETTING)
        End If
        Return CType(codeNamesMap(KikanKaisuCode), IList)
    End Function

    ''' <summary>
    ''' Loaded through the plain GetCode1Names, unlike the neighbouring KikanKaisuCode getter.
    ''' </summary>
    Public Function GetKijungakuKikans() As IList
        If codeNamesMap.ContainsKey(KijungakuKikanCode) = False Then
            Dim KIJUNGAKU_KIKAN As IList = GetCode1Names(KijungakuKikanCode)
            codeNamesMap.Add(KijungakuKikanCode, KIJUNGAKU_KIKAN)
        End If
        Return CType(codeNamesMap(KijungakuKikanCode), IList)
    End Function


    ''/' <summary>
    ' 分離先区分リストを返す
    ' </summary>
    ' <returns>分離先区分リスト</returns>
    Public Function GetShisetuRukeis() As IList
        ' Cached on first use through GetCode2Names.
        If codeNamesMap.ContainsKey(ShisetuRukeiCode) = False Then
            Dim SHISETU_RUKEI As IList = GetCode2Names(ShisetuRukeiCode)
            codeNamesMap.Add(ShisetuRukeiCode, SHISETU_RUKEI)
        End If
        Return CType(codeNamesMap(ShisetuRukeiCode), IList)
    End Function

    ''/' <summary>
    ' 21.04.01制度改正に関連する状態コードリストを返す
    ' </summary>
    ' <returns>21.04.01制度改正に関連する状態コードリスト</returns>
    Public Function GetFrom2104CareStates() As IList
        ' This cached list is also what GetCareState searches.
        If codeNamesMap.ContainsKey(CareStateFrom2104Code) = False Then
            Dim fromCareStates As IList = GetCode2Names(CareStateFrom2104Code)
            codeNamesMap.Add(CareStateFrom2104Code, fromCareStates)
        End If
        Return CType(codeNamesMap(CareStateFrom2104Code), IList)
    End Function


    ''/' <summary>
    ' 算定単位リストを返す
    ' </summary>
    ' <returns>算定単位リスト</returns>
    Public Function GetCalcUnits() As IList
        ' Cached on first use through GetCode2Names.
        If codeNamesMap.ContainsKey(CalcUnitCode) = False Then
            Dim calcUnits As IList = GetCode2Names(CalcUnitCode)
            codeNamesMap.Add(CalcUnitCode, calcUnits)
        End If
        Return CType(codeNamesMap(CalcUnitCode), IList)
    End Function


    ''/' <summary>
    ' 備考欄条件リストを返す
    ' </summary>
    ' <param name="serviceKindCode">サービス種類コード</param>
    ' <returns>備考欄条件リスト</returns>
    Public Function GetRemarksConditions(ByVal serviceKindCode As String) As IList
        ' Cached per service kind in remarksConditionsMap. Each new kind queries the full C019
        ' list and stores only the subset chosen by the private two-argument
        ' GetServiceRemarksConditions.
        If remarksConditionsMap.ContainsKey(serviceKindCode) = False Then
            Dim remarksConditions As IList = GetCode2Names(RemarksConditionCode)
            remarksConditionsMap.Add(serviceKindCode, GetServiceRemarksConditions(remarksConditions, serviceKindCode))
        End If
        Return CType(remarksConditionsMap(serviceKindCode), IList)
    End Function


    ''/' <summary>
    ' 備考欄条件リストを返す (明細画面向け)
    ' </summary>
    ' <param name="serviceKindCode">サービス種類コード</param>
    ' <returns>備考欄条件リスト</returns>
    Public Function GetServiceRemarksConditions(ByVal serviceKindCode As String) As IList
        ' Keyed by service kind in its own map, but the stored list is the unfiltered C019 rows.
        ' Every service kind therefore gets the same contents, through a separate query and a
        ' separate cache entry. A call with one argument resolves to this public overload; the
        ' private two-argument overload is the one that filters.
        If remarksConditionsMap_Meisai.ContainsKey(serviceKindCode) = False Then
            Dim remarksConditions As IList = GetCode2Names(RemarksConditionCode)
            remarksConditionsMap_Meisai.Add(serviceKindCode, remarksConditions)
        End If
        Return CType(remarksConditionsMap_Meisai(serviceKindCode), IList)
    End Function

    ''/' <summary>
    ' 微調整(端数処理)区分リストを返す
    ' </summary>
    ' <returns>微調整(端数処理)区分リスト</returns>
    Public Function GetCalcPriods() As IList
        ' Cached on first use through GetCode2Names.
        If codeNamesMap.ContainsKey(CalcPriodCode) = False Then
            Dim calcPriods As IList = GetCode2Names(CalcPriodCode)
            codeNamesMap.Add(CalcPriodCode, calcPriods)
        End If
        Return CType(codeNamesMap(CalcPriodCode), IList)
    End Function

    ''/' <summary>
    '不足区分リストを返す()
    ' </summary>
    ' <returns>不足区分リスト</returns>
    Public Function GetLackStandards() As IList
        ' Cached on first use through GetCode2Names.
        If codeNamesMap.ContainsKey(LackStandardCode) = False Then
            Dim lgcks As IList = GetCode2Names(LackStandardCode)
            codeNamesMap.Add(LackStandardCode, lgcks)
        End If
        Return CType(codeNamesMap(LackStandardCode), IList)
    End Function

    ''' <summary>
    ''' Cached on first use through GetCode2Names.
    ''' </summary>
    Public Function GetServiceKindTypes() As IList
        If codeNamesMap.ContainsKey(ServiceKindTypeCode) = False Then
            Dim kindTypeices As IList = GetCode2Names(ServiceKindTypeCode)
            codeNamesMap.Add(ServiceKindTypeCode, kindTypeices)
        End If
        Return CType(codeNamesMap(ServiceKindTypeCode), IList)
    End Function

    Public Function GetCareState(ByVal careStateCode As String, ByVal startDate As String) As CodeName
        ' Searches the list row by row and returns the first row whose code equals careStateCode
        ' exactly (ordinal, case-sensitive String.Equals), or Nothing if no row matches.
        Dim careStates As IList = Nothing
        ' Goes through the cached getter, so only the first lookup touches the database.
        careStates = GetFrom2104CareStates()
        For Each careState As CodeName In careStates
            If careState.GetCode().Equals(careStateCode) Then
                Return careState
            End If
        Next
        Return Nothing
    End Function

    ''/' <summary>
    ' 居宅訪問看護関連3入所者(施行規則第65条の4第4項)リストを返す
    ' </summary>
    ' <returns>居宅訪問看護関連3入所者(施行規則第65条の4第4項)リスト</returns>
    Public Function GetHomeNursingSupportExpense3() As IList
        ' Cached on first use through GetCode1Names.
        If codeNamesMap.ContainsKey(HomeNursingSupportExpense3) = False Then
            Dim homeNursingSupportExpenses3 As IList = GetCode1Names(HomeNursingSupportExpense3)
            codeNamesMap.Add(HomeNursingSupportExpense3, homeNursingSupportExpenses3)
        End If
        Return CType(codeNamesMap(HomeNursingSupportExpense3), IList)
    End Function


    ''/' <summary>
    ' 居宅訪問看護関連4利用者(指定介護老的福祉施設(基準該当)リストを返す
    ' </summary>
    ' <returns>居宅訪問看護関連4利用者(指定介護老的福祉施設(基準該当)リスト</returns>
    Public Function GetHomeNursingSupportExpense4() As IList
        ' Cached on first use through GetCode1Names.
        If codeNamesMap.ContainsKey(HomeNursingSupportExpense4) = False Then
            Dim homeNursingSupportExpenses4 As IList = GetCode1Names(HomeNursingSupportExpense4)
            codeNamesMap.Add(HomeNursingSupportExpense4, homeNursingSupportExpenses4)
        End If
        Return CType(codeNamesMap(HomeNursingSupportExpense4), IList)
    End Function

    ''/' <summary>
    ' 2104区分リストを返す
    ' </summary>
    ' <returns>2104区分リスト</returns>
    Public Function GetCareStateKaind2() As IList
        ' Cached on first use through GetCode1Names.
        If codeNamesMap.ContainsKey(CareStateKaind2) = False Then
            Dim CareStateKaind2s As IList = GetCode1Names(CareStateKaind2)
            codeNamesMap.Add(CareStateKaind2, CareStateKaind2s)
        End If
        Return CType(codeNamesMap(CareStateKaind2), IList)
    End Function

    ''/' <summary>
    ' 特定入所者_旧の区分リストを返す
    ' </summary>
    ' <returns>特定入所者_旧リスト</returns>
    Public Function GetTokuteiCode_R0303() As IList
        ' Cached on first use through GetCode1Names.
        If codeNamesMap.ContainsKey(TokuteiCode_R0303) = False Then
            Dim TokuteiCode_R0303s As IList = GetCode1Names(TokuteiCode_R0303)
            codeNamesMap.Add(TokuteiCode_R0303, TokuteiCode_R0303s)
        End If
        Return CType(codeNamesMap(TokuteiCode_R0303), IList)
    End Function

    ''/' <summary>
    ' 届出区分（特定入所者_新）リストを返す
    ' </summary>
    ' <returns>特定入所者_新リスト</returns>
    Public Function GetTokuteiCode_R0304() As IList
        ' Cached on first use through GetCode1Names.
        If codeNamesMap.ContainsKey(TokuteiCode_R0304) = False Then
            Dim TokuteiCode_R0304s As IList = GetCode1Names(TokuteiCode_R0304)
            codeNamesMap.Add(TokuteiCode_R0304, TokuteiCode_R0304s)
        End If
        Return CType(codeNamesMap(TokuteiCode_R0304), IList)
    End Function

    ''/' <summary>
    ' 処遇改善加算の処遇区分(算定単位)リストを返す
    ' </summary>
    ' <returns>処遇改善加算の処遇区分(算定単位)リスト</returns>
    Public Function GetSyogukaizenCode() As IList
        ' Loaded through GetCode1NamesId, so its rows come from the Id variant of the Code1Name
        ' query.
        If codeNamesMap.ContainsKey(SyogukaizenCode) = False Then
            Dim gSyogukaizenCode As IList = GetCode1NamesId(SyogukaizenCode)
            codeNamesMap.Add(SyogukaizenCode, gSyogukaizenCode)
        End If
        Return CType(codeNamesMap(SyogukaizenCode), IList)
    End Function

    ''/' <summary>
    ' 届出区分（特定処遇）の処遇区分リストを返す
    ' </summary>
    ' <returns>届出区分（特定処遇）リスト</returns>
    Public Function GetTokuteiSyogukaizenCode() As IList
        ' Returns every cached row of this code type, regardless of the rows' start and end dates.
        If codeNamesMap.ContainsKey(TokuteiSyogukaizenCode) = False Then
            Dim tokuteiSyogukaizenCodes As IList = GetCode1NamesId(TokuteiSyogukaizenCode)
            codeNamesMap.Add(TokuteiSyogukaizenCode, tokuteiSyogukaizenCodes)
        End If
        Return CType(codeNamesMap(TokuteiSyogukaizenCode), IList)
    End Function
    ''' <summary>
    ''' Dated overload: shares the same cache entry as the undated one, since both fill it through
    ''' GetCode1NamesId. It returns only the rows whose date window covers serviceYM.
    ''' </summary>
    Public Function GetTokuteiSyogukaizenCode(ByVal serviceYM As String) As IList
        Return GetCode1NamesIdOnDate(TokuteiSyogukaizenCode, serviceYM)
    End Function

    ''/' <summary>
    ' ベースアップ属性リストを返す
    ' </summary>
    ' <returns>ベースアップ属性リスト</returns>
    Public Function GetBaseupSienCode() As IList
        ' Returns every cached row of BaseupSienCode, with no date filtering.
        If codeNamesMap.ContainsKey(BaseupSienCode) = False Then
            Dim baseupSienCodes As IList = GetCode1NamesId(BaseupSienCode)
            codeNamesMap.Add(BaseupSienCode, baseupSienCodes)
        End If
        Return CType(codeNamesMap(BaseupSienCode), IList)
    End Function
    ''' <summary>
    ''' Reads BaseupSienType, not BaseupSienCode, and filters it by serviceYM; its cache entry is
    ''' separate from the undated overload's.
    ''' </summary>
    Public Function GetBaseupSienCode(ByVal serviceYM As String) As IList
        Return GetCode1NamesIdOnDate(BaseupSienType, serviceYM)
    End Function

    ''/' <summary>
    ' 有効期間内のコードリストを返す
    ' </summary>
    ' <returns>コード区分（Code1Name）リスト</returns>
    Public Function GetCode1NamesIdOnDate(ByVal codeType As String, ByVal serviceYM As String) As IList
        'コード情報取得
        Dim result As IList, kyotakuSokutei As IList
        ' Loads and caches the full Id-variant list for codeType on first use. The cache always
        ' holds every row, and the date filter below runs afresh on each call, so any number of
        ' months can be served from one cached entry.
        If codeNamesMap.ContainsKey(codeType) = False Then
            kyotakuSokutei = GetCode1NamesId(codeType)
            codeNamesMap.Add(codeType, kyotakuSokutei)
        End If

        '有効期間チェック
        result = New ArrayList
        ' Keeps a row only when serviceYM lies between its start and end dates, both ends
        ' inclusive. For example, given rows covering 202304–202403 and 202404–999912, serviceYM
        ' 202404 keeps only the second row, because it is greater than the first row's end.
        For Each switchs As CodeName In CType(codeNamesMap(codeType), IList)
            If switchs.GetStartDate <= serviceYM _
                AndAlso switchs.GetEndDate >= serviceYM Then
                result.Add(switchs)
            End If
        Next

        ' A new list on every call, empty when no row covers serviceYM, so callers may change it
        ' without touching the cache.
        Return result
    End Function
    ''' <summary>
    ''' Date-filtered view of the SyogukaizenType rows; the filtering happens in
    ''' GetCode1NamesIdOnDate.
    ''' </summary>
    Public Function GetSyogukaizenType(ByVal serviceYM As String) As IList
        Return GetCode1NamesIdOnDate(SyogukaizenType, serviceYM)
    End Function
    ''' <summary>
    ''' Date-filtered view of the TokuteiSyogukaizenType rows.
    ''' </summary>
    Public Function GetTokuteiSyogukaizenType(ByVal serviceYM As String) As IList
        Return GetCode1NamesIdOnDate(TokuteiSyogukaizenType, serviceYM)
    End Function
    ''' <summary>
    ''' Date-filtered view of the SyogukaizenType_81 rows.
    ''' </summary>
    Public Function GetSyogukaizenType_81(ByVal serviceYM As String) As IList
        Return GetCode1NamesIdOnDate(SyogukaizenType_81, serviceYM)
    End Function

    ''/' <summary>
    ' 居所地区分リストを返す
    ' </summary>
    ' <returns>居所地区分リスト</returns>
    Public Function GetChiikiKubun() As IList
        ' Loaded through GetCode1NamesId and cached under jusyochiInfo.
        If codeNamesMap.ContainsKey(jusyochiInfo) = False Then
            Dim violence As IList = GetCode1NamesId(jusyochiInfo)
            codeNamesMap.Add(jusyochiInfo, violence)
        End If
        Return CType(codeNamesMap(jusyochiInfo), IList)
    End Function

    ''' <summary>
    ''' Cached on first use through GetCode2Names.
    ''' </summary>
    Public Function GetKaisuuLmtTrms() As IList
        If codeNamesMap.ContainsKey(kaisuuLmtTrm) = False Then
            Dim temp As IList = GetCode2Names(kaisuuLmtTrm)
            codeNamesMap.Add(kaisuuLmtTrm, temp)
        End If
        Return CType(codeNamesMap(kaisuuLmtTrm), IList)
    End Function
    ''' <summary>
    ''' Cached on first use through GetCode1Names.
    ''' </summary>
    Public Function GetFromKyufuritsu() As IList
        If codeNamesMap.ContainsKey(Kyufuritsu) = False Then
            Dim loserFlags As IList = GetCode1Names(Kyufuritsu)
            codeNamesMap.Add(Kyufuritsu, loserFlags)
        End If
        Return CType(codeNamesMap(Kyufuritsu), IList)
    End Function

    Public Function GetMenuHyoujiItems() As IList
        ' No cache check here, so every call opens a connection and queries the database again.
        Return GetCode1Names(MenuHyoujiCode)
    End Function

    ''/' <summary>
    ' コード区分（Code1Name）リストを返す
    ' </summary>
    ' <param name="codeType">コード区分</param>
    ' <returns>コード区分（Code1Name）リスト</returns>
    Private Function GetCode1Names(ByVal codeType As String) As IList
        ' Opens a connection on each call and closes it in Finally, so no connection is held
        ' between calls. DAOException is rethrown unchanged. Any other exception is logged with
        ' the code type and wrapped in a BusinessException, whose message is the UI message under
        ' key EKB001 and whose inner exception is the original.
        Dim conn As IDbConnection = ConnectionFactory.GetOpenConnection()
        ' GetOpenConnection runs before this Try. If it throws, none of the handlers below run,
        ' and that exception reaches the caller without being logged or wrapped.
        Try
            'コード区分情報取得
            Dim result As IList = ControlMasterDAOFactory.GetCode1NameMasterDAO().FindByType(conn, codeType)
            ' Returning from inside Try still runs Finally, so the connection is closed before the
            ' caller receives the list.
            Return result
        Catch ex As DAOException
            ' Kept separate from the general handler so DAO errors are neither logged a second
            ' time here nor wrapped.
            Throw ex
        Catch ex As Exception
            LogUtil.WriteLog(ex, "コード区分:" + codeType)
            Throw New BusinessException(UIMessageResource.GetInstance.GetUIMessage("EKB001").GetMessage, ex)
        Finally
            ' Close is called only when a connection object was actually obtained.
            If conn IsNot Nothing Then
                conn.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Month-aware overload: serviceYM goes to FindByType together with the code type. Its callers
    ''' are the getters that replace their cache entry on every call.
    ''' </summary>
    Private Function GetCode1Names(ByVal codeType As String, ByVal serviceYM As String) As IList
        Dim conn As IDbConnection = ConnectionFactory.GetOpenConnection()
        Try
            'コード区分情報取得
            Dim result As IList = ControlMasterDAOFactory.GetCode1NameMasterDAO().FindByType(conn, codeType, serviceYM)
            Return result
        Catch ex As DAOException
            Throw ex
        Catch ex As Exception
            LogUtil.WriteLog(ex, "コード区分:" + codeType)
            Throw New BusinessException(UIMessageResource.GetInstance.GetUIMessage("EKB001").GetMessage, ex)
        Finally
            If conn IsNot Nothing Then
                conn.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Id variant of the Code1Name load. It calls FindByTypeId but otherwise has the same
    ''' connection handling and error handling.
    ''' </summary>
    Private Function GetCode1NamesId(ByVal codeType As String) As IList
        Dim conn As IDbConnection = ConnectionFactory.GetOpenConnection()
        Try
            'コード区分情報取得
            Dim result As IList = ControlMasterDAOFactory.GetCode1NameMasterDAO().FindByTypeId(conn, codeType)
            Return result
        Catch ex As DAOException
            Throw ex
        Catch ex As Exception
            LogUtil.WriteLog(ex, "コード区分:" + codeType)
            Throw New BusinessException(UIMessageResource.GetInstance.GetUIMessage("EKB001").GetMessage, ex)
        Finally
            If conn IsNot Nothing Then
                conn.Close()
            End If
        End Try
    End Function

    ''/' <summary>
    ' コード区分（Code2Name）リストを返す
    ' </summary>
    ' <param name="codeType">コード区分</param>
    ' <returns>コード区分（Code2Name）リスト</returns>
    Private Function GetCode2Names(ByVal codeType As String) As IList
        ' Code2Name counterpart of GetCode1Names, with the same open, query, close and wrap
        ' sequence against the Code2Name master DAO.
        Dim conn As IDbConnection = ConnectionFactory.GetOpenConnection()
        Try
            'コード区分情報取得
            Dim result As IList = ControlMasterDAOFactory.GetCode2NameMasterDAO().FindByType(conn, codeType)
            Return result
        Catch ex As DAOException
            Throw ex
        Catch ex As Exception
            LogUtil.WriteLog(ex, "コード区分:" + codeType)
            Throw New BusinessException(UIMessageResource.GetInstance.GetUIMessage("EKB001").GetMessage, ex)
        Finally
            If conn IsNot Nothing Then
                conn.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Id variant of the Code2Name load; GetSpecialSettings is its only caller.
    ''' </summary>
    Private Function GetCode2NamesId(ByVal codeType As String) As IList
        Dim conn As IDbConnection = ConnectionFactory.GetOpenConnection()
        Try
            'コード区分情報取得
            Dim result As IList = ControlMasterDAOFactory.GetCode2NameMasterDAO().FindByTypeId(conn, codeType)
            Return result
        Catch ex As DAOException
            Throw ex
        Catch ex As Exception
            LogUtil.WriteLog(ex, "コード区分:" + codeType)
            Throw New BusinessException(UIMessageResource.GetInstance.GetUIMessage("EKB001").GetMessage, ex)
        Finally
            If conn IsNot Nothing Then
                conn.Close()
            End If
        End Try
    End Function

    ''/' <summary>
    ' サービス種類別の備考欄条件マスタリストを返す
    ' </summary>
    ' <param name="remarksConditions">備考欄条件マスタリスト</param>
    ' <param name="serviceKindCode">サービス種類コード</param>
    ' <returns>サービス種類別の備考欄条件マスタリスト</returns>
    Private Function GetServiceRemarksConditions(ByVal remarksConditions As IList, ByVal serviceKindCode As String) As IList
        ' Filters in two passes. The first Select Case picks the codes allowed for
        ' serviceKindCode, and the second appends any row coded "99" for every kind except 43, 46,
        ' 59 and 81. Within each pass rows keep their order from the source list, so 99 rows come
        ' after the others.
        Dim result As IList = New ArrayList

        ' Example: "52" keeps rows coded 02, 04, 05, 11 and 12 here and then gains the 99 rows
        ' below. "21" through "26", "2A" and "2B" keep only 11. A kind that matches no case here
        ' gets only the 99 rows.
        Select Case serviceKindCode
            Case "11"
                For i As Integer = 0 To remarksConditions.Count - 1
                    Dim remarksCondition As CodeName = CType(remarksConditions(i), CodeName)
                    If remarksCondition.GetCode().Equals("01") Then
                        result.Add(remarksCondition)
                    End If
                Next
            Case "13"
                For i As Integer = 0 To remarksConditions.Count - 1
                    Dim remarksCondition As CodeName = CType(remarksConditions(i), CodeName)
                    If remarksCondition.GetCode().Equals("05") Then
                        result.Add(remarksCondition)
                    End If
                Next
            ' "14" and "16" share this case with "64" further down: all three keep only code 07.
            Case "14", "16"
                For i As Integer = 0 To remarksConditions.Count - 1
                    Dim remarksCondition As CodeName = CType(remarksConditions(i), CodeName)
                    If remarksCondition.GetCode().Equals("07") Then
                        result.Add(remarksCondition)
                    End If
                Next
            ' Kinds "17" and "67" accept two codes, 03 or 06.
            Case "17", "67"
                For i As Integer = 0 To remarksConditions.Count - 1
                    Dim remarksCondition As CodeName = CType(remarksConditions(i), CodeName)
                    If remarksCondition.GetCode().Equals("03") OrElse remarksCondition.GetCode().Equals("06") Then
                        result.Add(remarksCondition)
                    End If
                Next
            Case "21", "22", "23", "24", "25", "26", "2A", "2B"
                For i As Integer = 0 To remarksConditions.Count - 1
                    Dim remarksCondition As CodeName = CType(remarksConditions(i), CodeName)
                    If remarksCondition.GetCode().Equals("11") Then
                        result.Add(remarksCondition)
                    End If
                Next
            ' "31" and "34" keep only 02; "32" below keeps only 05, and "33" and "35" keep only
            ' 06.
            Case "31", "34"
                For i As Integer = 0 To remarksConditions.Count - 1
                    Dim remarksCondition As CodeName = CType(remarksConditions(i), CodeName)
                    If remarksCondition.GetCode().Equals("02") Then
                        result.Add(remarksCondition)
                    End If
                Next
            Case "32"
                For i As Integer = 0 To remarksConditions.Count - 1
                    Dim remarksCondition As CodeName = CType(remarksConditions(i), CodeName)
                    If remarksCondition.GetCode().Equals("05") Then
                        result.Add(remarksCondition)
                    End If
                Next
            Case "33", "35"
                For i As Integer = 0 To remarksConditions.Count - 1
                    Dim remarksCondition As CodeName = CType(remarksConditions(i), CodeName)
                    If remarksCondition.GetCode().Equals("06") Then
                        result.Add(remarksCondition)
                    End If
                Next
            ' "51" and "54" accept three codes: 02, 05 and 11.
            Case "51", "54"
                For i As Integer = 0 To remarksConditions.Count - 1
                    Dim remarksCondition As CodeName = CType(remarksConditions(i), CodeName)
                    If remarksCondition.GetCode().Equals("02") OrElse _
                        remarksCondition.GetCode().Equals("05") OrElse _
                        remarksCondition.GetCode().Equals("11") Then
                        result.Add(remarksCondition)
                    End If
                Next
            Case "52"
                For i As Integer = 0 To remarksConditions.Count - 1
                    Dim remarksCondition As CodeName = CType(remarksConditions(i), CodeName)
                    If remarksCondition.GetCode().Equals("02") OrElse _
                        remarksCondition.GetCode().Equals("04") OrElse _
                        remarksCondition.GetCode().Equals("05") OrElse _
                        remarksCondition.GetCode().Equals("11") OrElse _
                        remarksCondition.GetCode().Equals("12") Then
                        result.Add(remarksCondition)
                    End If
                Next
            ' "53" differs from "55" only by also accepting 19.
            Case "53"
                For i As Integer = 0 To remarksConditions.Count - 1
                    Dim remarksCondition As CodeName = CType(remarksConditions(i), CodeName)
                    If remarksCondition.GetCode().Equals("02") OrElse _
                        remarksCondition.GetCode().Equals("04") OrElse _
                        remarksCondition.GetCode().Equals("08") OrElse _
                        remarksCondition.GetCode().Equals("11") OrElse _
                        remarksCondition.GetCode().Equals("19") Then
                        result.Add(remarksCondition)
                    End If
                Next
            Case "55"
                For i As Integer = 0 To remarksConditions.Count - 1
                    Dim remarksCondition As CodeName = CType(remarksConditions(i), CodeName)
                    If remarksCondition.GetCode().Equals("02") OrElse _
                        remarksCondition.GetCode().Equals("04") OrElse _
                        remarksCondition.GetCode().Equals("08") OrElse _
                        remarksCondition.GetCode().Equals("11") Then
                        result.Add(remarksCondition)
                    End If
                Next
            Case "64"
                For i As Integer = 0 To remarksConditions.Count - 1
                    Dim remarksCondition As CodeName = CType(remarksConditions(i), CodeName)
                    If remarksCondition.GetCode().Equals("07") Then
                        result.Add(remarksCondition)
                    End If
                Next
            ' These four kinds keep only 13 and 14.
            Case "73", "75", "68", "69"
                For i As Integer = 0 To remarksConditions.Count - 1
                    Dim remarksCondition As CodeName = CType(remarksConditions(i), CodeName)
                    If remarksCondition.GetCode().Equals("13") OrElse _
                        remarksCondition.GetCode().Equals("14") Then
                        result.Add(remarksCondition)
                    End If
                Next
            ' "81" is the only case that filters by exclusion. Every row except 09 and 10 is kept,
            ' which already takes in any 99 row, so 81 is left out of the second pass to avoid
            ' adding those rows twice.
            Case "81"
                For i As Integer = 0 To remarksConditions.Count - 1
                    Dim remarksCondition As CodeName = CType(remarksConditions(i), CodeName)
                    If Not remarksCondition.GetCode().Equals("09") AndAlso _
                        Not remarksCondition.GetCode().Equals("10") Then
                        result.Add(remarksCondition)
                    End If
                Next
        End Select

        ' The empty Case means 43, 46, 59 and 81 get no 99 rows. Since 43, 46 and 59 match nothing
        ' in the first pass either, their result is an empty list.
        Select Case serviceKindCode
            Case "43", "46", "59", "81"
            Case Else
                For i As Integer = 0 To remarksConditions.Count - 1
                    Dim remarksCondition As CodeName = CType(remarksConditions(i), CodeName)
                    If remarksCondition.GetCode().Equals("99") Then
                        result.Add(remarksCondition)
                    End If
                Next
        End Select
        ' A new ArrayList, which GetRemarksConditions stores as the cached entry for the service
        ' kind.
        Return result
    End Function

    ''/' <summary>
    ' サービス種類毎のの各種単位数で適用する特別な設定のリストを返す
    ' </summary>
    ' <param name="specialSettings">各種単位数で適用する特別な設定のリスト</param>
    ' <param name="serviceKindCode">サービス種類コード</param>
    ' <returns>サービス種類毎のの各種単位数で適用する特別な設定のリスト</returns>
    Private Function GetServiceSpecialSettings(ByVal specialSettings As IList, ByVal serviceKindCode As String) As IList
        ' Builds the subset of B005 rows for one service kind. Any kind not listed, and the kinds
        ' whose cases here are empty (11, 12, 61, 62, 17, 67, 43, 63), end with an empty list
        ' unless the second Select Case adds rows.
        Dim result As IList = New ArrayList

        Select Case serviceKindCode
            Case "11"

            Case "12"

            Case "61"

            Case "62"

            ' "76" keeps only code 12, as do "13" and "77".
            Case "76"
                For i As Integer = 0 To specialSettings.Count - 1
                    Dim specialSetting As CodeName = CType(specialSettings(i), CodeName)
                    If specialSetting.GetCode().Equals("12") Then
                        result.Add(specialSetting)
                    End If
                Next
            Case "13"
                For i As Integer = 0 To specialSettings.Count - 1
                    Dim specialSetting As CodeName = CType(specialSettings(i), CodeName)
                    If specialSetting.GetCode().Equals("12") Then
                        result.Add(specialSetting)
                    End If
                Next
            Case "17"

            Case "67"

            Case "43"

            Case "63"

            ' These four kinds keep only code 04.
            Case "22", "25", "2A", "2B"
                For i As Integer = 0 To specialSettings.Count - 1
                    Dim specialSetting As CodeName = CType(specialSettings(i), CodeName)
                    If specialSetting.GetCode().Equals("04") Then
                        result.Add(specialSetting)
                    End If
                Next
            ' "51" keeps 05 and 08, the same set that "54" and "32" keep below.
            Case "51"
                For i As Integer = 0 To specialSettings.Count - 1
                    Dim specialSetting As CodeName = CType(specialSettings(i), CodeName)
                    If specialSetting.GetCode().Equals("05") OrElse _
                        specialSetting.GetCode().Equals("08") Then
                        result.Add(specialSetting)
                    End If
                Next
            ' "52" keeps rows coded 04, 05, 12 and 13 in the order they appear in the source list,
            ' whatever order they are tested in here.
            Case "52"
                For i As Integer = 0 To specialSettings.Count - 1
                    Dim specialSetting As CodeName = CType(specialSettings(i), CodeName)
                    If specialSetting.GetCode().Equals("04") OrElse _
                        specialSetting.GetCode().Equals("13") OrElse _
                        specialSetting.GetCode().Equals("05") OrElse _
                        specialSetting.GetCode().Equals("12") Then
                        result.Add(specialSetting)
                    End If
                Next
            ' "53" keeps 05 and 07, and "55" below adds 04 to that set.
            Case "53"
                For i As Integer = 0 To specialSettings.Count - 1
                    Dim specialSetting As CodeName = CType(specialSettings(i), CodeName)
                    If specialSetting.GetCode().Equals("05") OrElse _
                        specialSetting.GetCode().Equals("07") Then
                        result.Add(specialSetting)
                    End If
                Next
            Case "55"
                For i As Integer = 0 To specialSettings.Count - 1
                    Dim specialSetting As CodeName = CType(specialSettings(i), CodeName)
                    If specialSetting.GetCode().Equals("04") OrElse _
                        specialSetting.GetCode().Equals("05") OrElse _
                        specialSetting.GetCode().Equals("07") Then
                        result.Add(specialSetting)
                    End If
                Next

            ' "33" and "36" keep only 08, while "37" just below keeps only 05.
            Case "33", "36"
                For i As Integer = 0 To specialSettings.Count - 1
                    Dim specialSetting As CodeName = CType(specialSettings(i), CodeName)
                    If specialSetting.GetCode().Equals("08") Then
                        result.Add(specialSetting)
                    End If
                Next
            Case "37"
                For i As Integer = 0 To specialSettings.Count - 1
                    Dim specialSetting As CodeName = CType(specialSettings(i), CodeName)
                    If specialSetting.GetCode().Equals("05") Then
                        result.Add(specialSetting)
                    End If
                Next
            Case "54", "32"
                For i As Integer = 0 To specialSettings.Count - 1
                    Dim specialSetting As CodeName = CType(specialSettings(i), CodeName)
                    If specialSetting.GetCode().Equals("08") OrElse specialSetting.GetCode().Equals("05") Then
                        result.Add(specialSetting)
                    End If
                Next
            Case "77"
                For i As Integer = 0 To specialSettings.Count - 1
                    Dim specialSetting As CodeName = CType(specialSettings(i), CodeName)
                    If specialSetting.GetCode().Equals("12") Then
                        result.Add(specialSetting)
                    End If
                Next
            ' Case Else adds nothing, so an unlisted kind gets rows only if the next Select Case
            ' matches it.
            Case Else
        End Select
        ' Only kinds A1 through AF get rows here. None of them has a case in the first Select, so
        ' the two passes never both add rows for the same kind.
        Select Case serviceKindCode
            Case "A1", "A2", "A3", "A4", "A5", "A6", "A7", "A8", "A9", "AA", "AB", "AC", "AD", "AE", "AF"
                For i As Integer = 0 To specialSettings.Count - 1
                    Dim specialSetting As CodeName = CType(specialSettings(i), CodeName)
                    ' 36 accepted codes in all: 01, 10, 11, 14 to 18, 20, 25, 30, 31, and every
                    ' code from 41 to 64.
                    If specialSetting.GetCode().Equals("01") OrElse _
                        specialSetting.GetCode().Equals("10") OrElse _
                        specialSetting.GetCode().Equals("11") OrElse _
                        specialSetting.GetCode().Equals("14") OrElse _
                        specialSetting.GetCode().Equals("15") OrElse _
                        specialSetting.GetCode().Equals("16") OrElse _
                        specialSetting.GetCode().Equals("17") OrElse _
                        specialSetting.GetCode().Equals("18") OrElse _
                        specialSetting.GetCode().Equals("20") OrElse _
                        specialSetting.GetCode().Equals("25") OrElse _
                        specialSetting.GetCode().Equals("30") OrElse _
                        specialSetting.GetCode().Equals("31") OrElse _
                        specialSetting.GetCode().Equals("41") OrElse _
                        specialSetting.GetCode().Equals("42") OrElse _
                        specialSetting.GetCode().Equals("43") OrElse _
                        specialSetting.GetCode().Equals("44") OrElse _
                        specialSetting.GetCode().Equals("45") OrElse _
                        specialSetting.GetCode().Equals("46") OrElse _
                        specialSetting.GetCode().Equals("47") OrElse _
                        specialSetting.GetCode().Equals("48") OrElse _
                        specialSetting.GetCode().Equals("49") OrElse _
                        specialSetting.GetCode().Equals("50") OrElse _
                        specialSetting.GetCode().Equals("51") OrElse _
                        specialSetting.GetCode().Equals("52") OrElse _
                        specialSetting.GetCode().Equals("53") OrElse _
                        specialSetting.GetCode().Equals("54") OrElse _
                        specialSetting.GetCode().Equals("55") OrElse _
                        specialSetting.GetCode().Equals("56") OrElse _
                        specialSetting.GetCode().Equals("57") OrElse _
                        specialSetting.GetCode().Equals("58") OrElse _
                        specialSetting.GetCode().Equals("59") OrElse _
                        specialSetting.GetCode().Equals("60") OrElse _
                        specialSetting.GetCode().Equals("61") OrElse _
                        specialSetting.GetCode().Equals("62") OrElse _
                        specialSetting.GetCode().Equals("63") OrElse _
                        specialSetting.GetCode().Equals("64") Then
                        result.Add(specialSetting)
                    End If
                Next

        End Select
        ' Returned to GetSpecialSettings, which caches it under the service kind.
        Return result
    End Function

    ''/' <summary>
    ' サービス種類毎の請求不能異動対象リストを返す
    ' </summary>
    ' <param name="motionTargets">請求不能異動対象リスト</param>
    ' <param name="serviceKindCode">サービス種類コード</param>
    ' <returns>サービス種類毎の請求不能異動対象リスト</returns>
    Private Function GetMothinTargetsByServiceKind(ByVal motionTargets As IList, ByVal serviceKindCode As String, ByVal serviceYM As String) As IList
        ' A Nothing list yields a new empty ArrayList rather than Nothing, so callers can iterate
        ' the result without a Nothing check.
        If motionTargets Is Nothing Then
            Return New ArrayList
        End If
        ' An empty list is returned as is, and that list is the cached B002 entry itself, not a
        ' copy.
        If motionTargets.Count = 0 Then
            Return motionTargets
        End If
        Dim targetsByServiceKind As IList = New ArrayList

        ' Example: "52" keeps codes 10 through 16, 20 and also 17, while "22", "25", "2A", "2B"
        ' and "55" keep the same set without 17.
        Select Case serviceKindCode
            Case "22", "25", "2A", "2B", "52", "55"
                For Each motionTarget As CodeName In motionTargets
                    Dim code As String = motionTarget.GetCode()
                    If code.Equals("10") OrElse code.Equals("11") OrElse code.Equals("12") OrElse code.Equals("13") OrElse _
                        code.Equals("14") OrElse code.Equals("15") OrElse code.Equals("16") OrElse code.Equals("20") Then
                        targetsByServiceKind.Add(motionTarget)
                    ElseIf code.Equals("17") And serviceKindCode.Equals("52") Then
                        targetsByServiceKind.Add(motionTarget)
                    End If
                Next
                Return targetsByServiceKind

            ' These three kinds keep only codes 10 and 20.
            Case "23", "26", "53"
                For Each motionTarget As CodeName In motionTargets
                    Dim code As String = motionTarget.GetCode()
                    If code.Equals("10") OrElse code.Equals("20") Then
                        targetsByServiceKind.Add(motionTarget)
                    End If
                Next
                Return targetsByServiceKind

            ' Every other kind, including an empty or unknown code, keeps only code 10.
            Case Else
                For Each motionTarget As CodeName In motionTargets
                    If motionTarget.GetCode().Equals("10") Then
                        targetsByServiceKind.Add(motionTarget)
                    End If
                Next
                Return targetsByServiceKind
        End Select
    End Function

    ''/' <summary>
    ' 給付率リストを返す
    ' </summary>
    ' <returns>給付率リスト</returns>
    Public Function GetPayrollTypeKubunNamesA042() As IList
        ' Each of the A042 to A047 getters caches its own code type through GetCode1Names,
        ' independent of the others.
        If codeNamesMap.ContainsKey(PayrollTypeKubunA042) = False Then
            Dim makingMediums As IList = GetCode1Names(PayrollTypeKubunA042)
            codeNamesMap.Add(PayrollTypeKubunA042, makingMediums)
        End If
        Return CType(codeNamesMap(PayrollTypeKubunA042), IList)
    End Function
    Public Function GetPayrollTypeKubunNamesA043() As IList
        ' Same load-once pattern for A043.
        If codeNamesMap.ContainsKey(PayrollTypeKubunA043) = False Then
            Dim makingMediums As IList = GetCode1Names(PayrollTypeKubunA043)
            codeNamesMap.Add(PayrollTypeKubunA043, makingMediums)
        End If
        Return CType(codeNamesMap(PayrollTypeKubunA043), IList)
    End Function
    Public Function GetPayrollTypeKubunNamesA044() As IList
        ' Same load-once pattern for A044.
        If codeNamesMap.ContainsKey(PayrollTypeKubunA044) = False Then
            Dim makingMediums As IList = GetCode1Names(PayrollTypeKubunA044)
            codeNamesMap.Add(PayrollTypeKubunA044, makingMediums)
        End If
        Return CType(codeNamesMap(PayrollTypeKubunA044), IList)
    End Function
    Public Function GetPayrollTypeKubunNamesA045() As IList
        ' Same load-once pattern for A045.
        If codeNamesMap.ContainsKey(PayrollTypeKubunA045) = False Then
            Dim makingMediums As IList = GetCode1Names(PayrollTypeKubunA045)
            codeNamesMap.Add(PayrollTypeKubunA045, makingMediums)
        End If
        Return CType(codeNamesMap(PayrollTypeKubunA045), IList)
    End Function
    Public Function GetPayrollTypeKubunNamesA046() As IList
        ' Same load-once pattern for A046.
        If codeNamesMap.ContainsKey(PayrollTypeKubunA046) = False Then
            Dim makingMediums As IList = GetCode1Names(PayrollTypeKubunA046)
            codeNamesMap.Add(PayrollTypeKubunA046, makingMediums)
        End If
        Return CType(codeNamesMap(PayrollTypeKubunA046), IList)
    End Function
    Public Function GetPayrollTypeKubunNamesA047() As IList
        ' Same load-once pattern for A047.
        If codeNamesMap.ContainsKey(PayrollTypeKubunA047) = False Then
            Dim makingMediums As IList = GetCode1Names(PayrollTypeKubunA047)
            codeNamesMap.Add(PayrollTypeKubunA047, makingMediums)
        End If
        Return CType(codeNamesMap(PayrollTypeKubunA047), IList)
    End Function

    Public Function GetMasterDelCode() As IList
        ' Loaded through GetCode1NamesId and cached under masterDeleteCode.
        If codeNamesMap.ContainsKey(masterDeleteCode) = False Then
            Dim gMasterDelCode As IList = GetCode1NamesId(masterDeleteCode)
            codeNamesMap.Add(masterDeleteCode, gMasterDelCode)
        End If
        Return CType(codeNamesMap(masterDeleteCode), IList)
    End Function

    Public Function GetOfficeKinds() As IList
        ' Loaded through GetCode1NamesId and cached under OfficeKindCode.
        If codeNamesMap.ContainsKey(OfficeKindCode) = False Then
            Dim officeKinds As IList = GetCode1NamesId(OfficeKindCode)
            codeNamesMap.Add(OfficeKindCode, officeKinds)
        End If
        Return CType(codeNamesMap(OfficeKindCode), IList)
    End Function

    Public Function GetReceiveName() As IList
        ' Loaded through GetCode1NamesId and cached under ReceiveName.
        If codeNamesMap.ContainsKey(ReceiveName) = False Then
            Dim receiveNames As IList = GetCode1NamesId(ReceiveName)
            codeNamesMap.Add(ReceiveName, receiveNames)
        End If
        Return CType(codeNamesMap(ReceiveName), IList)
    End Function

    Public Function GetTainnCode(ByVal serviceYM As String) As IList
        ' Replace-on-every-call pattern: whatever month came before, the stored entry becomes the
        ' list for this serviceYM.
        If codeNamesMap.ContainsKey(TainnCode) = False Then
            Dim motionTargets As IList = GetCode1Names(TainnCode, serviceYM)
            codeNamesMap.Add(TainnCode, motionTargets)
        Else
            ' Removal comes first because Hashtable.Add rejects a duplicate key.
            codeNamesMap.Remove(TainnCode)
            Dim motionTargets As IList = GetCode1Names(TainnCode, serviceYM)
            codeNamesMap.Add(TainnCode, motionTargets)
        End If
        Return CType(codeNamesMap(TainnCode), IList)
    End Function

    Public Function GetNPSupportExpenseCodeBeFor202403() As IList
        ' Loaded through GetCode1NamesId; this entry is kept separate from the A101 list fetched
        ' by the next getter.
        If codeNamesMap.ContainsKey(NPSupportExpenseCodeBeFor202403) = False Then
            Dim NPSupportExpenseCodeBeFor202403s As IList = GetCode1NamesId(NPSupportExpenseCodeBeFor202403)
            codeNamesMap.Add(NPSupportExpenseCodeBeFor202403, NPSupportExpenseCodeBeFor202403s)
        End If
        Return CType(codeNamesMap(NPSupportExpenseCodeBeFor202403), IList)
    End Function

    Public Function GetNPSupportExpenseCodeAft202403() As IList
        ' Loaded through GetCode1NamesId and cached under its own code type.
        If codeNamesMap.ContainsKey(NPSupportExpenseCodeAft202403) = False Then
            Dim NPSupportExpenseCodeAft202403s As IList = GetCode1NamesId(NPSupportExpenseCodeAft202403)
            codeNamesMap.Add(NPSupportExpenseCodeAft202403, NPSupportExpenseCodeAft202403s)
        End If
        Return CType(codeNamesMap(NPSupportExpenseCodeAft202403), IList)
    End Function

    ''/' <summary>
    ' 処遇改善加算の区分グループリストを返す
    ' </summary>
    ' <returns>処遇改善加算の区分グループリスト</returns>
    Public Function GetSyoguKaizenKasanListSorts() As IList
        ' Cached on first use through GetCode1Names, like most of the undated getters above.
        If codeNamesMap.ContainsKey(SyoguKaizenKasanListSortCode) = False Then
            Dim syoguKaizenKasanListSorts As IList = GetCode1Names(SyoguKaizenKasanListSortCode)
            codeNamesMap.Add(SyoguKaizenKasanListSortCode, syoguKaizenKasanListSorts)
        End If
        Return CType(codeNamesMap(SyoguKaizenKasanListSortCode), IList)
    End Function

End Class
