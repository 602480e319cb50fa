' Checks data on the invoice entry screen. Each Shared check throws InvalidDataException with a
' message code when its rule fails, and returns normally otherwise. One check compares two combo
' boxes and recolours them. The others read the care-manager list or the logged-in office's
' service records for a service month. None depends on another, so they can run in any order.
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MOffice
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MOffice.TO

Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
    ''' <summary>
    ''' 給付管理（訪問介護）請求入力画面のデータチェッククラス
    ''' </summary>
    Public Class InvoiceSevenDataValidator

        ''' <summary>
        ''' ComboBoxのチェック
        ''' </summary>
        ''' <param name="combo1">check対象１</param>
        ''' <param name="combo2">check対象２</param>
        Public Shared Sub CheckCalculationSimultaneously(ByVal combo1 As GrapeCity.Win.Editors.GcComboBox, ByVal combo2 As GrapeCity.Win.Editors.GcComboBox)

            ' The rule applies only when both combos are enabled. Otherwise the method exits and
            ' leaves their colours as they were.
            If combo1.Enabled AndAlso combo2.Enabled Then
                ' Index 1 in both combos is the rejected pairing. The colours are set before the
                ' throw so the screen still shows which fields raised "N098".
                If combo1.SelectedIndex = 1 AndAlso combo2.SelectedIndex = 1 Then
                    combo1.BackColor = Color.Pink
                    combo2.BackColor = Color.Pink
                    Throw New InvalidDataException("N098")

                Else
                    ' Any other pairing clears a pink highlight left by an earlier failed check.
                    combo1.BackColor = Color.White
                    combo2.BackColor = Color.White
                End If

            Else
                Exit Sub
            End If

        End Sub

        ''' <summary>
        ''' サービス提供記録の「居宅訪問支援」チェック（記録の場合）に計画作成者が記載されていない場合、エラーとするチェック
        ''' </summary>
        ''' <param name="serviceMonth">サービス提供年月</param>
        Public Shared Sub CheckExistCareManager(ByVal serviceMonth As String)
            ' The offer type is derived from serviceMonth. Only Record1, Record3, Record5 and
            ' Record7 require a care manager.
            Dim serviceOffer As New InvoiceSevenOfferService(serviceMonth)
            ' Or does not short-circuit, so GetOffer is evaluated once for each of the four
            ' comparisons.
            If serviceOffer.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.Record1 Or _
                serviceOffer.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.Record3 Or _
                serviceOffer.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.Record5 Or _
                serviceOffer.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.Record7 Then
                ' An empty care-manager list raises "W053". One or more entries passes.
                If CareManagerInfo.GetCareManagers().Count < 1 Then
                    Throw New InvalidDataException("W053")
                End If
            End If
        End Sub

        ''' <summary>
        ''' サービス提供年月が201504以降で事業所総勘定に区域区分「Ｃ」「Ｄ」が設定されている場合エラーチェック
        ''' サービス提供年月が201504より前で事業所総勘定に区域区分「Ｅ」が設定されている場合エラーチェック
        ''' </summary>
        ''' <param name="serviceMonth">サービス提供年月</param>
        Public Shared Sub CheckAreaStyle(ByVal serviceMonth As String)
            ' 事業所
            Dim office As Office = OfficeLedger.GetInstance().GetLoginOffice()
            ' 事業所総勘定 関連業務
            Dim officeService As OfficeService = office.GetOfficeService("43", serviceMonth)
            ' 事業所総勘定 関連業務
            Dim officeService46 As OfficeService = office.GetOfficeService("46", serviceMonth)
            ' 平成27年度4月以降、区域「Ｃ」「Ｄ」で請求は行わない。それより前は区域「E」で請求は行わない。
            If Not officeService Is Nothing Then
                ' serviceMonth must be a numeric YYYYMM string for CInt. As an integer it sorts in
                ' month order, so comparing with the fixed boundary splits months before and after
                ' it. Service "43" is checked first, so its error wins.
                If CInt(serviceMonth) >= 201504 Then
                    ' From the boundary on, area type C or D fails with "W075". Before it, only E
                    ' fails, with "W076". Other types pass, and so does a missing service.
                    If "C".Equals(officeService.GetAreaType) OrElse "D".Equals(officeService.GetAreaType) Then
                        Throw New InvalidDataException("W075")
                    End If
                Else
                    If "E".Equals(officeService.GetAreaType) Then
                        Throw New InvalidDataException("W076")
                    End If
                End If
            End If
            ' 平成27年度4月以降、区域「Ｃ」「Ｄ」で請求は行わない。それより前は区域「E」で請求は行わない。
            If Not officeService46 Is Nothing Then
                ' Applies the same rule to service "46". It is reached only when service "43"
                ' passed or is missing.
                If CInt(serviceMonth) >= 201504 Then
                    If "C".Equals(officeService46.GetAreaType) OrElse "D".Equals(officeService46.GetAreaType) Then
                        Throw New InvalidDataException("W075")
                    End If
                Else
                    If "E".Equals(officeService46.GetAreaType) Then
                        Throw New InvalidDataException("W076")
                    End If
                End If
            End If
        End Sub

    End Class
End Namespace
