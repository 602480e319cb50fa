Imports Business.Ledger.MInsurance
Imports Business.Ledger.MInsurance.TO
Imports Business.ControlMaster
Imports Business.ControlMaster.TO

Namespace UI.Ledger

    ''' <summary>
    ''' 保険者台帳（参照）。CommonInfo.InsuranceCode（保険者番号6桁）の、KaisiNengetsu（和暦年月、
    ''' 空なら当月）に有効な区分支給限度基準額を要介護状態区分ごとに表示する。
    ''' </summary>
    Public Class InsuranceLedgerControl
        Inherits LedgerViewForm

        Public Sub New()
            MyBase.New("保険者台帳（参照）")
        End Sub

        Protected Overrides Sub Fill(ByVal info As CommonInfo)
            ' When the conversion of KaisiNengetsu gives "", the current month from SetSKYMonth is
            ' used instead.
            Dim month As String = Global.Util.DateUtil.ToDominicalMonth(info.KaisiNengetsu)
            If month.Length = 0 Then month = UIDateUtil.SetSKYMonth().ToString("yyyyMM")
            ' The number and month rows are added before the empty check, so the screen still
            ' shows what was asked for.
            AddRow("保険者番号", info.InsuranceCode)
            AddRow("対象年月", Global.Util.DateUtil.ToJapaneseMonth(month))
            If String.IsNullOrEmpty(info.InsuranceCode) Then
                AddRow("", "保険者が選択されていません。")
                Return
            End If
            ' A BusinessException thrown by this lookup is caught by Display in the base class and
            ' shown as a message row below the rows already added.
            Dim insurance As Insurance = InsuranceLedger.GetInstance().GetInsurance(info.InsuranceCode, month)
            ' One row is added per care state, in the order the master returns them. Amounts get
            ' thousands separators, for example 16765 gives "16,765 単位".
            For Each careState As CodeName In CodeNameMaster.GetInstance().GetFrom2104CareStates()
                AddRow("区分支給限度基準額（" & careState.GetName() & "）",
                       insurance.GetInsuranceDivisionPayLimit(careState.GetCode()).ToString("#,0") & " 単位")
            Next
        End Sub

    End Class

End Namespace
