' Validates the rows ticked in two grids, builds and saves an invoice for each ticked user, and
' reports problems by throwing InvalidDataException with message codes. The condition grid holds
' InvoiceSevenSOConditions objects in column 4, and the "before" grid holds
' InvoiceSevenSOCreationUser objects in column 6; the Check methods read these, and DoPreservation
' crosses every ticked user with every ticked condition to build detail lines and totals through
' the controllers. After saving, the three grids are reloaded and the tab is switched to match the
' outcome. The rest of the file handles form closing and return, the display-order combo, the
' service-month check that leads to DoCreation2, and opening the office ledger.
Imports System.Math

Imports UI.Common
Imports Business.Ledger.MUser.TO
Imports Business.ControlMaster.TO
Imports Business.Benefit
Imports Business.Benefit.TO
Imports Business.Sender.TO
Imports Business.Master.TO
Imports Business.Ledger.MOffice.TO
Imports Business.Invoice.TO

Namespace UI.Benefit
Partial Public Class InvoiceSevenSOUserListControl
    Inherits System.Windows.Forms.Form
    Implements IMenuClosingHandler

    ''' <summary>
    ''' Requires at least one ticked row in the condition grid (column 0 is the check cell); an
    ''' empty grid also throws WKN164.
    ''' </summary>
    Private Sub CheckConditionInvoiceSevenSOList()

        Dim isChecked As Boolean = False
        For row As Integer = 0 To spr_ConditionInvoiceSevenSO.RowCount() - 1
            If CType(spr_ConditionInvoiceSevenSO.Rows(row).Cells(0).Value, Boolean) Then
                isChecked = True
                Exit For
            End If
        Next

        If Not isChecked Then
            Throw New InvalidDataException("WKN164")
        End If

    End Sub

    ''' <summary>
    ''' Stops at the first ticked row that fails a check. Before throwing, it selects and colours
    ''' that row and records it as the active row, so the screen shows which user is at fault;
    ''' WKN165 is thrown only when no row is ticked at all.
    ''' </summary>
    Private Sub CheckBeforeInvoceSevenSOList()

        Dim serviceMonth As String = Util.DateUtil.ToDominicalMonth(idt_ServiceMonth.JapaneseDate)
        Dim isChecked As Boolean = False

        For row As Integer = 0 To spr_BeforeInvoiceSevenSO.RowCount() - 1
            If CType(spr_BeforeInvoiceSevenSO.Rows(row).Cells(0).Value, Boolean) Then
                isChecked = True

                Dim user As InvoiceSevenSOCreationUser = CType(spr_BeforeInvoiceSevenSO.Rows(row).Cells(6).Value, InvoiceSevenSOCreationUser)

                Dim userTo As User = user.GetUser()

                ' An empty care-state kind code fails with WKN099 no matter what insurance the
                ' user has.
                If user.GetCareStateKaindCode.Equals("") Then

                    SetSheetViewAddSelection(spr_BeforeInvoiceSevenSO, row)
                    SetSelectBackColorToBeforeInvoiceSevenSOList(row)
                    beforeInvoiceSevenSOActiveRow = row
                    Throw New InvalidDataException("WKN099")
                ElseIf userTo.IsLifeInsurance() Then
                    ' A life-insurance user passes only if one of their public expenses for the
                    ' service month has law number "12"; a user with no public expenses at all
                    ' fails with WKN123.
                    Dim flag As Boolean = True
                    For Each userPub As UserPublicExpense In userTo.GetUserPublicExpenses(serviceMonth)
                        If userPub.GetPublicExpense.GetLawNo.Equals("12") Then
                            flag = False
                            Exit For
                        End If
                    Next
                    If flag Then
                        SetSheetViewAddSelection(spr_BeforeInvoiceSevenSO, row)
                        SetSelectBackColorToBeforeInvoiceSevenSOList(row)
                        beforeInvoiceSevenSOActiveRow = row
                        Throw New InvalidDataException("WKN123")
                    End If
                End If
            End If
        Next

        If Not isChecked Then
            Throw New InvalidDataException("WKN165")
        End If

    End Sub

    ''' <summary>
    ''' Collects the names (column 1) of ticked rows whose insurer column (column 5) equals
    ''' HOKENSYAFUKUSU. Each name goes on its own line behind a full-width space and bullet, and
    ''' WKW086 is thrown with that list. Example: with ten rows and only rows 2 and 7 matching, the
    ''' count reaches 2 and the throw happens at row 9, the last row, with two names; with six
    ''' matches it throws at the fifth, so the list never holds more than five names.
    ''' </summary>
    Private Sub CheckJusyochiInfos()

        Dim serviceMonth As String = Util.DateUtil.ToDominicalMonth(idt_ServiceMonth.JapaneseDate)

        Dim lineFeedCodeBase As String = System.Environment.NewLine
        Dim mSpaceAndBullet As String = "　・"

        Dim maxData As Integer = 5

        Dim hokensyaFukusuRows As Integer = 0

        ' parameter(0) starts as Nothing; VB string concatenation treats Nothing as an empty
        ' string, so the first += yields just the first line.
        Dim parameter(0) As String

        Dim hokensyaFukusuFlg As Boolean = False
        For row As Integer = 0 To spr_BeforeInvoiceSevenSO.RowCount() - 1
            If CBool(spr_BeforeInvoiceSevenSO.Rows(row).Cells(0).Value) Then

                Dim user As InvoiceSevenSOCreationUser = CType(spr_BeforeInvoiceSevenSO.Rows(row).Cells(6).Value, InvoiceSevenSOCreationUser)

                Dim shimei As String = CStr(spr_BeforeInvoiceSevenSO.Rows(row).Cells(1).Value)

                Dim hokensya As String = CStr(spr_BeforeInvoiceSevenSO.Rows(row).Cells(5).Value)


                If hokensya.Equals(HOKENSYAFUKUSU) Then '保険者複数あり

                    parameter(0) += mSpaceAndBullet + shimei + lineFeedCodeBase

                    hokensyaFukusuRows += 1
                    hokensyaFukusuFlg = True

                End If

            End If

            ' This test runs for every row, ticked or not, so once a match has been seen, reaching
            ' the last row throws even if that row is unticked.
            If hokensyaFukusuFlg Then
                If hokensyaFukusuRows = maxData OrElse (row = spr_BeforeInvoiceSevenSO.RowCount() - 1) Then

                    Throw New InvalidDataException("WKW086", parameter)

                End If
            End If

        Next


    End Sub

    ''' <summary>
    ''' Works in two passes over the ticked users. The first pass looks for a user/condition pair
    ''' whose service has no need-of-care value for the user's care level; if one is found, the
    ''' second pass adds no detail lines for anyone and WK0066 is thrown at the end. The second pass
    ''' builds the invoice style, detail lines and totals for each user and saves them. Lookup
    ''' failures and business errors are gathered per user, so the other users still get processed.
    ''' </summary>
    Private Sub DoPreservation()
        Dim serviceMonth As String = Util.DateUtil.ToDominicalMonth(idt_ServiceMonth.JapaneseDate)

        Dim dataController As New Controller.Benefit.DataController()
        Dim isoController As New Controller.Benefit.InvoiceSevenSOController()

        Dim creationUserList As IList = New ArrayList()
        Dim hokensyaFukusuList As IList = New ArrayList()

        Dim flag As Boolean = False

        Dim okFlg As Boolean = False


        Dim sevicePeriodStage As Boolean = False

        ' Parameters for WK0066: index 0 is the care-state name, 1 is the insurer number and 2 is
        ' "kindcode-itemcode".
        Dim hokensyaSyugoCd(2) As String

        For row As Integer = 0 To spr_BeforeInvoiceSevenSO.RowCount() - 1
            If CBool(spr_BeforeInvoiceSevenSO.Rows(row).Cells(0).Value) Then '選択状態の場合
                Dim infoUser As InvoiceSevenSOCreationUser = CType(spr_BeforeInvoiceSevenSO.Rows(row).Cells(6).Value, InvoiceSevenSOCreationUser)

                Dim needOfCareList As IList = New ArrayList()

                For row2 As Integer = 0 To spr_ConditionInvoiceSevenSO.RowCount() - 1
                    If CBool(spr_ConditionInvoiceSevenSO.Rows(row2).Cells(0).Value) Then '選択状態の場合
                        Dim infoCond As InvoiceSevenSOConditions = CType(spr_ConditionInvoiceSevenSO.Rows(row2).Cells(4).Value, InvoiceSevenSOConditions)
                        If Not needOfCareList.Contains(infoCond.GetServiceKindCode() + infoCond.GetServiceItemCode()) Then
                            Dim srvList As EnterpriseService = New EnterpriseService()

                            ' The service is looked up by the insurer number when present,
                            ' otherwise by the insurance number; the same rule is used again in
                            ' the second pass.
                            If Not infoUser.GetHokensyaNo.Equals("") Then
                                srvList = dataController.GetEnterpriseService(infoCond.GetServiceKindCode(), infoCond.GetServiceItemCode(), serviceMonth, infoUser.GetHokensyaNo)
                            Else
                                srvList = dataController.GetEnterpriseService(infoCond.GetServiceKindCode(), infoCond.GetServiceItemCode(), serviceMonth, infoUser.GetInsuranceNo)
                            End If
                            If Not srvList Is Nothing Then
                                ' Care-state codes 21 to 25 pick NeedOfCare1 to NeedOfCare5 (care
                                ' levels 1 to 5, per the comments). The flag is set only when that
                                ' value is empty or "0"; any other value, a null service or a code
                                ' outside 21 to 25 leaves it unset.
                                Select Case infoUser.GetCareStateKaindCode
                                    Case "21"
                                        '要介護１の場合
                                        If Not String.IsNullOrEmpty(srvList.GetNeedOfCare1) Then
                                            If srvList.GetNeedOfCare1 <> "0" Then
                                                Exit Select
                                            End If
                                        End If
                                        sevicePeriodStage = True
                                    Case "22"
                                        '要介護２の場合
                                        If Not String.IsNullOrEmpty(srvList.GetNeedOfCare2) Then
                                            If srvList.GetNeedOfCare2 <> "0" Then
                                                Exit Select
                                            End If
                                        End If
                                        sevicePeriodStage = True
                                    Case "23"
                                        '要介護３の場合
                                        If Not String.IsNullOrEmpty(srvList.GetNeedOfCare3) Then
                                            If srvList.GetNeedOfCare3 <> "0" Then
                                                Exit Select
                                            End If
                                        End If
                                        sevicePeriodStage = True
                                    Case "24"
                                        '要介護４の場合
                                        If Not String.IsNullOrEmpty(srvList.GetNeedOfCare4) Then
                                            If srvList.GetNeedOfCare4 <> "0" Then
                                                Exit Select
                                            End If
                                        End If
                                        sevicePeriodStage = True
                                    Case "25"
                                        '要介護5の場合
                                        If Not String.IsNullOrEmpty(srvList.GetNeedOfCare5) Then
                                            If srvList.GetNeedOfCare5 <> "0" Then
                                                Exit Select
                                            End If
                                        End If
                                        sevicePeriodStage = True
                                End Select
                                If sevicePeriodStage = True Then
                                    hokensyaSyugoCd(0) = infoUser.GetCareStateKaindName
                                    ' When the user's insurer number differs from the condition's,
                                    ' the insurance number is reported instead, cut to its last
                                    ' six characters if it is eight long; for example "12345678"
                                    ' becomes "345678".
                                    If infoUser.GetHokensyaNo.Equals(infoCond.GetInsuranceNo) Then
                                        hokensyaSyugoCd(1) = infoUser.GetHokensyaNo
                                    Else
                                        If infoUser.GetInsuranceNo.Length = 8 Then
                                            hokensyaSyugoCd(1) = infoUser.GetInsuranceNo.Substring(2, 6)
                                        Else
                                            hokensyaSyugoCd(1) = infoUser.GetInsuranceNo
                                        End If
                                    End If
                                    hokensyaSyugoCd(2) = infoCond.GetServiceKindCode + "-" + infoCond.GetServiceItemCode
                                    ' Leaves the condition loop at the first hit, and the check
                                    ' below then leaves the user loop, so only one pair is
                                    ' reported.
                                    Exit For
                                End If
                            End If
                        End If
                    End If
                Next

                If sevicePeriodStage Then
                    Exit For
                End If

            End If
        Next

        For beforeRow As Integer = 0 To spr_BeforeInvoiceSevenSO.RowCount() - 1

            Dim isChecked As Boolean = CBool(spr_BeforeInvoiceSevenSO.Rows(beforeRow).Cells(0).Value) '選択状態の場合

            ' Both totals reset for each user: total_count sums the service units of the details,
            ' and total_public_count sums the public-expense units held in slot 1.
            Dim total_count As Long = 0
            Dim total_public_count As Long = 0

            If isChecked Then
                Dim user As InvoiceSevenSOCreationUser = CType(spr_BeforeInvoiceSevenSO.Rows(beforeRow).Cells(6).Value, InvoiceSevenSOCreationUser)

                ' flag stays True only if no ticked condition passes the insurer matching below.
                ' In that case the user's insurer number is added to hokensyaFukusuList after the
                ' loop.
                flag = True

                Try
                    'ステータス作成
                    Dim TO_User As User = dataController.GetUser(user.GetInsuredNo(), user.GetInsuranceNo())

                    Dim styleISO As IStyleInvoiceSevenSO = isoController.CreateStyleInvoiceSevenSO(serviceMonth, "28", user, TO_User)

                    '請求書基本情報の設定
                    Dim areaPriceMaster As AreaPriceMaster = isoController.checkAreaPriceMaster(user.GetInsuranceNo(), user.GetHokensyaNo, "AF", serviceMonth)

                    Dim basicInfo As BasicInfo = styleISO.GetBasicInfo
                    ' With the insured benefit rate forced to 0, the limit benefit rate worked out
                    ' later equals benefit rate 1.
                    basicInfo.SetInsureBenefitRate(0)

                    ' Fills the public-expense slots. For a life-insurance user, the first expense
                    ' with law "12" is added, followed by two blank entries, giving three; if no
                    ' law "12" expense exists, only the two blanks are added. In every other case
                    ' three blanks are added.
                    If TO_User.IsLifeInsurance Then
                        Dim userPublicExpenses As IList = styleISO.GetUserPublicExpenseList()
                        '障害者との公費の場合
                        If userPublicExpenses.Count > 0 Then
                            For Each userPublicExpense As UserPublicExpense In userPublicExpenses
                                If userPublicExpense.GetPublicExpense.GetLawNo.Equals("12") Then
                                    '公費差分
                                    Dim basicPublicExpense As BasicPublicExpense
                                    basicPublicExpense = New BasicPublicExpense(userPublicExpense.GetPublicExpense.GetLawNo, _
                                                                                userPublicExpense.GetDefrayerNo, _
                                                                                userPublicExpense.GetBeneficiaryNo, _
                                                                                userPublicExpense.GetBenefitRate, _
                                                                                userPublicExpense.GetOwnBurdenAmount)
                                    basicInfo.AddBasicPublicExpense(basicPublicExpense)
                                    Exit For
                                End If
                            Next
                            For cnt As Integer = 0 To 1
                                Dim basicPublicExpense As New BasicPublicExpense("", "", "", 0, 0)
                                basicInfo.AddBasicPublicExpense(basicPublicExpense)
                            Next
                        Else
                            For cnt As Integer = 0 To 2
                                Dim basicPublicExpense As New BasicPublicExpense("", "", "", 0, 0)
                                basicInfo.AddBasicPublicExpense(basicPublicExpense)
                            Next
                        End If
                    Else
                        For cnt As Integer = 0 To 2
                            Dim basicPublicExpense As New BasicPublicExpense("", "", "", 0, 0)
                            basicInfo.AddBasicPublicExpense(basicPublicExpense)
                        Next
                    End If

                    '保存のみ実行
                    styleISO.SetBasicInfo(basicInfo)

                    ' Keyed by kind code plus item code, so ticking duplicate service codes
                    ' produces only one detail line per user.
                    Dim syugoCdList As IList = New ArrayList()

                    '選択された条件の対象利用者では未だ作成されていない場合明細と合計を作成する
                    '選択条件の「保険者or被保険者番号,サービス種類コード,サービス項目コードが一致の場合
                    '「条件」の数だけ、対象利用者の請求書に明細が追加できるように対応
                    For row2 As Integer = 0 To spr_ConditionInvoiceSevenSO.RowCount() - 1
                        '選択状態の場合
                        If CBool(Me.spr_ConditionInvoiceSevenSO.Rows(row2).Cells(0).Value) Then
                            Dim infoCond As InvoiceSevenSOConditions = DirectCast(Me.spr_ConditionInvoiceSevenSO.Rows(row2).Cells(4).Value, InvoiceSevenSOConditions)

                            If Not syugoCdList.Contains(infoCond.GetServiceKindCode() & infoCond.GetServiceItemCode()) Then

                                '保険者コードの一致条件
                                If Not user.GetHokensyaNo.Equals("000000") AndAlso _
                                   Not infoCond.GetInsuranceNo.Equals("000000") AndAlso _
                                    Not user.GetInsuranceNo.Equals("000000") AndAlso Not user.GetInsuranceNo.Equals("00000000") Then
                                    If user.GetHokensyaNo.Equals("") Then
                                        If Not user.GetInsuranceNo.Length = 8 Then
                                            If Not user.GetInsuranceNo.Equals(infoCond.GetInsuranceNo) Then
                                                Continue For
                                            End If
                                        Else
                                            If Not user.GetInsuranceNo.Substring(2, 6).Equals(infoCond.GetInsuranceNo) Then
                                                Continue For
                                            End If
                                        End If
                                    Else
                                        If Not user.GetHokensyaNo.Equals(infoCond.GetInsuranceNo) Then
                                            Continue For
                                        End If
                                    End If
                                End If

                                flag = False

                                Dim srv As EnterpriseService = New EnterpriseService()

                                If Not user.GetHokensyaNo.Equals("") Then
                                    srv = dataController.GetEnterpriseService(infoCond.GetServiceKindCode(), infoCond.GetServiceItemCode(), serviceMonth, user.GetHokensyaNo)
                                Else
                                    srv = dataController.GetEnterpriseService(infoCond.GetServiceKindCode(), infoCond.GetServiceItemCode(), serviceMonth, user.GetInsuranceNo)
                                End If
                                ' Falls back to the entry without a branch number ("000000"). If
                                ' that is also missing, the user's insurer number (shortened to
                                ' six characters as above) is recorded, the user is marked as
                                ' failed, and the condition is skipped.
                                If srv Is Nothing Then
                                    '枝番なしの取得
                                    srv = dataController.GetEnterpriseService(infoCond.GetServiceKindCode(), infoCond.GetServiceItemCode(), serviceMonth, "000000")
                                    If srv Is Nothing Then
                                        If Not user.GetHokensyaNo.Equals("") Then
                                            If Not hokensyaFukusuList.Contains(user.GetHokensyaNo()) Then
                                                hokensyaFukusuList.Add(user.GetHokensyaNo())
                                            End If
                                        Else
                                            If user.GetInsuranceNo.Length = 8 Then
                                                If Not hokensyaFukusuList.Contains(user.GetInsuranceNo.Substring(2, 6)) Then
                                                    hokensyaFukusuList.Add(user.GetInsuranceNo.Substring(2, 6))
                                                End If
                                            Else
                                                If Not hokensyaFukusuList.Contains(user.GetInsuranceNo()) Then
                                                    hokensyaFukusuList.Add(user.GetInsuranceNo())
                                                End If
                                            End If
                                        End If
                                        creationUserList.Add(user)
                                        Continue For
                                    End If
                                End If

                                ' No detail lines are built for anyone once the first pass has
                                ' found a need-of-care gap.
                                If Not sevicePeriodStage Then

                                    Dim detailInfo As DetailInfo = New DetailInfo()
                                    detailInfo.SetCareService(srv)
                                    detailInfo.SetServiceKindCode(infoCond.GetServiceKindCode)
                                    detailInfo.SetServiceItemCode(infoCond.GetServiceItemCode)

                                    ' The service count is fixed at 1, so the service units equal
                                    ' the unit value; for example, a unitage of 250 gives 250.
                                    detailInfo.SetServiceCount(1)
                                    detailInfo.SetServiceUnitage(detailInfo.GetServiceCount * srv.GetUnitage)
                                    detailInfo.SetUnitage(srv.GetUnitage)
                                    detailInfo.SetUnitPrice(areaPriceMaster.GetUnitPrice)

                                    If Not user.GetHokensyaNo.Equals("") Then
                                        '保険者の場合
                                        detailInfo.SetUserAddress(user.GetHokensyaNo)

                                    Else
                                        detailInfo.SetUserAddress("000000")
                                    End If

                                    '訪問介護は2行目に書くため、特定施設のように1行目が最後になるケースがある
                                    '公費
                                    If Not String.Empty.Equals(basicInfo.GetLawNo(1)) Then
                                        detailInfo.SetPublicExpenseCount(1, 1)
                                    Else
                                        detailInfo.SetPublicExpenseCount(0, 1)
                                    End If
                                    detailInfo.SetPublicExpenseServiceUnitage(detailInfo.GetPublicExpenseCount(1) * srv.GetUnitage, 1)

                                    '2012/02/16 障害者公費で件数と公費件数が異なる場合エラー対応
                                    If TO_User.IsLifeInsurance And basicInfo.GetLawNo(1).Equals("12") Then
                                        If detailInfo.GetServiceCount <> detailInfo.GetPublicExpenseCount(1) Then
                                            Throw New InvalidDataException("WKN049")
                                        End If
                                    End If

                                    ' Registering the code here is what stops a second detail line
                                    ' for the same service in this user's invoice.
                                    syugoCdList.Add(infoCond.GetServiceKindCode() & infoCond.GetServiceItemCode())
                                    styleISO.AddDetailInfo(detailInfo)

                                    total_count += detailInfo.GetServiceUnitage()
                                    total_public_count += detailInfo.GetPublicExpenseServiceUnitage(1)
                                End If
                            End If
                        End If
                    Next

                    '合計情報の設定
                    Dim totalInfoList As IList = styleISO.CreateTotalInfo()
                    ' When no condition matched this user, the insurer number goes into the error
                    ' list; the style is still totalled and saved below if total info exists.
                    If flag Then
                        If Not user.GetHokensyaNo.Equals("") Then
                            '保険者の場合
                            If Not hokensyaFukusuList.Contains(user.GetHokensyaNo()) Then
                                hokensyaFukusuList.Add(user.GetHokensyaNo())
                            End If
                        Else
                            If user.GetInsuranceNo.Length = 8 Then
                                If Not hokensyaFukusuList.Contains(user.GetInsuranceNo.Substring(2, 6)) Then
                                    hokensyaFukusuList.Add(user.GetInsuranceNo.Substring(2, 6))
                                End If
                            Else
                                If Not hokensyaFukusuList.Contains(user.GetInsuranceNo()) Then
                                    hokensyaFukusuList.Add(user.GetInsuranceNo())
                                End If
                            End If
                        End If
                    End If

                    ' Totals and SaveStyle run only when CreateTotalInfo returned at least one
                    ' entry; otherwise nothing is saved for this user.
                    If totalInfoList.Count() > 0 Then
                        Dim totalInfo As TotalInfo = CType(totalInfoList(0), TotalInfo)
                        totalInfo.SetTotalUnitage(total_count)
                        ' Claimed amount = total units × area unit price × 0.01, truncated toward
                        ' zero; for example, 250 units × 1000 × 0.01 = 2500.
                        totalInfo.SetInsuranceAmountClaimed(mathFloor(total_count * areaPriceMaster.GetUnitPrice * 0.01))


                        totalInfo.SetPublicExpenseUnitPrice(total_public_count, 1)
                        ' Public total = public units × the total info's unit price × 0.01; public
                        ' claimed also multiplies by benefit rate 1 and uses 0.0001. For example,
                        ' 250 × 1000 × 100 × 0.0001 = 2500.
                        totalInfo.SetPublicExpenseTotalAmount(mathFloor(totalInfo.GetPublicExpenseUnitPrice(1) * totalInfo.GetUnitPrice() * 0.01), 1)
                        totalInfo.SetPublicExpenseAmountClaimed(mathFloor(totalInfo.GetPublicExpenseUnitPrice(1) * totalInfo.GetUnitPrice() * basicInfo.GetBenefitRate(1) * 0.0001), 1)
                        totalInfo.SetPublicExpenseLimitBenefitRate(basicInfo.GetBenefitRate(1) - basicInfo.GetInsureBenefitRate, 1)
                        totalInfo.SetPublicExpenseUserWeightedAmount(basicInfo.GetOwnBurdenAmount(1), 1)

                        '期間等時間数上限管理 - 管理値
                        totalInfo.SetUnitsLimitAmountManagement(0)
                        '期間等時間数上限管理 - 未管理値
                        totalInfo.SetUnitsLimitAmountManagementOff(0)
                        ' Zeroes further summary fields after the limit-management values are
                        ' cleared, and before the insurance amount is reduced below.
                        Controller.Benefit.InvoiceSevenSOController.SetSyukeiToZero(totalInfo)


                        '05.保険請求額
                        totalInfo.SetInsuranceAmountClaimed(totalInfo.GetInsuranceAmountClaimed - totalInfo.GetPublicExpenseTotalAmount(1))
                        '合計更新
                        styleISO.UpdateNewSOTotal(CType(totalInfoList.Item(0), TotalInfo), totalInfoList)


                        styleISO.SaveStyle()
                    End If

                Catch ex As Business.BusinessException
                    If Not ex.Message.Equals("") AndAlso InStr(ex.Message, "WKB024") <> 0 Then
                        okFlg = True
                    End If
                    creationUserList.Add(user)
                End Try
            End If
        Next

        ' The grids are reset with argument 0, reloaded, and the condition and after grids are
        ' then set with argument 1. Afterwards the first row of each grid is selected, which
        ' happens only when a grid has rows and is enabled.
        SetControlToConditionInvoiceSevenSOList(0)
        SetControlToBeforeInvoiceSevenSOList(0)
        SetControlToAfterInvoiceSevenSOList(0)

        SetDataToConditionInvoiceSevenSOList()
        SetDataToBeforeInvoceSevenSOList()
        SetUntransmissonInvoiceSevenSOInfoDataToAfterInvoceSevenSOList()

        SetControlToConditionInvoiceSevenSOList(1)
        SetControlToAfterInvoiceSevenSOList(1)

        SetControlToSetServiceCodeBtn(True)

        SetControlToInputBtn(False)
        SetControlToCommitBtn(False)

        SetSheetViewAddSelection(spr_ConditionInvoiceSevenSO, 0)
        conditionInvoiceSevenSOActiveRow = 0

        SetSheetViewAddSelection(spr_BeforeInvoiceSevenSO, 0)
        beforeInvoiceSevenSOActiveRow = 0

        SetSheetViewAddSelection(spr_AfterInvoiceSevenSO, 0)
        SetControlToReferenceBtn(True)
        afterInvoiceSevenSOActiveRow = 0

        ' Joins the recorded insurer numbers with commas, for example "123456,234567". When the
        ' list is empty, parameterError(0) stays Nothing.
        Dim parameterError(0) As String
        If hokensyaFukusuList.Count() > 0 Then
            For cnt As Integer = 0 To hokensyaFukusuList.Count - 1
                If cnt = 0 Then
                    parameterError(0) = hokensyaFukusuList(0).ToString
                Else
                    parameterError(0) += "," + hokensyaFukusuList(cnt).ToString
                End If
            Next
        End If
        ' Failed users and insurer problems take precedence over the need-of-care error: WKB024 is
        ' thrown if any caught exception carried it, otherwise WK0025 with the joined numbers. The
        ' first tab is shown either way.
        If creationUserList.Count() > 0 OrElse hokensyaFukusuList.Count() > 0 Then
            tab_InvoiceSevenSOSelected(0)
            If okFlg Then
                Throw New InvalidDataException("WKB024")
            Else
                Throw New InvalidDataException("WK0025", parameterError)
            End If
        End If

        If sevicePeriodStage Then
            tab_InvoiceSevenSOSelected(0)
            Throw New InvalidDataException("WK0066", hokensyaSyugoCd)
        End If

        ' The result tab (index 1) is shown only when every user succeeded.
        tab_InvoiceSevenSOSelected(1)
    End Sub

    ''' <summary>
    ''' Truncates toward zero rather than flooring: 12.7 gives 12, −12.7 gives −12, and 0 gives 0.
    ''' </summary>
    Private Function mathFloor(value As Double) As Long
        If value > 0 Then
            Return CLng(Math.Floor(value))
        Else
            Return CLng(Math.Ceiling(value))
        End If
    End Function

    ''' <summary>
    ''' Deletes the claim-year records listed in deletedList and notifies the menu observers before
    ''' the form is disposed.
    ''' </summary>
    Private Sub DoReturn()
        Dim isoController As New Controller.Benefit.InvoiceSevenSOController

        isoController.DeleteUnnecessaryClaimYears(Me.deletedList)
        Me.observable.NotifyMenu()
        Me.Dispose()
        ReferenceModeClose()
    End Sub

    ''' <summary>
    ''' Tab changes are ignored while the service-month field is still editable. Tab 0 sets toolbar
    ''' state 1; any other tab derives the toolbar from the active grid row.
    ''' </summary>
    Private Sub DoInvoiceSevenSOTabSelectedIndexChanged()

        If idt_ServiceMonth.Enabled Then
            Exit Sub
        End If

        If tab_InvoiceSevenSO.SelectedIndex = 0 Then
            SetControlToToolbar(1)
        Else
            SetControlToToolbarBySpreadActiveRow()
        End If

    End Sub

    Private Sub tab_InvoiceSevenSOSelected(ByVal tabIndex As Integer)
        tab_InvoiceSevenSO.SelectedIndex = tabIndex
    End Sub

    ''' <summary>
    ''' row must be a valid index whenever the grid has rows and is enabled; otherwise nothing is
    ''' selected.
    ''' </summary>
    Private Sub SetSheetViewAddSelection(ByVal spread As DataGridView, ByVal row As Integer)
        If spread.RowCount() <> 0 AndAlso spread.Enabled Then
            'アクティブシート設定
            spread.Rows(row).Selected = True
            'アクティブセル設定
            spread.Rows(row).Cells(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' When the form is being edited and the close is not an application exit, the user is asked
    ''' QKC004. "No" cancels the close; "Yes" deletes the claim-year records in deletedList.
    ''' ReferenceModeClose runs on every path, twice on the "No" path.
    ''' </summary>
    Public Sub DoHandle(e As FormClosingEventArgs) Implements IMenuClosingHandler.DoHandle
        If Me.editting Then
            If e.CloseReason <> CloseReason.ApplicationExitCall Then
                If MessageBoxViewer.ShowDialog("QKC004") = DialogResult.No Then
                    e.Cancel = True
                    ReferenceModeClose()
                Else

                    Dim isoController As New Controller.Benefit.InvoiceSevenSOController
                    '初期入力時に作成した給付年月情報を削除する
                    isoController.DeleteUnnecessaryClaimYears(Me.deletedList)


                End If
            End If
        End If
        ReferenceModeClose()
    End Sub

    Private Sub icmb_Hyoji_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles icmb_Hyoji.SelectedIndexChanged
        If icmb_Hyoji.SelectedItem IsNot Nothing Then

            ' The sort code is read from SubItems using the selected item's index as the key, as
            ' stored by SetDataToControls.
            hyojiSelected = CStr(CType(icmb_Hyoji.SubItems, Dictionary(Of Integer, Object))(icmb_Hyoji.SelectedIndex))
            SetSelectedHyojiToControls()


            Dim serviceMonth As String = Util.DateUtil.ToDominicalMonth(idt_ServiceMonth.JapaneseDate)

            Dim isoController As New Controller.Benefit.InvoiceSevenSOController()
            ' In request mode the after list is reloaded from the untransmitted claim year for the
            ' service month, and left as is when there is none; otherwise it is reloaded from
            ' transmissionInvoiceSevenSOList.
            If resultInvoiceSevenSO Then '請求起動
                Dim claimYear As ClaimYear = isoController.GetUntransmissionClaimYear(serviceMonth)

                If Not claimYear Is Nothing Then
                    SetDataToAfterInvoceSevenSOList(isoController.GetInvoiceSevenSOResult(claimYear))
                End If
            Else
                SetDataToAfterInvoceSevenSOList(Me.transmissionInvoiceSevenSOList)
            End If

        End If
    End Sub

    Private Sub SetDataToControls()
        icmb_Hyoji.Clear()
        Dim dataController As New Controller.Benefit.DataController
        Dim list As IList = dataController.GetUserListSorts()

        For Each cd As CodeName In list
            ' The index returned by Add becomes the SubItems key for that sort code, which keeps
            ' the item indexes and codes aligned.
            Dim id As Integer = icmb_Hyoji.Items.Add(cd.GetName() & "で表示")
            CType(icmb_Hyoji.SubItems, Dictionary(Of Integer, Object)).Add(id, cd.GetCode)
        Next

        ' The handler is detached while index 0 is set, so the initial selection does not reload
        ' the after list. This code reads key 0, so it assumes at least one sort entry exists.
        RemoveHandler icmb_Hyoji.SelectedIndexChanged, AddressOf icmb_Hyoji_SelectedIndexChanged
        icmb_Hyoji.SelectedIndex = 0
        hyojiSelected = CStr(CType(icmb_Hyoji.SubItems, Dictionary(Of Integer, Object))(icmb_Hyoji.SelectedIndex))
        AddHandler icmb_Hyoji.SelectedIndexChanged, AddressOf icmb_Hyoji_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Selects the first item whose stored code equals hyojiSelected; if nothing matches, the
    ''' selection is left unchanged.
    ''' </summary>
    Private Sub SetSelectedHyojiToControls()
        For i As Integer = 0 To icmb_Hyoji.Items.Count() - 1
            If CStr(CType(icmb_Hyoji.SubItems, Dictionary(Of Integer, Object))(i)).Equals(hyojiSelected) Then

                icmb_Hyoji.SelectedIndex = i
                Exit For

            End If
        Next

    End Sub
    ''' <summary>
    ''' Any validator failure raises InvalidDataException, which is caught here to whiten and
    ''' refocus the month field, as is done when checkOfficeService returns Nothing. Only a fully
    ''' valid month goes on to DoSetServiceMonth and then SendFlieCheck.
    ''' </summary>
    Private Sub ServiceMonth_check()
        Try
            UIDataValidator.CheckRequire(idt_ServiceMonth)

            UIDataValidator.ChackDayOfFuture(idt_ServiceMonth)

            UIDataValidator.ChackSODayOfMinYearsFormer(idt_ServiceMonth)

            Dim isoController As New Controller.Benefit.InvoiceSevenSOController()
            Dim serviceMonth As String = Util.DateUtil.ToDominicalMonth(idt_ServiceMonth.JapaneseDate)
            Dim parameter(0) As String


            If isoController.checkOfficeService(serviceMonth) Is Nothing Then
                idt_ServiceMonth.ComboColor = Color.White
                idt_ServiceMonth.Focus()
                Exit Sub
            End If


            DoSetServiceMonth()

            SendFlieCheck()


        Catch ex As InvalidDataException
            idt_ServiceMonth.ComboColor = Color.White
            idt_ServiceMonth.Focus()
        End Try
    End Sub

    Private Sub SendFlieCheck()
        Dim dataController As New Controller.Benefit.DataController
        Dim TO_Office As Office = dataController.GetLoginOffice()

        Dim claimYearInfo As Business.Sender.ClaimYearInfo = Business.Sender.ClaimYearInfo.GetInstance()
        Dim claimYMm As String = String.Empty
        Dim nowdate As Date
        ' Takes the day of the month as a two-digit string; these compare like numbers, so days 21
        ' and later choose next month as the claim month, and day 20 or earlier keeps the current
        ' month.
        Dim date2 As String = Now.ToString("yyyyMMdd").Substring(6, 2)

        If date2 > "20" Then
            nowdate = DateAndTime.Now.AddMonths(1)
        Else
            nowdate = DateAndTime.Now
        End If

        '送信ファイルの対象年月
        Dim args(0) As String
        claimYMm = nowdate.ToString("yyyyMM")
        ' If a claim-year record already exists for the login office, the service month and this
        ' claim month, the user must confirm QKC073, shown with the month in Japanese form;
        ' answering "No" skips DoCreation2.
        Dim claimYear As ClaimYear = claimYearInfo.FindSevenClaimYearInfo(TO_Office, idt_ServiceMonth.DominicalDate, claimYMm, "7113")
        args(0) = Util.DateUtil.ToJapaneseMonth(claimYMm)

        If claimYear IsNot Nothing Then

            If MessageBoxViewer.ShowDialog("QKC073", args) = DialogResult.No Then
                '処理を終了
                Exit Sub
            End If

        End If

        DoCreation2()


    End Sub
    ''' <summary>
    ''' Registers the observer before showing the form modelessly, so later NotifyMenu calls reach
    ''' it.
    ''' </summary>
    Public Overloads Sub Show(ByVal observer As IUIObserver)
        observable.AddObserver(observer)

        MyBase.Show()
    End Sub

    ''' <summary>
    ''' Leaves reference mode, then opens the office ledger in reference mode for the login office's
    ''' number, passing this form's Owner and the form itself.
    ''' </summary>
    Private Sub mnu_OfficeLedgerControl_Click(sender As Object, e As EventArgs) Handles mnu_OfficeLedgerControl.Click
        ReferenceModeClose()
        ToolStripMenuItem.DropDown.Close()
        officeLedgerControl = New Ledger.OfficeLedgerControl()
        promotion = New CommonInfo()
        promotion.IsReference = True

        Dim controller As New Controller.Benefit.DataController()
        Dim office As Office = controller.GetLoginOffice()
        promotion.JigyoshoNo = office.GetOfficeNo
        officeLedgerControl.Show(Owner, promotion, Me)
    End Sub

End Class
End Namespace
