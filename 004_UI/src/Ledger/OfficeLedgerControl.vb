Imports Business.Ledger.MOffice
Imports Business.Ledger.MOffice.TO

Namespace UI.Ledger

    ''' <summary>
    ''' 事業所台帳（参照）。CommonInfo.JigyoshoNo の事業所（空ならログイン事業所）を表示する。
    ''' </summary>
    Public Class OfficeLedgerControl
        Inherits LedgerViewForm

        Public Sub New()
            MyBase.New("事業所台帳（参照）")
        End Sub

        Protected Overrides Sub Fill(ByVal info As CommonInfo)
            Dim ledger As OfficeLedger = OfficeLedger.GetInstance()
            ' An empty JigyoshoNo shows the login office; otherwise the office with that number is
            ' looked up.
            Dim office As Office = If(String.IsNullOrEmpty(info.JigyoshoNo), ledger.GetLoginOffice(), ledger.GetOffice(info.JigyoshoNo))
            ' When no office is found, the requested number is echoed (empty when the login office
            ' was meant) above the not-found message.
            If office Is Nothing Then
                AddRow("事業所番号", info.JigyoshoNo)
                AddRow("", "該当する事業所は存在しません。")
                Return
            End If
            AddRow("事業所番号", office.GetOfficeNo())
            AddRow("事業所名", office.GetOfficeName())
            ' One row is added per care manager, with the number and name separated by a
            ' full-width space.
            For Each careManager As CareManager In office.GetCareManagers()
                AddRow("介護支援専門員", careManager.GetCareManagerNo() & "　" & careManager.GetCareManagerName())
            Next
        End Sub

    End Class

End Namespace
