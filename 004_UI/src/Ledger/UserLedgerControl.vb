Imports Business.Ledger.MUser
Imports Business.Ledger.MUser.TO

Namespace UI.Ledger

    ''' <summary>
    ''' 利用者台帳（参照）。CommonInfo.RiyousyaCode（被保険者番号）と InsuranceCode（保険者番号）の利用者を表示する。
    ''' </summary>
    Public Class UserLedgerControl
        Inherits LedgerViewForm

        Public Sub New()
            MyBase.New("利用者台帳（参照）")
        End Sub

        Protected Overrides Sub Fill(ByVal info As CommonInfo)
            ' With no user selected, no ledger lookup is made at all.
            If String.IsNullOrEmpty(info.RiyousyaCode) Then
                AddRow("", "利用者が選択されていません。")
                Return
            End If
            ' 画面から渡る保険者コードは保険者番号（8桁）の末尾6桁
            Dim insuranceNo As String = If(info.InsuranceCode, "")
            ' A six-digit code is left-padded with zeros to eight, for example "131011" gives
            ' "00131011". Codes of any other length pass unchanged.
            If insuranceNo.Length = 6 Then insuranceNo = insuranceNo.PadLeft(8, "0"c)
            ' A lookup failure thrown as BusinessException is shown as a row by the base class's
            ' Display.
            Dim user As User = UserLedger.GetInstance().GetUser(info.RiyousyaCode, insuranceNo)
            AddRow("被保険者番号", user.GetInsuredNo())
            AddRow("保険者番号", user.GetInsuranceNo())
            AddRow("氏名", user.GetName())
            AddRow("フリガナ", user.GetHurigana())
            AddRow("生年月日", Global.Util.DateUtil.ToJapaneseDate(user.GetBirthDay()))
            AddRow("性別", user.GetGenderName())
            ' Care states are listed for the current billing month. Each row shows the state name
            ' with its start and end dates converted to era form.
            Dim month As String = UIDateUtil.SetSKYMonth().ToString("yyyyMM")
            For Each careState As UserCareState In user.GetUserCareStates(month)
                AddRow("要介護状態", careState.GetCareStateName() & "（" &
                       Global.Util.DateUtil.ToJapaneseDate(careState.GetStartDate()) & "～" &
                       Global.Util.DateUtil.ToJapaneseDate(careState.GetEndDate()) & "）")
            Next
        End Sub

    End Class

End Namespace
