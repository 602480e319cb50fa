Imports Business.Benefit.TO
Imports Business.Ledger.MOffice.TO
Imports Business.Master.TO

Namespace Business.Benefit

    ''' <summary>
    ''' 請求書（様式第七・第七の二：居宅介護支援費／介護予防支援費）の単位数・金額の計算です。
    ''' 単位単価は×100で扱います（例 1090 = 10.90円）。率は1000分率です。
    ''' </summary>
    Public Class CalculationInvoiceSeven2

        ''' <summary>単位数算定区分：率（処遇改善加算の率で、単位数は規定単位数）</summary>
        Private Const UNITAGE_TYPE_RATE As String = "01"

        ''' <summary>
        ''' 居宅介護支援のサービスコード検索条件を作成します。
        ''' </summary>
        Public Shared Function GetCareSupportSearchConditionNursing(ByVal acceptUserCount As String, ByVal specialArea As String, ByVal managementStandard As String, _
                                                                    ByVal specialOfficeType As String, ByVal firstTime As String, ByVal careStateKaindCode As String, _
                                                                    ByVal littleOfficeType As String, ByVal medicineType As String, ByVal serviceUseCondition As String, _
                                                                    ByVal serviceOfferContent As IList, ByVal nakayamaType As String, ByVal zaitakuType As String, _
                                                                    ByVal fukugoType As String, ByVal ttjgskytType As String, ByVal tercare As String, _
                                                                    ByVal ttjgskytType123 As String, ByVal tuuinRen As String, ByVal eldabuNotadmini As String, _
                                                                    ByVal smbuild As String, ByVal workNotPlan As String) As CareSupportSearchConditionNursing2
            ' All twenty values are passed to the condition's constructor in the same order, with
            ' no checks or defaults added here.
            Return New CareSupportSearchConditionNursing2(acceptUserCount, specialArea, managementStandard, specialOfficeType, firstTime, careStateKaindCode, _
                                                          littleOfficeType, medicineType, serviceUseCondition, serviceOfferContent, nakayamaType, zaitakuType, _
                                                          fukugoType, ttjgskytType, tercare, ttjgskytType123, tuuinRen, eldabuNotadmini, smbuild, workNotPlan)
        End Function

        ''' <summary>
        ''' 介護予防支援のサービスコード検索条件を作成します。
        ''' </summary>
        Public Shared Function GetCareSupportSearchConditionPrevention(ByVal nursingPreventionSupportExpense As String, ByVal specialArea As String, _
                                                                       ByVal littleOfficeType As String, ByVal nakayamaType As String, ByVal firstTime As String, _
                                                                       ByVal serviceOfficeContent As String, ByVal entrustCooperate As String, _
                                                                       ByVal eldabuNotadmini As String, ByVal workNotPlan As String) As CareSupportSearchConditionPrevention2
            ' The nine values are passed through in parameter order to the prevention condition.
            Return New CareSupportSearchConditionPrevention2(nursingPreventionSupportExpense, specialArea, littleOfficeType, nakayamaType, firstTime, _
                                                             serviceOfficeContent, entrustCooperate, eldabuNotadmini, workNotPlan)
        End Function

        ''' <summary>
        ''' 単位単価（×100）を取得します。請求書の事業所のサービス種類の地域区分とサービス提供年月の単価です。
        ''' </summary>
        ''' <param name="serviceKindCode">サービス種類コード</param>
        ''' <param name="ivsBasicInfoMain">請求書の行</param>
        ''' <returns>単位単価（×100）</returns>
        Public Shared Function GetUnitPrice(ByVal serviceKindCode As String, ByVal ivsBasicInfoMain As InvoiceSevenBasicInfo2) As Short
            Dim serviceMonth As String = ivsBasicInfoMain.GetServiceMonth()
            ' The office service is chosen by service kind and service month, because the area
            ' type can differ by month.
            Dim officeService As OfficeService = ivsBasicInfoMain.GetOffice().GetOfficeService(serviceKindCode, serviceMonth)
            ' The master returns the price for the area type and month. CShort narrows it, so a
            ' price above Short.MaxValue raises OverflowException.
            Return CShort(Global.Business.ControlMaster.ServiceUnitPriceMaster.GetInstance().GetAreaUnitPrice(serviceKindCode, officeService.GetAreaType(), serviceMonth))
        End Function

        ''' <summary>
        ''' 請求額（単位数×単位単価、1円未満切り捨て）を計算します。
        ''' </summary>
        ''' <param name="serviceUnitageTotal">単位数</param>
        ''' <param name="unitPrice">単位単価（×100）</param>
        ''' <returns>請求額</returns>
        Public Shared Function GetSyntheticUnit(ByVal serviceUnitageTotal As Integer, ByVal unitPrice As Short) As Long
            ' Widening to Long before multiplying avoids Integer overflow on large totals, and \
            ' truncates toward zero. For example, 1,234 units at 1090 gives 1,345,060 \ 100 =
            ' 13,450 yen, dropping the .60.
            Return CLng(serviceUnitageTotal) * unitPrice \ 100
        End Function

        ''' <summary>
        ''' サービスの単位数を取得します（サービスコードの単位数。加算・減算は合成済みのサービスコードで表します）。
        ''' </summary>
        ''' <param name="careService">サービスコード</param>
        ''' <param name="invoiceSevenBasicInfo">請求書の行</param>
        ''' <returns>単位数</returns>
        Public Shared Function GetBaseServiceExpenseRateUnit(ByVal careService As CareService, ByVal invoiceSevenBasicInfo As InvoiceSevenBasicInfo2) As Integer
            ' The unit count comes only from the service code, and the invoice line does not
            ' change it.
            Return careService.GetUnitage()
        End Function

        ''' <summary>
        ''' 感染症対応の特例（令和3年4月～9月）の単位数を計算します（基本報酬の単位数の1000分の1、1単位未満四捨五入）。
        ''' </summary>
        ''' <param name="totalServiceKyugu">基本報酬の単位数の合計</param>
        ''' <returns>単位数</returns>
        Public Shared Function GetBaseServiceExpenseRateUnit2(ByVal totalServiceKyugu As Integer) As Integer
            ' A rate of 1 per mille gives a thousandth of the total. For example, 12,345 units
            ' gives (12,345 + 500) \ 1000 = 12.
            Return CalculateSyoguksn(totalServiceKyugu, 1)
        End Function

        ''' <summary>
        ''' 率による加算の単位数（単位数×1000分率、1単位未満四捨五入）を計算します。
        ''' </summary>
        ''' <param name="serviceUnitageTotal">単位数</param>
        ''' <param name="unitageSyoguksn">率（1000分率）</param>
        ''' <returns>単位数</returns>
        Public Shared Function CalculateSyoguksn(ByVal serviceUnitageTotal As Integer, ByVal unitageSyoguksn As Integer) As Integer
            ' Adding 500 before the integer division rounds half up for non-negative products. For
            ' example, 1,010 units at 55 per mille gives 55,550 + 500 = 56,050 \ 1000 = 56. For
            ' negative totals, \ truncates toward zero instead.
            Return CInt((CLng(serviceUnitageTotal) * unitageSyoguksn + 500) \ 1000)
        End Function

        ''' <summary>
        ''' 算定する処遇改善加算のサービスコードを選びます。事業所が処遇改善加算を届け出ていない場合は Nothing です。
        ''' 単位数算定区分が"01"（率）のものは、規定単位数（サービスコードの単位数）が総単位数以上のうち最小のもの
        ''' （総単位数がすべての規定単位数を超える場合は規定単位数が最大のもの）、その他の区分は最初のものです。
        ''' </summary>
        ''' <param name="serviceUnitageTotal">総単位数</param>
        ''' <param name="syoguKaizenKasanList">処遇改善加算のサービスコード（CareService）のリスト</param>
        ''' <param name="officeService">事業所サービス</param>
        ''' <param name="unitageType">単位数算定区分</param>
        ''' <returns>処遇改善加算のサービスコード（無い場合 Nothing）</returns>
        Public Shared Function GetSyoguKaizenKasanServiceCode(ByVal serviceUnitageTotal As Integer, ByVal syoguKaizenKasanList As IList, ByVal officeService As OfficeService, ByVal unitageType As String) As CareService
            ' A missing office service, an office without the improvement addition, or a missing
            ' list all yield Nothing before the list is scanned.
            If officeService Is Nothing OrElse Not officeService.IsSyogukaizen() OrElse syoguKaizenKasanList Is Nothing Then Return Nothing

            Dim selected As CareService = Nothing
            For Each service As CareService In syoguKaizenKasanList
                ' Services whose unitage type differs from the requested type are ignored
                ' entirely.
                If Not unitageType.Equals(service.GetUnitageType()) Then Continue For
                ' For any type other than rate, the first matching service in list order is
                ' returned at once.
                If Not UNITAGE_TYPE_RATE.Equals(unitageType) Then Return service
                If selected Is Nothing Then
                    selected = service
                Else
                    ' A candidate covers the total when its unit count is at least the total.
                    Dim covers As Boolean = service.GetUnitage() >= serviceUnitageTotal
                    Dim selectedCovers As Boolean = selected.GetUnitage() >= serviceUnitageTotal
                    ' A covering candidate replaces a non-covering selection or a larger covering
                    ' one. Among non-covering candidates, the larger one is kept. Ties keep the
                    ' earlier entry. For example, with a total of 1,200 and counts 1,000, 1,500
                    ' and 1,300, the selection moves 1,000 to 1,500 to 1,300. With a total of
                    ' 2,000, it ends at 1,500.
                    If (covers AndAlso (Not selectedCovers OrElse service.GetUnitage() < selected.GetUnitage())) _
                    OrElse (Not covers AndAlso Not selectedCovers AndAlso service.GetUnitage() > selected.GetUnitage()) Then
                        selected = service
                    End If
                End If
            Next
            ' Returns Nothing when no service in the list has the requested unitage type.
            Return selected
        End Function

    End Class

End Namespace
