' Shared validation routines for benefit-fee creation input, each of which either returns quietly
' or throws InvalidDataException carrying a message code, plus either the control to blame or
' message parameters. Checks tied to an input control paint it pink on failure and white on
' success, so running a check again also clears earlier highlighting. Several checks read stored
' data through BenefitController, DataController, BenefitOfferService, CareManagerInfo or the
' user's insurance records for the service month, while others only inspect the lists or controls
' passed in. The checks do not depend on one another. CheckDivisionAmountSuppliedLimitOrver is the
' exception to throwing: it returns a flag and leaves the decision to its caller.
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MUser.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Controller.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Util
Imports Solratra.Zalvaria.Jigyosyo.UI
Imports GrapeCity.Win.Editors
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MInsurance.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Master.TO

Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit

    ''' <summary>
    ''' 給付費データバリデートクラス
    ''' </summary>
    ''' <remarks></remarks>
    Public Class BenefitDataValidator

        ''' <summary>
        ''' 給付費作成入力の交付開始日を設定する際のバリデートチェック処理を行います。
        ''' </summary>
        ''' <param name="dateBox">対象コントロール</param>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <remarks></remarks>
        Public Shared Sub CheckFutureDaysStart(ByVal dateBox As GcDateTime, ByVal serviceMonth As String)

            'サービス提供年月が操作対象年月より未来であればエラーとする
            Dim controlDate As Integer = CInt(DateUtil.ToDominicalDate(dateBox.Text, True).Substring(0, 6))
            ' The first six characters of the converted date text are parsed with CInt and
            ' compared numerically with serviceMonth, so non-numeric text makes CInt throw before
            ' any colouring. The check fails only when the service month is later than the date's
            ' month: service month 202404 against a date prefix of 202405 passes, but against
            ' 202403 it throws N037. An equal month passes.
            If CInt(serviceMonth) < controlDate Then
                dateBox.BackColor = Color.Pink
                Throw New InvalidDataException("N037", dateBox)
            Else
                dateBox.BackColor = Color.White
            End If

        End Sub

        ''' <summary>
        ''' 給付費作成入力の交付終了日を設定する際のバリデートチェック処理を行います。
        ''' </summary>
        ''' <param name="dateBox">対象コントロール</param>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <remarks></remarks>
        Public Shared Sub CheckFutureDaysEnd(ByVal dateBox As GcDateTime, ByVal serviceMonth As String)

            'サービス提供年月が操作対象年月より過去であればエラーとする
            Dim controlDate As Integer = CInt(DateUtil.ToDominicalDate(dateBox.Text, False).Substring(0, 6))
            ' The mirror of the start-date check: it fails only when the service month is later
            ' than the end date's month. Service month 202404 against an end date prefix of 202403
            ' throws N038, while a prefix of 202404 or later passes.
            If CInt(serviceMonth) > controlDate Then
                dateBox.BackColor = Color.Pink
                Throw New InvalidDataException("N038", dateBox)
            Else
                dateBox.BackColor = Color.White
            End If

        End Sub

        ''' <summary>
        ''' 介護予防サービス計画費にて、介護予防支援事業所の入力を行ってください。
        ''' </summary>
        ''' <remarks></remarks>
        Public Shared Sub CheckExistCareManager(ByVal serviceMonth As String)
            ' The care-manager requirement applies only when the offer kind for this service month
            ' is PLANNING. For every other offer kind the method returns without querying care
            ' managers.
            Dim service As New BenefitOfferService(serviceMonth)
            If service.GetOffer() = BenefitOfferService.BenefitService.PLANNING Then
                ' W053 is raised when the care-manager list is empty. Any count of one or more
                ' passes.
                If CareManagerInfo.GetCareManagers.Count < 1 Then
                    Throw New InvalidDataException("W053")
                End If
            End If
        End Sub

        ''' <summary>
        ''' 国保連種類が空の場合にエラーとする。
        ''' </summary>
        ''' <remarks></remarks>
        Public Shared Sub CheckServiceKaindName(ByVal serviceKaindCode As GcTextBox, ByVal serviceKaindName As GcTextBox)
            'サービス種類が空の場合チェックする
            If serviceKaindName.Text.Equals("") Then
                ' Emptiness is tested on the name box, but the code box is the one highlighted and
                ' handed to the exception, so attention goes to the code entry. Only an exact
                ' empty string fails; whitespace passes.
                serviceKaindCode.BackColor = Color.Pink
                Throw New InvalidDataException("N039", serviceKaindCode)
            Else
                serviceKaindCode.BackColor = Color.White
            End If
        End Sub

        ''' <summary>
        ''' 給付費のデータを取得できない場合は、エラーとする
        ''' </summary>
        ''' <remarks>
        ''' ①給付費明細マスタにデータがない場合
        ''' </remarks>
        Public Shared Sub CheckDataFoundBenefit(ByVal basic As BenefitBasicInfo)
            Dim controller As New BenefitController
            ' Creation entries are fetched by user, style number and service month. An empty list
            ' passes silently.
            Dim list As IList = controller.GetCreationInfoListBenefit(basic.GetUser, basic.GetStyleNo, basic.GetServiceMonth)
            For index As Integer = 0 To list.Count - 1
                Dim creationInfo As BenefitCreationInfo = CType(list.Item(index), BenefitCreationInfo)
                ' A claim year-month of "999999" marks an entry as deleted, and the first such
                ' entry aborts the check with N043.
                If creationInfo.GetClaimYmm().Equals("999999") Then
                    '削除済みの場合、エラー
                    Throw New InvalidDataException("N043")
                End If
            Next
        End Sub

        ''' <summary>
        ''' 明細データの存在チェックを行う。
        ''' </summary>
        ''' <param name="detailList"></param>
        ''' <remarks>
        ''' 明細データが存在しない場合は、エラーとする
        ''' </remarks>
        Public Shared Sub CheckExistenceDetail(ByVal detailList As IList)

            ' An empty detail list is rejected with N045.
            If detailList.Count <= 0 Then
                Throw New InvalidDataException("N045")
            End If

        End Sub

        ''' <summary>
        ''' 明細データ数が98件を超える場合、エラーとする
        ''' </summary>
        ''' <param name="detailList">明細データ一覧</param>
        ''' <remarks></remarks>
        Public Shared Sub CheckMaxRowsDetail(ByVal detailList As IList)

            '明細件数が98件を超える場合、エラーとする
            Dim param() As String = New String(0) {}
            ' The limit appears twice, once as the message parameter and once in the comparison,
            ' so both must be changed together. With a limit of 98, 98 rows pass and 99 throw
            ' N077.
            param(0) = CStr(98)
            If detailList.Count > 98 Then
                Throw New InvalidDataException("N077", param)
            End If

        End Sub

        ''' <summary>
        ''' 明細データの重複をチェックする。
        ''' </summary>
        ''' <param name="detailList">明細データ一覧</param>
        ''' <remarks>
        ''' ①事業所＋サービス種類にてデータの重複をチェックする
        ''' ②データが重複していた場合エラーとする
        ''' </remarks>
        Public Shared Sub CheckRepetitionKeyDetail(ByVal detailList As IList)

            ' Duplicate detection relies on Hashtable.Add throwing ArgumentException when the same
            ' key is added a second time.
            Dim map As New Hashtable
            Dim param() As String = New String(1) {}

            Try

                For Each detail As BenefitDetailInfo In detailList

                    ' The message parameters are filled before Add, so when Add throws they still
                    ' describe the row that repeated an earlier key.
                    param(0) = detail.GetServiceOfficeName() & "（" & detail.GetServiceOfficeNo() & "）"
                    param(1) = detail.GetServiceKindName() & "（" & detail.GetServiceKindCode() & "）"

                    ' The key is the office number followed directly by the service kind code, so
                    ' a duplicate means the same office and kind appear in two rows.
                    Dim key As String = detail.GetServiceOfficeNo() & detail.GetServiceKindCode()

                    map.Add(key, detail)

                Next

            Catch ex As System.ArgumentException
                Throw New InvalidDataException("N044", param)
            End Try


        End Sub

        ''' <summary>
        ''' 給付費のサービス提供可能量オーバーのエラーチェックを行う
        ''' </summary>
        ''' <param name="terminal">明細データ</param>
        ''' <remarks>
        ''' ①入力された給付額・保険単位数が各情報の前月までに提供された量を超える場合にエラーを発生させる。
        ''' </remarks>
        Public Shared Sub CheckAmountSuppliedLimitOrver(ByVal terminal As BenefitTerminalInfo)
            ' The check fails only when planned total units strictly exceed the supplied limit;
            ' equal values pass.
            If terminal.GetSupplyPlanTotalUnits > terminal.GetAmountSuppliedLimit() Then
                Throw New InvalidDataException("N046")
            End If
        End Sub

        ''' <summary>
        ''' 給付費の支援２実際単位数の合計サービス提供可能量オーバーのエラーチェックを行う
        ''' </summary>
        ''' <param name="terminal">明細データ</param>
        ''' <remarks></remarks>
        Public Shared Sub CheckSupport2AmountSuppliedLimitOrver(ByVal terminal As BenefitTerminalInfo, ByVal currentBasicInfo As BenefitBasicInfo)

            Dim support2Amount As Integer = currentBasicInfo.GetUser.GetInsurance(currentBasicInfo.GetServiceMonth).GetInsuranceDivisionPayLimitBase.GetNeedOfSupport2Amount
            If IsNothing(support2Amount) Then
                support2Amount = 0
            End If

            ' The limit here is the support-2 amount from the pay-limit base of the user's
            ' insurance for the service month. A failure reuses code N046.
            If terminal.GetSupplyPlanTotalUnits > support2Amount Then
                Throw New InvalidDataException("N046")
            End If

        End Sub

        ''' <summary>
        ''' 給付費の区分単位数支給限度基準額オーバーのエラーチェックを行う
        ''' </summary>
        ''' <param name="basic">給付費基本情報</param>
        ''' <param name="terminal">給付費端末情報データ</param>
        ''' <returns>区分単位数を超過しているかのフラグ(true:超過している)</returns>
        ''' <remarks>
        ''' ①給付費基本情報から、介護認定区分コードより支給限度額を取得する。(利用者の場合、介護保険加入前レコード)
        ''' ②給付費端末情報に入力された提供量と①から取得した支給限度額を比較する。
        ''' </remarks>
        Public Shared Function CheckDivisionAmountSuppliedLimitOrver( _
                    ByVal basic As BenefitBasicInfo, ByVal terminal As BenefitTerminalInfo) As Boolean

            ' 提供量
            Dim supplyAmount As Long = terminal.GetSupplyPlanTotalUnits()
            ' 支給限度額
            Dim limitAmount As Long = _
                basic.GetUser.GetInsurance(basic.GetServiceMonth).GetInsuranceDivisionPayLimit(basic.GetCareStateCode)

            ' The limit is looked up by the basic info's care state code in the insurance for the
            ' service month. An equal amount returns False.
            If supplyAmount > limitAmount Then
                Return True
            End If

            Return False

        End Function

        ''' <summary>
        ''' 給付費の種類単位数支給限度基準額オーバーのエラーチェックを行う
        ''' </summary>
        ''' <param name="basic">給付費基本情報</param>
        ''' <param name="detailList">給付費明細リスト</param>
        ''' <remarks></remarks>
        Public Shared Sub CheckKindAmountSuppliedLimitOrver(ByVal basic As BenefitBasicInfo, ByVal detailList As IList)

            '種類コードで集計をとる
            Dim tableAmount As New Hashtable
            ' Units are summed per service kind code. For example, two kind-11 rows of 300 and 200
            ' units leave 500 under key 11. Removing and re-adding the key acts as an overwrite.
            For Each detail As BenefitDetailInfo In detailList
                If tableAmount.Contains(detail.GetServiceKindCode) Then
                    '既にサービス種類コードが追加されていれば、今回の単位数を加算する
                    Dim sumAmount As Long = CLng(tableAmount(detail.GetServiceKindCode))
                    sumAmount = sumAmount + detail.GetSupplyPlanUnitage
                    tableAmount.Remove(detail.GetServiceKindCode)
                    tableAmount.Add(detail.GetServiceKindCode, sumAmount)
                Else
                    '今回が初サービスの場合
                    tableAmount.Add(detail.GetServiceKindCode, detail.GetSupplyPlanUnitage)
                End If
            Next

            ' A kind is skipped when the user's insurance has no service record for it, or when
            ' its service-kind master says no kind limit applies. isContinue carries that decision
            ' through to the later steps.
            For Each serviceKindCode As String In tableAmount.Keys

                Dim isContinue As Boolean = True

                Dim sumAmount As Long = CLng(tableAmount(serviceKindCode))
                Dim serviceInfo As InsuranceService = basic.GetUser.GetInsurance(basic.GetServiceMonth).GetInsuranceService(serviceKindCode)
                If serviceInfo Is Nothing Then
                    isContinue = False
                End If

                '基準額のチェックを行わない種類であれば、チェックをスキップする
                If isContinue Then
                    Dim serviceKindMaster As ServiceKind
                    ' A new DataController is created for each kind that reaches this step.
                    Dim benefitController As New DataController
                    serviceKindMaster = benefitController.GetServiceKind(serviceKindCode, basic.GetServiceMonth)
                    If Not serviceKindMaster.CanAmountKindProvisionLimit Then
                        '基準額のチェックを行わないため処理をスキップ
                        isContinue = False
                    End If
                End If

                If isContinue Then
                    ' 限度額取得
                    Dim serviceKindPayLimit As Long = _
                        serviceInfo.GetInsuranceServiceKindPayLimit(basic.GetCareStateCode)
                    ' A zero limit for the user's care state falls back to the larger of the
                    ' limits stored under codes "13" and "25". For example, 1000 and 1500 give
                    ' 1500; when the two are equal, the "25" value is used.
                    If serviceKindPayLimit = 0 Then
                        Dim serviceKindPayLimit13 As Long = _
                        serviceInfo.GetInsuranceServiceKindPayLimit("13")
                        Dim serviceKindPayLimit25 As Long = _
                        serviceInfo.GetInsuranceServiceKindPayLimit("25")

                        If serviceKindPayLimit13 > serviceKindPayLimit25 Then
                            serviceKindPayLimit = serviceKindPayLimit13
                        Else
                            serviceKindPayLimit = serviceKindPayLimit25
                        End If
                    End If
                    ' The first kind whose summed units exceed its limit throws N047 with the kind
                    ' name and the comma-formatted limit. Hashtable enumeration order is not
                    ' fixed, so when several kinds exceed their limits, which one is reported is
                    ' not fixed either.
                    If sumAmount > serviceKindPayLimit Then
                        Dim param(1) As String
                        param(0) = serviceInfo.GetServiceKindName
                        param(1) = StringConverter.ToCommaEditZeroToZero(serviceKindPayLimit)
                        Throw New InvalidDataException("N047", param)
                    End If
                End If
            Next

        End Sub

        ''' <summary>
        ''' 給付費作成 個別給付費明細画面の単位数/保険給付額に１つでも入力されているかチェックする。
        ''' </summary>
        ''' <param name="comboBox1">単位数コンボ</param>
        ''' <param name="comboBox2">保険給付額コンボ</param>
        ''' <remarks>
        ''' ①単位数が入力されているのに、保険給付額が選択されていない場合エラーとする。
        ''' </remarks>
        Public Shared Sub CheckRequireCareManager(ByVal comboBox1 As GcComboBox, ByVal comboBox2 As GcComboBox)

            ' SelectedIndex is negative when nothing is selected. The error arises only when the
            ' first combo has a selection and the second does not; every other combination resets
            ' the second combo to white.
            If comboBox1.SelectedIndex >= 0 AndAlso comboBox2.SelectedIndex < 0 Then
                comboBox2.BackColor = Color.Pink
                Throw New InvalidDataException("N102", comboBox2)
            Else
                comboBox2.BackColor = Color.White
            End If

        End Sub

        ''' <summary>
        ''' 公費予算マスタに生保（法番号:12)が登録されていない場合、エラーとする。
        ''' </summary>
        ''' <param name="user"></param>
        ''' <remarks></remarks>
        Public Shared Sub CheckPublicAssistance(ByVal user As User, ByVal serviceMonth As String)
            ' Users for whom IsLifeInsurance is false skip this check entirely.
            If Not user.IsLifeInsurance Then
                Exit Sub
            End If
            '生保の公費予算マスタがあるか否か
            Dim isExistence As Boolean = True
            Dim userPublicExpenseList As IList
            userPublicExpenseList = user.GetUserPublicExpenses(serviceMonth)

            ' isExistence starts True and is set False once an expense with law number "12" is
            ' found, so True at the end means none was found. An empty expense list therefore
            ' throws N123.
            For Each obj As UserPublicExpense In userPublicExpenseList
                If obj.GetPublicExpense.GetLawNo.Equals("12") Then
                    isExistence = False
                    Exit For
                End If
            Next
            If isExistence = True Then
                Throw New InvalidDataException("N123")
            End If
        End Sub

    End Class

End Namespace
