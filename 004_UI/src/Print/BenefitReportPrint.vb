Imports Business.Benefit
Imports Business.Benefit.TO
Imports Business.Ledger.MOffice
Imports Business.Ledger.MUser.TO
Imports Util

Namespace UI.Print

    ''' <summary>
    ''' 給付管理票（交換情報識別番号8121）の印刷。給付管理票１件を１文書として帳票出力に渡す。
    ''' </summary>
    Public Class BenefitReportPrint

        '印刷を指示した画面
        Private ReadOnly owner As Form

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <param name="owner">印刷を指示した画面</param>
        Public Sub New(ByVal owner As Form)
            Me.owner = owner
        End Sub

        ''' <summary>
        ''' 給付管理票を印刷する。
        ''' </summary>
        ''' <param name="styles">給付管理票（IStyleBenefit）のリスト（印刷順）</param>
        ''' <param name="preview">プレビューするならTrue（１件印刷）、直接印刷ならFalse（一括印刷）</param>
        Public Sub Print(ByVal styles As IList, ByVal preview As Boolean)
            ' Each element is cast to IStyleBenefit and then to StyleBenefit, so an element of any
            ' other type throws InvalidCastException. An empty list prints nothing.
            For Each style As IStyleBenefit In styles
                ' Each item is printed with its own writer and its own Print call, in list order,
                ' and the same preview flag is passed to every item.
                PrintStyle(CType(style, StyleBenefit), preview)
            Next
        End Sub

        ''' <summary>
        ''' 給付管理票１件（基本情報・明細情報・集計情報）を帳票出力に渡す。
        ''' </summary>
        Private Sub PrintStyle(ByVal style As StyleBenefit, ByVal preview As Boolean)
            Dim basic As BenefitBasicInfo = style.GetBasicInfo()
            Dim terminal As BenefitTerminalInfo = style.GetTerminalInfo()
            Dim user As User = basic.GetUser()
            ' GetOffice can return Nothing for a number not in the ledger. In that case the office
            ' name row is left empty, and Nothing is passed on to the care manager name lookup.
            Dim office As Business.Ledger.MOffice.TO.Office = OfficeLedger.GetInstance().GetOffice(basic.GetOfficeNo())

            ' The writer is created per item and keyed by the report kind and the insured number.
            Dim writer As New PrintEngine.ReportWriter("Benefit", basic.GetInsuredNo())
            ' The page title includes the service month in era form, for example
            ' "給付管理票（令和06年04月分）".
            writer.NewPage("給付管理票（" & DateUtil.ToJapaneseMonth(basic.GetServiceMonth()) & "分）")
            writer.AddField("対象年月", DateUtil.ToJapaneseMonth(basic.GetServiceMonth()))
            writer.AddField("作成区分", BenefitCreationInfo.GetMakingDivisionName(basic.GetMakingDivisionCode()))
            writer.AddField("保険者番号", basic.GetInsuranceNo())
            writer.AddField("被保険者番号", basic.GetInsuredNo())
            writer.AddField("フリガナ", user.GetHurigana())
            writer.AddField("氏名", basic.GetName())
            writer.AddField("生年月日", DateUtil.ToJapaneseDate(basic.GetBirthDay()))
            writer.AddField("性別", user.GetGenderName())
            ' The care state name is built from a UserCareState made from the start date, end date
            ' and care state code on the report, not from the user's stored care states.
            writer.AddField("要介護状態区分", New UserCareState(basic.GetUserInsuranceStartYmd(), basic.GetUserInsuranceEndYmd(), basic.GetCareStateCode()).GetCareStateName())
            ' Only the months of the start and end dates are shown, joined by "～".
            writer.AddField("限度額適用期間", DateUtil.ToJapaneseMonth(basic.GetUserInsuranceStartYmd()) & "～" & DateUtil.ToJapaneseMonth(basic.GetUserInsuranceEndYmd()))
            writer.AddField("支給限度基準額", ReportFile.ToNumber(terminal.GetAmountSuppliedLimit()) & "単位")
            writer.AddField("計画作成区分", basic.GetCreationTypeName())
            writer.AddField("事業所番号", basic.GetOfficeNo())
            writer.AddField("事業所名", If(office Is Nothing, "", office.GetOfficeName()))
            writer.AddField("担当介護支援専門員番号", basic.GetChargeCareManagerNumber())
            writer.AddField("担当介護支援専門員名", ReportFile.GetCareManagerName(office, basic.GetChargeCareManagerNumber()))
            writer.AddField("委託先事業所番号", basic.GetConsignmentOfficeNo())
            writer.AddField("委託先介護支援専門員番号", basic.GetConsignmentChargeCareManagerNumber())
            writer.AddField("作成年月日", DateUtil.ToJapaneseDate(basic.GetMakingDate()))

            ' The table is declared with its column headers; every AddRow below must pass its
            ' values in this same order.
            writer.AddTable("給付計画", "事業所名", "事業所番号", "事業所区分", "サービス種類", "サービス種類コード", "給付計画単位数")
            ' One row is added per detail, in the order GetDetailInfoList returns them; unit
            ' counts go through ReportFile.ToNumber.
            For Each detail As BenefitDetailInfo In style.GetDetailInfoList()
                writer.AddRow(detail.GetServiceOfficeName(), detail.GetServiceOfficeNo(), detail.GetBusinessOfficeTypeName(), _
                              detail.GetServiceKindName(), detail.GetServiceKindCode(), ReportFile.ToNumber(detail.GetSupplyPlanUnitage()))
            Next

            ' The totals table gets exactly one row, and all three of its values come from the
            ' terminal info.
            writer.AddTable("合計", "指定サービス分小計", "基準該当サービス分小計", "給付計画合計単位数")
            writer.AddRow(ReportFile.ToNumber(terminal.GetSpecifiedServiceSubTotales()), _
                          ReportFile.ToNumber(terminal.GetStandardPertinentServiceSubTotales()), _
                          ReportFile.ToNumber(terminal.GetSupplyPlanTotalUnits()))

            ' Printing happens once per report, after the header fields and both tables have been
            ' added.
            writer.Print(preview, 1)
        End Sub

    End Class

End Namespace
