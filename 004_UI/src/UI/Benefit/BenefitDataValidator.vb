' Shared validation checks for the benefit-management screens. Each check inspects control values,
' benefit data objects or detail lists and either returns quietly or throws InvalidDataException
' carrying a message code, sometimes with message arguments or the control to point at. The
' control-based checks paint the offending control pink before throwing and reset it to white when
' it passes, so running a check again after a correction clears the highlight.
' CheckDivisionAmountSuppliedLimitOrver is the one exception: it returns a Boolean and leaves the
' reaction to the caller. The checks share no state, and because each one throws, a caller running
' several in sequence stops at the first failure.
Imports Business.Benefit.TO
Imports Business.Benefit
Imports Business
Imports Controller.Benefit
Imports Util
Imports Business.Ledger.MInsurance.TO
Imports Business.Ledger.MUser.TO
Imports CustomControl

Namespace UI.Benefit


    Public Class BenefitDataValidator

        ''' <summary>
        ''' 給付管理台帳作成年月のチェック
        ''' </summary>
        ''' <param name="dateBox">データを入力するCustomDateTime</param>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <remarks></remarks>
        Public Shared Sub CheckFutureDaysStart(ByVal dateBox As CustomControl.CustomDateTime, ByVal serviceMonth As String)


            ' Takes the first six characters of the box's date as a year-month integer; a date
            ' string shorter than six characters or with non-digits there makes Substring or CInt
            ' throw instead of reporting WKN037.
            Dim createServiceMonth As Integer = CInt(dateBox.DominicalDate.Substring(0, 6))

            ' Fails only when the service month is strictly earlier than the box's year-month, so
            ' an equal month passes.
            If CInt(serviceMonth) < createServiceMonth Then

                dateBox.ComboColor = Color.Pink

                Throw New InvalidDataException("WKN037", dateBox)

            Else

                dateBox.ComboColor = Color.White

            End If

        End Sub

        ''' <summary>
        ''' 給付管理台帳作成年月のチェック
        ''' </summary>
        ''' <param name="dateBox">データを入力するCustomDateTime</param>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <remarks></remarks>
        Public Shared Sub CheckFutureDaysEnd(ByVal dateBox As CustomControl.CustomDateTime, ByVal serviceMonth As String)


            Dim createServiceMonth As Integer = CInt(dateBox.DominicalDate.Substring(0, 6))

            ' Mirror of the start check: fails only when the service month is strictly later than
            ' the box's year-month.
            If CInt(serviceMonth) > createServiceMonth Then

                dateBox.ComboColor = Color.Pink

                Throw New InvalidDataException("WKN038", dateBox)

            Else

                dateBox.ComboColor = Color.White

            End If

        End Sub

        ''' <summary>
        ''' 介護マネージャーの存在チェック
        ''' </summary>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <remarks></remarks>
        Public Shared Sub CheckExistCareManager(ByVal serviceMonth As String)

            Dim benefitOfferService As BenefitOfferService = New BenefitOfferService(serviceMonth)

            Dim benefitService As BenefitOfferService.BenefitService = BenefitOfferService.BenefitService.Home

            ' The Home value set above is always overwritten here, so only GetOffer's result
            ' decides whether the check applies.
            benefitService = benefitOfferService.GetOffer()

            ' A registered care manager is required only when the offered service is Home; for any
            ' other result the method returns without looking at the list.
            If benefitService = BenefitOfferService.BenefitService.Home Then

                If CareManagerInfo.GetCareManagers.Count < 1 Then

                    Throw New InvalidDataException("WKW053")

                End If

            End If

        End Sub

        ''' <summary>
        ''' サービス種類名が設定されているかチェック
        ''' </summary>
        ''' <param name="serviceKaindCode">サービス種類コード</param>
        ''' <param name="serviceKaindName">サービス種類名</param>
        ''' <remarks></remarks>
        Public Shared Sub CheckServiceKaindName(ByVal serviceKaindCode As CustomControl.CustomTextBox, ByVal serviceKaindName As CustomControl.CustomTextBox)

            ' A blank name box causes the failure, but the code box is the one highlighted and
            ' passed with the exception.
            If serviceKaindName.Text.Equals("") Then

                serviceKaindCode.BackColor = Color.Pink

                Throw New InvalidDataException("WKN039", serviceKaindCode)

            Else

                serviceKaindCode.BackColor = Color.White

            End If

        End Sub

        ''' <summary>
        ''' 介護給付率管理が存在しているかチェック（処理中表示）
        ''' </summary>
        ''' <param name="basic">受給者データ</param>
        ''' <remarks></remarks>
        Public Shared Sub CheckDataFoundBenefit(ByVal basic As BenefitBasicInfo)

            Dim controller As BenefitController = New BenefitController
            ' Loads the creation entries for the recipient's user, style number and service month;
            ' an empty list passes.
            Dim benefitList As IList = controller.GetCreationInfoListBenefit(basic.GetUser, basic.GetStyleNo, basic.GetServiceMonth)

            For i As Integer = 0 To benefitList.Count - 1

                ' Throws at the first entry whose claim year-month equals "999999" and does not
                ' look at later entries.
                If CType(benefitList(i), BenefitCreationInfo).GetClaimYmm.Equals("999999") Then

                    Throw New InvalidDataException("WKN043")

                End If

            Next

        End Sub

        ''' <summary>
        ''' 明細サービスがデータ存在しているかチェック
        ''' </summary>
        ''' <param name="detailList">明細サービス配列</param>
        ''' <remarks></remarks>
        Public Shared Sub CheckExistenceDetail(ByVal detailList As IList)

            ' An empty detail list is rejected; any count of one or more passes.
            If detailList.Count <= 0 Then

                Throw New InvalidDataException("WKN045")

            End If

        End Sub

        ''' <summary>
        ''' 明細サービス件数オーバーチェック
        ''' </summary>
        ''' <param name="detailList">明細サービス配列</param>
        ''' <remarks></remarks>
        Public Shared Sub CheckMaxRowsDetail(ByVal detailList As IList)
            Dim Arguments(0) As String
            ' The limit is passed as a message argument so the text can show it.
            Arguments(0) = CStr(98)

            ' A count of 98 passes and 99 fails.
            If detailList.Count > 98 Then

                Throw New InvalidDataException("WKN077", Arguments)

            End If

        End Sub

        ''' <summary>
        ''' 0単位サービスがあるかチェック
        ''' </summary>
        ''' <param name="detailList">明細サービス配列</param>
        ''' <remarks></remarks>
        Public Shared Sub CheckZeroBlendDetail(ByVal detailList As IList)

            ' Splits the details by whether the planned units are nonzero. For example, units 120
            ' and 0 give one in each group and throw WK0081, while all-zero, all-nonzero or empty
            ' lists pass.
            Dim oneHavingList As IList = (From obj In detailList
                                          Where CType(obj, BenefitDetailInfo).GetSupplyPlanUnitage <> 0).ToList()
            Dim oneHaving As Integer = oneHavingList.Count
            Dim zeroHavingList As IList = (From obj In detailList
                                           Where CType(obj, BenefitDetailInfo).GetSupplyPlanUnitage = 0).ToList()
            Dim zeroHaving As Integer = zeroHavingList.Count


            If oneHaving > 0 AndAlso zeroHaving > 0 Then

                Throw New InvalidDataException("WK0081")

            End If


        End Sub

        ''' <summary>
        ''' 明細サービス配列で事業所、サービス種類がかぶっているかチェック
        ''' </summary>
        ''' <param name="detailList">明細サービス配列</param>
        ''' <remarks></remarks>
        Public Shared Sub CheckRepetitionKeyDetail(ByVal detailList As IList)

            Dim detailTable As Hashtable = New Hashtable
            Dim arguments(1) As String

            Try

                For Each detailInfo As BenefitDetailInfo In detailList

                    ' The arguments are filled before Add, so when Add throws they name the office
                    ' and service kind of the entry that collided.
                    arguments(0) = detailInfo.GetServiceOfficeName & "（" & detailInfo.GetServiceOfficeNo & "）"
                    arguments(1) = detailInfo.GetServiceKindName & "（" & detailInfo.GetServiceKindCode & "）"
                    ' The key joins the office number and service kind code, so two details with
                    ' the same pair produce the same key.
                    Dim key As String = detailInfo.GetServiceOfficeNo & detailInfo.GetServiceKindCode

                    ' Hashtable.Add throws ArgumentException for a key that is already present;
                    ' that exception, caught below, is how a duplicate is detected.
                    detailTable.Add(key, detailInfo)

                Next

            Catch ex As ArgumentException

                Throw New InvalidDataException("WKN044", arguments)

            End Try

        End Sub

        ''' <summary>
        ''' 特定給付のサービス利用限度区分限度額オーバーチェック
        ''' </summary>
        ''' <param name="terminal">給付終了情報</param>
        ''' <remarks></remarks>
        Public Shared Sub CheckAmountSuppliedLimitOrver(ByVal terminal As BenefitTerminalInfo)

            'サービス利用限度区分限度額オーバー
            If terminal.GetSupplyPlanTotalUnits > terminal.GetAmountSuppliedLimit Then

                Throw New InvalidDataException("WKN046")

            End If

        End Sub

        ''' <summary>
        ''' 特定給付の必要な支援2の区分限度額オーバーチェック
        ''' </summary>
        ''' <param name="terminal">給付終了情報</param>
        ''' <param name="CurrentBasicInfo">受給者給付基本データ</param>
        ''' <remarks></remarks>
        Public Shared Sub CheckSupport2AmountSuppliedLimitOrver(ByVal terminal As BenefitTerminalInfo, ByVal currentBasicInfo As BenefitBasicInfo)

            '必要な支援2区分限度額オーバー

            Dim suppports2UnitPriceLimit As Integer = currentBasicInfo.GetUser.GetInsurance(currentBasicInfo.GetServiceMonth) _
                                                                        .GetInsuranceDivisionPayLimitBase.GetNeedOfSupport2Amount

            If IsNothing(suppports2UnitPriceLimit) Then

                suppports2UnitPriceLimit = 0

            End If


            ' Reports the same message code, WKN046, as the general limit check, so the message
            ' does not tell the two cases apart.
            If terminal.GetSupplyPlanTotalUnits > suppports2UnitPriceLimit Then

                Throw New InvalidDataException("WKN046")

            End If

        End Sub

        ''' <summary>
        ''' 区分限度額オーバーチェック
        ''' </summary>
        ''' <param name="basic">受給者給付基本データ</param>
        ''' <param name="terminal">給付終了情報</param>
        ''' <remarks></remarks>
        Public Shared Function CheckDivisionAmountSuppliedLimitOrver(ByVal basic As BenefitBasicInfo, _
                                                                     ByVal terminal As BenefitTerminalInfo) As Boolean

            Dim sum As Long = terminal.GetSupplyPlanTotalUnits
            ' The limit is looked up by the recipient's care state code in the insurance record
            ' for the service month.
            Dim limit As Long = basic.GetUser.GetInsurance(basic.GetServiceMonth).GetInsuranceDivisionPayLimit(basic.GetCareStateCode)
            ' Returns True for over-limit rather than throwing; a sum equal to the limit returns
            ' False.
            If sum > limit Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' 種類限度額のオーバーチェック
        ''' </summary>
        ''' <param name="basic">受給者給付基本データ</param>
        ''' <param name="detailList">サービス要供給情報</param>
        ''' <remarks></remarks>
        Public Shared Sub CheckKindAmountSuppliedLimitOrver(ByVal basic As BenefitBasicInfo, ByVal detailList As IList)

            Dim serviceKindTable As Hashtable = New Hashtable

            'サービス種類別に単位数をサマリーする
            For Each detailInfo As BenefitDetailInfo In detailList

                ' Builds a running total of planned units per service kind code. Remove followed
                ' by Add replaces the stored total, since Add alone would throw on the existing
                ' key. Example: two rows of kind A with 300 and 200 units store 500 under A.
                If serviceKindTable.Contains(detailInfo.GetServiceKindCode) Then
                    Dim summaryUnit As Long = CLng(serviceKindTable(detailInfo.GetServiceKindCode))
                    summaryUnit = summaryUnit + detailInfo.GetSupplyPlanUnitage

                    serviceKindTable.Remove(detailInfo.GetServiceKindCode)
                    serviceKindTable.Add(detailInfo.GetServiceKindCode, summaryUnit)
                Else
                    serviceKindTable.Add(detailInfo.GetServiceKindCode, detailInfo.GetSupplyPlanUnitage)
                End If
            Next

            'サービス種類別に限度額とチェック

            For Each keyCode As String In serviceKindTable.Keys

                Dim limitFlag As Boolean = True
                Dim summaryUnit As Long = CLng(serviceKindTable(keyCode))
                '給付対象サービス種類は保険者が指定した限度額を認定データに依存しないため
                Dim insuranceService As InsuranceService = basic.GetUser.GetInsurance(basic.GetServiceMonth).GetInsuranceService(keyCode)
                ' Service kinds with no insurance service record for the month are skipped without
                ' a limit check.
                If insuranceService Is Nothing Then
                    '対象でないサービス種類は無視する。
                    limitFlag = False
                End If
                '種類限度額の比較対象サービス種類対応データか？
                If limitFlag = True AndAlso (New DataController).GetServiceKind(keyCode, basic.GetServiceMonth).CanAmountKindProvisionLimit = False Then
                    limitFlag = False
                End If

                If limitFlag = True Then

                    '要供給保険者サービス利用限度区分より取得
                    'サービス利用限度区分がない場合は支援2で再検索
                    Dim supportLimit As Long = insuranceService.GetInsuranceServiceKindPayLimit(basic.GetCareStateCode)
                    ' A zero limit for the recipient's care state falls back to the larger of the
                    ' limits stored for codes "13" and "25". For example, 400 and 600 give 600,
                    ' and equal values take the second.
                    If supportLimit = 0 Then
                        'サービス種類表から直接とる
                        Dim sup1 As Long = insuranceService.GetInsuranceServiceKindPayLimit("13")
                        Dim sup2 As Long = insuranceService.GetInsuranceServiceKindPayLimit("25")
                        If sup1 > sup2 Then
                            supportLimit = sup1
                        Else
                            supportLimit = sup2
                        End If
                    End If

                    ' The first kind whose total exceeds its limit throws, and the message
                    ' arguments carry the kind name and the limit with comma separators; Hashtable
                    ' key order is unspecified, so which kind is reported first when several
                    ' exceed is not fixed.
                    If summaryUnit > supportLimit Then

                        Dim arguments(1) As String

                        'サービス種類名
                        arguments(0) = insuranceService.GetServiceKindName
                        '種類限度額
                        arguments(1) = StringConverter.ToCommaEditZeroToZero(supportLimit)

                        Throw New InvalidDataException("WKN047", arguments)

                    End If
                End If

            Next

        End Sub

        ''' <summary>
        ''' 介護マネージャー名必須チェック
        ''' </summary>
        ''' <param name="comboBox1">介護マネージャー所属事業所コンボボックス</param>
        ''' <param name="comboBox2">介護マネージャー名コンボボックス</param>
        ''' <remarks></remarks>
        Public Shared Sub CheckRequireCareManager(ByVal comboBox1 As CustomComboBox, ByVal comboBox2 As CustomComboBox)

            ' A manager name is required only when the office combo has an item at index 1 or
            ' higher. Index 0 or no selection in the first combo lets an empty second combo pass.
            If comboBox1.SelectedIndex >= 1 AndAlso comboBox2.SelectedIndex < 0 Then

                comboBox2.BackColor = Color.Pink

                Throw New InvalidDataException("WKN102", comboBox2)

            Else

                comboBox2.BackColor = Color.White

            End If

        End Sub

        ''' <summary>
        ''' 公費の事前登録がされているかチェック
        ''' </summary>
        ''' <param name="user">被保険者データ</param>
        ''' <param name="serviceMonth">対象月</param>
        Public Shared Sub CheckPublicAssistance(ByVal user As User, ByVal serviceMonth As String)
            ' Users for whom IsLifeInsurance is False skip the check entirely.
            If user.IsLifeInsurance = True Then
                Dim exit1 As Boolean = True
                Dim publicExpenses As IList = user.GetUserPublicExpenses(serviceMonth)
                ' Stops scanning at the first public expense whose law number is "12". If none
                ' matches, including when the month has no public expenses at all, WKN123 is
                ' thrown.
                For Each item As UserPublicExpense In publicExpenses

                    '生活保護受給者の場合は後のチェックは必要ない
                    If item.GetPublicExpense.GetLawNo.Equals("12") Then

                        exit1 = False
                        Exit For

                    End If

                Next
                If exit1 Then
                    '公費未設定エラー
                    Throw New InvalidDataException("WKN123")
                End If
            Else
                '生保以外はここに来るはずがない
            End If
        End Sub

    End Class

End Namespace
