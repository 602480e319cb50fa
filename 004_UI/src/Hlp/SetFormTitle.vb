Imports Business.Ledger.MOffice
Imports Business.Ledger.MOffice.TO

Namespace UI.Hlp

    ''' <summary>
    ''' 画面タイトル。「簡易入力ソフト　画面名　　&lt;事業所番号　事業所名&gt;」。
    ''' </summary>
    Public NotInheritable Class SetFormTitle

        Private Sub New()
        End Sub

        ''' <summary>画面名（参照モードは「（参照）」付き）とログイン事業所からタイトルを作る。</summary>
        Public Shared Function SetTitle(ByVal info As CommonInfo) As String
            ' The login office is read on every call, so the title shows whichever office is
            ' logged in at that moment.
            Dim office As Office = OfficeLedger.GetInstance().GetLoginOffice()
            Dim officeText As String = If(office Is Nothing, "<事業所が設定されていません>",
                                          "<" & office.GetOfficeNo() & "　" & office.GetOfficeName() & ">")
            Return "簡易入力ソフト　" & info.GamenName & If(info.IsReference, "（参照）", "") & "　　" & officeText
        End Function

    End Class

End Namespace
