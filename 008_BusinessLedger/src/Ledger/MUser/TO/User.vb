Namespace Business.Ledger.MUser.TO

    ''' <summary>
    ''' 利用者（被保険者番号と保険者番号で特定）。要介護状態・公費・住所地特例は期間つきで持ち、
    ''' 月を指定して取り出す。
    ''' </summary>
    Public Class User

        ''' <summary>性別</summary>
        Public Enum Gender
            ''' <summary>
            ''' Holds one user with personal data and period-bound lists of care states, public
            ''' expenses and residence-exception records, which code in this assembly fills through
            ''' the Friend fields. The month-based methods filter those lists with LedgerDB.Overlaps
            ''' and then pick a result, so callers pass a month string instead of reading the lists.
            ''' GetInsurance calls into InsuranceLedger and GetGenderName into CodeNameMaster, so
            ''' those two results depend on other ledgers.
            ''' </summary>
            Male = 1
            Female = 2
        End Enum

        Private insuredNo As String = ""            '被保険者番号
        Private insuranceNo As String = ""          '保険者番号（8桁）
        Private name As String = ""
        Private hurigana As String = ""
        Private birthDay As String = ""
        ''' <summary>
        ''' A user built with the parameterless constructor reads as female until SetGender is
        ''' called.
        ''' </summary>
        Private userGender As Gender = Gender.Female
        Friend lifeInsurance As Boolean = False     '生活保護受給者
        Friend careStates As IList = New ArrayList
        Friend publicExpenses As IList = New ArrayList
        Friend jusyochiInfos As IList = New ArrayList
        Friend userService As New UserService("", "")

        Public Sub New()
        End Sub

        Friend Sub New(ByVal insuredNo As String, ByVal insuranceNo As String, ByVal name As String, ByVal hurigana As String, ByVal birthDay As String, ByVal userGender As Gender)
            Me.insuredNo = insuredNo
            Me.insuranceNo = insuranceNo
            Me.name = name
            Me.hurigana = hurigana
            Me.birthDay = birthDay
            Me.userGender = userGender
        End Sub

        ''' <summary>被保険者番号の取得</summary>
        Public Function GetInsuredNo() As String
            Return insuredNo
        End Function

        ''' <summary>被保険者番号のセット</summary>
        Public Sub SetInsuredNo(ByVal insuredNo As String)
            Me.insuredNo = insuredNo
        End Sub

        ''' <summary>保険者番号の取得</summary>
        Public Function GetInsuranceNo() As String
            Return insuranceNo
        End Function

        ''' <summary>保険者番号のセット</summary>
        Public Sub SetInsuranceNo(ByVal insuranceNo As String)
            Me.insuranceNo = insuranceNo
        End Sub

        ''' <summary>氏名の取得</summary>
        Public Function GetName() As String
            Return name
        End Function

        ''' <summary>フリガナの取得</summary>
        Public Function GetHurigana() As String
            Return hurigana
        End Function

        ''' <summary>生年月日の取得</summary>
        Public Function GetBirthDay() As String
            Return birthDay
        End Function

        ''' <summary>生年月日のセット</summary>
        Public Sub SetBirthDay(ByVal birthDay As String)
            Me.birthDay = birthDay
        End Sub

        ''' <summary>性別のセット（1 男, 2 女）</summary>
        Public Sub SetGender(ByVal gender As Gender)
            Me.userGender = gender
        End Sub

        ''' <summary>男性か</summary>
        Public Function IsMan() As Boolean
            Return userGender = Gender.Male
        End Function

        ''' <summary>性別名の取得（性別区分マスタの名称）</summary>
        Public Function GetGenderName() As String
            ' The enum values 1 and 2 become the codes "1" and "2", which are matched as strings
            ' against the gender code list; no match gives "".
            Dim code As String = CInt(userGender).ToString()
            For Each item As Global.Business.ControlMaster.TO.CodeName In Global.Business.ControlMaster.CodeNameMaster.GetInstance().GetGenderTypes()
                If item.GetCode().Equals(code) Then Return item.GetName()
            Next
            Return ""
        End Function

        ''' <summary>生活保護受給者か</summary>
        Public Function IsLifeInsurance() As Boolean
            Return lifeInsurance
        End Function

        ''' <summary>提供年月（yyyymm）に有効期間が重なる要介護状態（UserCareState）のリスト</summary>
        Public Function GetUserCareStates(ByVal serviceMonth As String) As IList
            Dim result As IList = New ArrayList
            For Each careState As UserCareState In careStates
                If LedgerDB.Overlaps(careState.GetStartDate(), careState.GetEndDate(), serviceMonth) Then result.Add(careState)
            Next
            Return result
        End Function

        ''' <summary>
        ''' 提供年月の末日に有効な要介護状態。末日に有効なものが無ければ、その月に重なるうち終了日が最も遅いもの。
        ''' その月に要介護状態が無ければ Nothing。
        ''' </summary>
        Public Function GetUserCareStateByEndOfMonth(ByVal serviceMonth As String) As UserCareState
            Dim month As String = Left(serviceMonth, 6)
            ' Builds a yyyymmdd string for the last day of the month: a 30-day month gives the
            ' yyyymm followed by "30", and ToString("00") keeps the day at two digits.
            Dim lastDay As String = month & DateTime.DaysInMonth(CInt(Left(month, 4)), CInt(Mid(month, 5, 2))).ToString("00")
            Dim result As UserCareState = Nothing
            ' Only states that overlap the month are examined, in list order.
            For Each careState As UserCareState In GetUserCareStates(month)
                ' Dates are compared as strings, which follows date order only for fixed-width
                ' yyyymmdd values. An empty end date counts as open-ended and so covers the last
                ' day.
                If careState.GetStartDate().CompareTo(lastDay) <= 0 AndAlso (careState.GetEndDate().Length = 0 OrElse careState.GetEndDate().CompareTo(lastDay) >= 0) Then
                    Return careState
                End If
                ' Because the comparison is strict, the first state in list order is kept when end
                ' dates tie.
                If result Is Nothing OrElse careState.GetEndDate().CompareTo(result.GetEndDate()) > 0 Then result = careState
            Next
            Return result
        End Function

        ''' <summary>提供年月に有効な保険者（保険者番号の下6桁で保険者台帳を引く。無ければ業務例外）</summary>
        Public Function GetInsurance(ByVal serviceMonth As String) As Global.Business.Ledger.MInsurance.TO.Insurance
            ' An 8-character number drops its first two characters, so "12345678" becomes
            ' "345678"; a number of any other length is passed unchanged.
            Dim code As String = If(insuranceNo.Length = 8, insuranceNo.Substring(2), insuranceNo)
            Return Global.Business.Ledger.MInsurance.InsuranceLedger.GetInstance().GetInsurance(code, serviceMonth)
        End Function

        ''' <summary>提供年月に有効期間が重なる公費（UserPublicExpense）のリスト</summary>
        Public Function GetUserPublicExpenses(ByVal serviceMonth As String) As IList
            Dim result As IList = New ArrayList
            For Each publicExpense As UserPublicExpense In publicExpenses
                ' Reads the Friend startDate and endDate fields directly, and the result keeps
                ' list order.
                If LedgerDB.Overlaps(publicExpense.startDate, publicExpense.endDate, serviceMonth) Then result.Add(publicExpense)
            Next
            Return result
        End Function

        ''' <summary>利用サービス情報の取得</summary>
        Public Function GetUserService() As UserService
            Return userService
        End Function

        ''' <summary>住所地特例（UserJusyochi）の全件リスト</summary>
        Public Function GetUserJusyochiInfos() As IList
            Return jusyochiInfos
        End Function

        ''' <summary>提供年月（yyyymm）に有効な住所地特例（開始の遅いものを優先）。無ければ Nothing</summary>
        Public Function GetUserJusyochiInfo(ByVal serviceDate As String) As UserJusyochi
            Dim result As UserJusyochi = Nothing
            For Each jusyochi As UserJusyochi In jusyochiInfos
                ' Among records that overlap the date, the one with the latest GetNinteiStart2Date
                ' value wins. On a tie the earlier record in the list is kept, because the
                ' comparison is strict.
                If LedgerDB.Overlaps(jusyochi.GetNinteiStart2Date(), jusyochi.GetNinteiEnd2Date(), serviceDate) AndAlso
                   (result Is Nothing OrElse jusyochi.GetNinteiStart2Date().CompareTo(result.GetNinteiStart2Date()) > 0) Then
                    result = jusyochi
                End If
            Next
            Return result
        End Function

        ''' <summary>複製（利用サービス情報は別オブジェクト、期間つきのリストは共有）</summary>
        Public Function Clone() As User
            Dim copy As User = CType(Me.MemberwiseClone(), User)
            ' MemberwiseClone alone would leave both users sharing one UserService, so it is
            ' replaced with a copy. The string fields need no copying because strings are
            ' immutable, but adding to the copy's careStates also changes the original's list.
            copy.userService = userService.Copy()
            Return copy
        End Function

    End Class

End Namespace
