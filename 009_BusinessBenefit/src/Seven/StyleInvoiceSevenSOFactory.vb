Imports Business.Benefit.DAO
Imports Business.Benefit.TO
Imports Business.Invoice.TO
Imports Business.Ledger.MUser.TO

Namespace Business.Benefit

    ''' <summary>
    ''' 請求書（様式第七の三）を生成するファクトリです。
    ''' </summary>
    Public Class StyleInvoiceSevenSOFactory

        ''' <summary>
        ''' 新規の請求書を生成します。要支援状態は作成対象者のものとします。
        ''' </summary>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <param name="invoiceYmmSeqNo">請求年月連番</param>
        ''' <param name="styleNo">様式番号</param>
        ''' <param name="info">作成対象者</param>
        ''' <param name="user">利用者</param>
        ''' <returns>請求書</returns>
        Public Shared Function GetBasicInfoInvoiceSevenSO(ByVal serviceMonth As String, ByVal invoiceYmmSeqNo As Integer, ByVal styleNo As String, ByVal info As InvoiceSevenSOCreationUser, ByVal user As User) As IStyleInvoiceSevenSO
            ' Besides the key, only the care state is set here, and no public expense or detail is
            ' added. If saved without further additions, SaveStyle writes only the basic row.
            Dim basicInfo As StyleInvoiceSevenSOBasicInfo = CreateBasicInfo(user, serviceMonth, invoiceYmmSeqNo, styleNo)
            basicInfo.SetCareState(info.GetUserInsuranceStartYmd(), info.GetUserInsuranceEndYmd(), info.GetCareStateKaindCode())
            Return New StyleInvoiceSevenSO(basicInfo)
        End Function

        ''' <summary>
        ''' 作成済みの請求書を読み込みます。公費は作成結果の第１公費（本人負担額は利用者の公費から）、
        ''' 明細は登録済みの明細（T3MEI01）から作成します。
        ''' </summary>
        ''' <param name="info">作成結果</param>
        ''' <param name="user">利用者</param>
        ''' <returns>請求書</returns>
        Public Shared Function GetBasicInfoInvoiceSevenSO(ByVal info As InvoiceSevenSOResult, ByVal user As User) As IStyleInvoiceSevenSO
            Dim basicInfo As StyleInvoiceSevenSOBasicInfo = CreateBasicInfo(user, info.GetServiceMonth(), info.GetInvoiceYmmSeqNo(), info.GetStyleNo())
            basicInfo.SetCareState(info.GetUserInsuranceStartYmd(), info.GetUserInsuranceEndYmd(), info.GetCareStateCode())
            ' With an insurance benefit rate of 0, the limit benefit rate in CreateTotalInfo
            ' equals the public benefit rate.
            basicInfo.SetInsureBenefitRate(0)

            ' Exactly three public expense slots are always added. With a law number there is one
            ' real slot followed by two empty ones; without one there are three empty ones. Empty
            ' slots have blank numbers, rate 0 and burden 0.
            Dim emptyCount As Integer = 3
            If Not String.IsNullOrEmpty(info.GetLawNo()) Then
                Dim ownBurdenAmount As Integer = 0
                ' The own burden comes from the user's public expense for the month whose defrayer
                ' and beneficiary numbers both match public expense 1 of the result. The first
                ' match wins, and with no match it stays 0.
                For Each expense As UserPublicExpense In user.GetUserPublicExpenses(info.GetServiceMonth())
                    If expense.GetDefrayerNo().Equals(info.GetDefrayerNo1()) AndAlso expense.GetBeneficiaryNo().Equals(info.GetBeneficiaryNo1()) Then
                        ownBurdenAmount = expense.GetOwnBurdenAmount()
                        Exit For
                    End If
                Next
                basicInfo.AddBasicPublicExpense(New BasicPublicExpense(info.GetLawNo(), info.GetDefrayerNo1(), info.GetBeneficiaryNo1(), info.GetBenefitRate(), ownBurdenAmount))
                emptyCount = 2
            End If
            For i As Integer = 1 To emptyCount
                basicInfo.AddBasicPublicExpense(New BasicPublicExpense("", "", "", 0, 0))
            Next

            Dim style As New StyleInvoiceSevenSO(basicInfo)
            ' Details are rebuilt from the consult rows registered for this result, in the order
            ' the DAO returns them. That order becomes the sequence number when saved again.
            Dim consults As IList = BusinessDataAccess.Read(Function(con) InvoiceSevenSODAOFactory.GetInvoiceSevenSOCreationInfoDAO().FindCreationConsult(con, info))
            For Each consult As InvoiceSevenSOConsult In consults
                style.AddDetailInfo(CreateDetailInfo(consult, user, info.GetServiceMonth()))
            Next
            Return style
        End Function

        Private Shared Function CreateBasicInfo(ByVal user As User, ByVal serviceMonth As String, ByVal invoiceYmmSeqNo As Integer, ByVal styleNo As String) As StyleInvoiceSevenSOBasicInfo
            Dim basicInfo As New StyleInvoiceSevenSOBasicInfo(user, serviceMonth)
            basicInfo.SetServiceYmm(serviceMonth)
            basicInfo.SetInvoiceYmmSeqNo(invoiceYmmSeqNo)
            basicInfo.SetStyleNo(styleNo)
            Return basicInfo
        End Function

        ''' <summary>
        ''' 登録済みの明細から明細情報を作成します。サービスは施設所在保険者（無い場合は利用者の保険者、
        ''' それも無い場合は標準"000000"）の総合事業サービスです。
        ''' </summary>
        Private Shared Function CreateDetailInfo(ByVal consult As InvoiceSevenSOConsult, ByVal user As User, ByVal serviceMonth As String) As DetailInfo
            Dim hokensyaNo As String = consult.GetHokensyaNo()
            ' An empty number and "000000" both count as having no facility insurer.
            Dim hasHokensya As Boolean = Not (String.IsNullOrEmpty(hokensyaNo) OrElse hokensyaNo.Equals("000000"))
            Dim master As Global.Business.Master.ServiceMaster = Global.Business.Master.ServiceMaster.GetInstance()
            ' The master is searched with the row's insurer when there is one, otherwise with the
            ' user's own insurer number. If that finds nothing, a second lookup uses "000000". The
            ' result may still be Nothing and is set as it is.
            Dim service As Global.Business.Master.TO.EnterpriseService = master.GetEnterpriseService(consult.GetServiceKindCode(), consult.GetServiceItemCode(), serviceMonth, If(hasHokensya, hokensyaNo, user.GetInsuranceNo()))
            If service Is Nothing Then
                service = master.GetEnterpriseService(consult.GetServiceKindCode(), consult.GetServiceItemCode(), serviceMonth, "000000")
            End If

            Dim detail As New InvoiceSevenDetailInfoSOConsult()
            detail.SetCareService(service)
            detail.SetServiceKindCode(consult.GetServiceKindCode())
            detail.SetServiceItemCode(consult.GetServiceItemCode())
            detail.SetUnitage(consult.GetUnitage())
            detail.SetUnitPrice(consult.GetUnitagePrice())
            ' CShort throws OverflowException when a count falls outside the Short range.
            detail.SetServiceCount(CShort(consult.GetTimes()))
            detail.SetServiceUnitage(consult.GetServiceUnitage())
            detail.SetPublicExpenseCount(CShort(consult.GetPubTimes()), 1)
            detail.SetPublicExpenseServiceUnitage(consult.GetPubUnitage(), 1)
            detail.SetRecapitulation(consult.GetMemo())
            ' Only a real facility insurer is stored as the address. The user's insurer number
            ' used for the lookup is not kept, so SelectDetails treats such a row as
            ' non-residence.
            detail.SetUserAddress(If(hasHokensya, hokensyaNo, "000000"))
            Return detail
        End Function

    End Class

End Namespace
