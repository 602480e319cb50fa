Imports Business.Benefit
Imports Business.Benefit.TO
Imports Util

Namespace UI.Print

    ''' <summary>
    ''' 請求書（様式第七：居宅介護支援、様式第七の二：介護予防支援、交換情報識別番号7111）の印刷。
    ''' 請求書１件（１利用者分）を１文書として帳票出力に渡す。
    ''' </summary>
    Public Class InvoiceSeven2ReportPrint

        ''' <summary>様式第七の二（介護予防支援）の様式番号</summary>
        Private Const STYLE_SEVEN_TWO As String = "24"

        '印刷を指示した画面（１件印刷では無し）
        Private ReadOnly owner As Form

        ''' <summary>
        ''' コンストラクタ（１件印刷）
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' コンストラクタ（一括印刷）
        ''' </summary>
        ''' <param name="owner">印刷を指示した画面</param>
        Public Sub New(ByVal owner As Form)
            Me.owner = owner
        End Sub

        ''' <summary>
        ''' 請求書を一括で（プレビューせずに）印刷する。
        ''' </summary>
        ''' <param name="list">請求書（IStyleInvoiceSeven2）のリスト（印刷順）</param>
        Public Sub ReportPrint(ByVal list As IList)
            ' Each invoice becomes its own document, printed in list order without preview.
            For Each style As IStyleInvoiceSeven2 In list
                PrintStyle(style, False)
            Next
        End Sub

        ''' <summary>
        ''' 請求書をプレビューする（１件印刷）。
        ''' </summary>
        ''' <param name="list">請求書（IStyleInvoiceSeven2）のリスト</param>
        Public Sub Print(ByVal list As IList)
            ' The same path as ReportPrint, but each document goes to preview.
            For Each style As IStyleInvoiceSeven2 In list
                PrintStyle(style, True)
            Next
        End Sub

        ''' <summary>
        ''' 請求書１件（基本情報と登録済みの全行）を帳票出力に渡す。
        ''' </summary>
        Private Sub PrintStyle(ByVal style As IStyleInvoiceSeven2, ByVal preview As Boolean)
            Dim basic As InvoiceSevenBasicInfo2 = style.GetInvoiceSevenBasicInfo()
            ' Every registered line is printed on this one document. Nothing here splits the lines
            ' across pages.
            Dim lines As IList = style.GetInvoiceSevenInfoList()
            ' The style seven title is the default. Only the style number "24" switches to the
            ' style seven-two title; any other value, including Nothing, keeps the default.
            Dim title As String = "居宅介護支援介護給付費明細書（様式第七）"
            If STYLE_SEVEN_TWO.Equals(basic.GetStyleNo()) Then
                title = "介護予防支援介護給付費明細書（様式第七の二）"
            End If

            ' The second argument is the insured number, the same value shown in the 被保険者番号 field.
            Dim writer As New PrintEngine.ReportWriter("InvoiceSeven2", basic.GetInsuredNo())
            writer.NewPage(title)
            writer.AddField("サービス提供年月", DateUtil.ToJapaneseMonth(basic.GetServiceMonth()))
            writer.AddField("事業所番号", basic.GetOfficeNo())
            writer.AddField("事業所名", basic.GetOfficeName())
            writer.AddField("保険者番号", basic.GetInsuranceNo())
            writer.AddField("公費負担者番号", basic.GetDefrayerNo())
            writer.AddField("公費受給者番号", basic.GetBeneficiaryNo())
            writer.AddField("被保険者番号", basic.GetInsuredNo())
            writer.AddField("フリガナ", basic.GetUser().GetHurigana())
            writer.AddField("氏名", basic.GetName())
            writer.AddField("生年月日", DateUtil.ToJapaneseDate(basic.GetBirthDay()))
            writer.AddField("性別", basic.GetSexName())
            writer.AddField("要介護状態区分", basic.GetCareStateName())
            ' The certification period is the start and end dates joined with "～", and both are
            ' converted to Japanese dates.
            writer.AddField("認定有効期間", DateUtil.ToJapaneseDate(basic.GetUserInsuranceStartYmd()) & "～" & DateUtil.ToJapaneseDate(basic.GetUserInsuranceEndYmd()))
            writer.AddField("居宅サービス計画作成依頼届出年月日", DateUtil.ToJapaneseDate(basic.GetCreationDate()))
            writer.AddField("担当介護支援専門員番号", basic.GetChargeCareManagerNumber())
            ' The name comes from the office's care manager list. It is "" when the office is
            ' Nothing or no care manager number matches.
            writer.AddField("担当介護支援専門員名", ReportFile.GetCareManagerName(basic.GetOffice(), basic.GetChargeCareManagerNumber()))

            ' Each AddRow below must pass values in this same six-column order.
            writer.AddTable("明細", "サービスコード", "サービス内容", "単位数", "回数", "サービス単位数", "摘要")
            ' Each item of the line list is read as InvoiceSevenBasicInfo2, the same type as the
            ' basic info.
            For Each line As InvoiceSevenBasicInfo2 In lines
                writer.AddRow(line.GetServiceCodeHyphen(), GetServiceName(line), ReportFile.ToNumber(line.GetUnitage()), _
                              line.GetTimes().ToString(), ReportFile.ToNumber(line.GetServiceUnitage()), line.GetRecapitulation())
            Next

            ' The summary table gets exactly one row.
            writer.AddTable("請求額集計欄", "単位数合計", "単位数単価", "請求額")
            writer.AddRow(ReportFile.ToNumber(basic.GetServiceUnitageTotal()), basic.GetUnitPricePoint(), ReportFile.ToNumber(basic.GetAmountClaimed()))

            ' One copy; preview is chosen by whichever public method was called.
            writer.Print(preview, 1)
        End Sub

        ''' <summary>
        ''' 行のサービス名（サービスコードマスタに無ければ ""）
        ''' </summary>
        Private Function GetServiceName(ByVal line As InvoiceSevenBasicInfo2) As String
            ' The lookup uses the line's service kind code, item code and service month.
            Dim service As Business.Master.TO.CareService = Business.Master.ServiceMaster.GetInstance().GetInvoiceCareService(line.GetServiceKindCode(), line.GetServiceItemCode(), line.GetServiceMonth())
            ' A code missing from the master leaves the service name cell blank instead of
            ' stopping the print.
            If service Is Nothing Then Return ""
            Return service.GetServiceName()
        End Function

    End Class

End Namespace
