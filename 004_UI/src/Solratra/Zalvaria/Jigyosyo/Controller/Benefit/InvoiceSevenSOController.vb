' Serves the invoice screen's data needs. Each public method either takes a singleton business
' object (UserLedger, OfficeLedger, ClaimYearInfo, ServiceMaster, ServiceUnitPriceMaster) or
' creates a new InvoiceSevenSOCreationInfoList, then forwards the call. Claim-year work is scoped
' to the logged-in office, and three methods also pass the fixed code "7113". New invoices,
' existing invoices and deletions all get their style object from StyleInvoiceSevenSOFactory. The
' class has no fields, so calls share state only through those singletons and whatever they read
' and write.
Imports Solratra.Zalvaria.Jigyosyo.Business.Sender
Imports Solratra.Zalvaria.Jigyosyo.Business.Sender.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Invoice.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.ControlMaster
Imports Solratra.Zalvaria.Jigyosyo.Business.ControlMaster.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MOffice
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MOffice.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MUser
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MUser.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Master
Imports Solratra.Zalvaria.Jigyosyo.Business.Master.TO

Namespace Solratra.Zalvaria.Jigyosyo.Controller.Benefit
    ''' <summary>
    ''' 給付管理（訪問介護）請求書Controllerクラス
    ''' </summary>
    Public Class InvoiceSevenSOController

        ''' <summary>
        '''事業所番号と保険者番号からユーザを取得する 
        ''' </summary>
        ''' <param name="insuredNo">保険者番号</param>
        ''' <param name="insuranceNo">事業所番号</param>
        Public Function GetUser(ByVal insuredNo As String, ByVal insuranceNo As String) As User
            ' The ledger's answer is returned as is, with no check here, so a failed lookup
            ' reaches the caller unchanged.
            Dim userLedger As UserLedger = UserLedger.GetInstance()
            GetUser = userLedger.GetUser(insuredNo, insuranceNo)
        End Function

        ''' <summary>
        ''' サービス提供年月から請求書作成可能なユーザ一覧を取得
        ''' </summary>
        ''' <param name="serviceMonth">YYYYMM</param>
        Public Function GetCreationUserList(ByVal serviceMonth As String) As IList
            ' A new InvoiceSevenSOCreationInfoList is built on every call rather than held in a
            ' field, so each query uses a fresh instance.
            Dim creationInfo As New InvoiceSevenSOCreationInfoList()
            Return creationInfo.GetCreationUserList(serviceMonth)
        End Function

        ''' <summary>
        ''' 請求内容一覧を取得する
        ''' </summary>
        ''' <param name="serviceMonth">サービス提供年月</param>
        Public Function GetConditionsList(ByVal serviceMonth As String) As IList
            ' Uses the same fresh-instance pattern as GetCreationUserList, but asks for the
            ' condition list of the month.
            Dim creationInfo As New InvoiceSevenSOCreationInfoList()
            Return creationInfo.GetConditionSO(serviceMonth)
        End Function

        ''' <summary>
        ''' 新規提供票を作成する
        ''' </summary>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <param name="styleNo">提供票番号</param>
        ''' <param name="info">利用者情報</param>
        ''' <returns>スタイル</returns>
        Public Function CreateStyleInvoiceSevenSO(ByVal serviceMonth As String, ByVal styleNo As String, ByVal info As InvoiceSevenSOCreationUser, ByVal user As User) As IStyleInvoiceSevenSO
            ' 事業所
            Dim office As OfficeLedger = OfficeLedger.GetInstance()
            ' 請求
            Dim claimYearInfo As ClaimYearInfo = ClaimYearInfo.GetInstance()

            ' The claim year is chosen for the logged-in office under "7113" and the given month.
            ' Only its invoice sequence number reaches the factory, so the new style is numbered
            ' inside that claim year.
            Dim claimYear As ClaimYear = claimYearInfo.GetPossibleRegisterClaimNo("7113", serviceMonth, office.GetLoginOffice())
            Return StyleInvoiceSevenSOFactory.GetBasicInfoInvoiceSevenSO(serviceMonth, claimYear.GetInvoiceYmmSeqNo(), styleNo, info, user)
        End Function

        ''' <summary>
        ''' 既存の明細書情報を取得する
        ''' </summary>
        ''' <param name="info">利用者情報</param>
        Public Function GetStyle(ByVal info As InvoiceSevenSOResult, ByVal user As User) As IStyleInvoiceSevenSO
            ' This factory overload takes a saved result instead of a sequence number, so an
            ' existing invoice is rebuilt and not numbered again.
            Return StyleInvoiceSevenSOFactory.GetBasicInfoInvoiceSevenSO(info, user)
        End Function

        '''=========================================================================
        ''' <summary>
        ''' データ取得メソッド
        ''' </summary>
        ''' <param name="claimYear">請求年月識別情報</param>
        ''' <returns>請求Sequence番号を含む作成情報</returns>
        '''=========================================================================
        Public Function GetInvoiceSevenSOResult(ByVal claimYear As ClaimYear) As IList
            Dim claimYearInfo As ClaimYearInfo = ClaimYearInfo.GetInstance()
            ' The claim year passed in can come from GetUntransmissionClaimYear or from
            ' GetTransmissionClaimYears.
            Return claimYearInfo.GetCreationResultList(claimYear)
        End Function

        '''=========================================================================
        ''' <summary>
        ''' データ取得メソッド
        ''' </summary>
        ''' <param name="result">対象データ保持オブジェクト</param>
        ''' <returns>データ保持オブジェクト</returns>
        '''=========================================================================
        Public Function GetInvoiceSevenSOConsult(ByVal result As InvoiceSevenSOResult) As IList
            ' Reads consult rows for one saved result; UpdateInvoiceSevenSOConsult writes them
            ' back through a separate new instance.
            Dim creationInfo As New InvoiceSevenSOCreationInfoList()
            Return creationInfo.GetCreationConsultList(result)
        End Function

        '''=========================================================================
        ''' <summary>
        ''' データ取得メソッド
        ''' </summary>
        ''' <param name="result">対象データ保持オブジェクト</param>
        ''' <returns>数値保持オブジェクト(５種)</returns>
        '''=========================================================================
        Public Function GetBenefitRates(ByVal result As InvoiceSevenSOResult) As IList
            ' The rates are read for the same result object used by GetInvoiceSevenSOConsult.
            Dim creationInfo As New InvoiceSevenSOCreationInfoList()
            Return creationInfo.GetBenefitRates(result)
        End Function

        '''=========================================================================
        ''' <summary>
        ''' データ更新メソッド
        ''' </summary>
        ''' <param name="info">対象データ保持オブジェクト</param>
        '''=========================================================================
        Public Sub UpdateInvoiceSevenSOConsult(ByVal info As InvoiceSevenSOConsult)
            ' The update goes through its own new instance, so nothing from an earlier read
            ' instance is reused.
            Dim creationInfo As New InvoiceSevenSOCreationInfoList()
            creationInfo.UpdateCreationConsult(info)
        End Sub

        ''' <summary>
        ''' 不要な請求データを削除する
        ''' </summary>
        Public Sub DeleteUnnecessaryClaimYears(ByVal deletedList As IList)
            Dim office As OfficeLedger = OfficeLedger.GetInstance()
            Dim claimyearInfo As ClaimYearInfo = ClaimYearInfo.GetInstance()
            ' Uses the same login office and "7113" scope as CreateStyleInvoiceSevenSO, so
            ' deletedList is applied only within that scope.
            claimyearInfo.DeleteUnnecessaryClaimYearsInvoice(office.GetLoginOffice(), "7113", deletedList)
        End Sub

        ''' <summary>
        ''' 未送信の請求年月を取得する
        ''' </summary>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <returns>未送信の請求年月</returns>
        ''' <remarks>該当請求年月に未送信の帳票がない場合、
        ''' 戻り値ClaimYearクラスのGetNo()メソッドは0を返す</remarks>
        Public Function GetUntransmissionClaimYear(ByVal serviceMonth As String) As ClaimYear
            ' Fetches the untransmitted claim years for the logged-in office under "7113".
            Dim claimyearList As IList = ClaimYearInfo.GetInstance().GetUntransmissions(OfficeLedger.GetInstance().GetLoginOffice(), "7113")
            ' Returns the first entry in list order whose service month string equals serviceMonth
            ' exactly, so both must use the same text format.
            For Each claimYear As ClaimYear In claimyearList
                If claimYear.GetServiceMonth().Equals(serviceMonth) Then
                    GetUntransmissionClaimYear = claimYear
                    Return GetUntransmissionClaimYear
                End If
            Next
            ' When nothing matches, including when the list is empty, the result is Nothing, so
            ' callers must test for Nothing before calling GetNo().
            Return Nothing
        End Function

        ''' <summary>
        ''' 過去（送信済み）の請求年月一覧を取得する
        ''' </summary>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <returns>過去（送信済み）の請求年月のIList</returns>
        Public Function GetTransmissionClaimYears(ByVal serviceMonth As String) As IList
            ' This call passes only the office and not "7113", so the month filter below is the
            ' only narrowing done here.
            Dim claimyearList As IList = ClaimYearInfo.GetInstance().GetTransmissions(OfficeLedger.GetInstance().GetLoginOffice())
            Dim retVal As IList = New ArrayList
            ' Every match is kept, so the result can hold several claim years or be empty, but it
            ' is never Nothing.
            For Each claimYear As ClaimYear In claimyearList
                If claimYear.GetServiceMonth().Equals(serviceMonth) Then
                    retVal.Add(claimYear)
                End If
            Next
            GetTransmissionClaimYears = retVal
        End Function

        ''' <summary>
        ''' Returns whatever GetOfficeService gives for code "AF" in that month, possibly Nothing.
        ''' checkAreaPriceMaster makes the same lookup.
        ''' </summary>
        Public Function checkOfficeService(ByVal serviceMonth As String) As OfficeService
            Dim office As Office = OfficeLedger.GetInstance().GetLoginOffice()
            ' 事業所総勘定 関連業務
            Dim officeService As OfficeService = office.GetOfficeService("AF", serviceMonth)

            Return officeService
        End Function

        ''' <summary>
        ''' Rebuilds the style from the saved result and user with the same factory overload as
        ''' GetStyle, then lets that style delete its own data using the same two arguments.
        ''' </summary>
        Public Sub DeleteStyle(ByVal user As User, ByVal info As InvoiceSevenSOResult)
            ' 取得した利用者情報からStyleオブジェクトを生成する
            Dim styleInvoiceSevenSO As IStyleInvoiceSevenSO = StyleInvoiceSevenSOFactory.GetBasicInfoInvoiceSevenSO(info, user)
            ' 生成したStyleオブジェクトから該当データを削除する
            styleInvoiceSevenSO.DeleteStyle(info, user)
        End Sub

        '''=========================================================================
        ''' <summary>
        ''' a'区域単価の存在チェック
        ''' </summary>
        ''' <param name="insuranceNo">事業所番号</param>
        ''' <param name="sSHokensyaCD">保険者番号</param>
        ''' <param name="serviceKindCode">サービス種類コード</param>
        ''' <param name="serviceDate">サービス提供年月（yyyymm)</param>
        ''' <returns>区域記号や大都市情報を持つ、区域単価情報</returns>
        '''=========================================================================
        Public Function checkAreaPriceMaster(ByVal insuranceNo As String, ByVal sSHokensyaCD As String, ByVal serviceKindCode As String, ByVal serviceDate As String) As AreaPriceMaster
            ' The "AF" office service must exist for serviceDate, because its area type is read
            ' directly. That area type drives both the master lookup and the price override, which
            ' keeps the two consistent.
            Dim office As Office = OfficeLedger.GetInstance().GetLoginOffice()
            ' 事業所総勘定 関連業務
            Dim officeService As OfficeService = office.GetOfficeService("AF", serviceDate)
            ' 区域マスタ
            Dim areaPriceMaster As AreaPriceMaster = ServiceMaster.GetInstance().GetAFAreaPriceMaster(insuranceNo, sSHokensyaCD, serviceKindCode, serviceDate, officeService.GetAreaType())

            ' A missing master is returned as Nothing with no change.
            If areaPriceMaster IsNot Nothing Then
                ' Only payroll type "70" triggers the override. The master's unit price is
                ' replaced by the one for the same service kind, area type and month. Every other
                ' code keeps the master's own price.
                If "70".Equals(areaPriceMaster.GetPayrollTypeCode()) Then
                    ' 単価コードが「70」の場合、単位数・単位数上限はコントロールマスタの単価を設定する
                    Dim unitPrice As Integer = ServiceUnitPriceMaster.GetInstance().GetAreaUnitPrice(serviceKindCode, officeService.GetAreaType(), serviceDate)
                    areaPriceMaster.SetUnitPrice(unitPrice)
                End If
            End If
            Return areaPriceMaster
        End Function

        ''' <summary>
        ''' Clears a running total by setting each listed field to 0. The public-expense fields go
        ''' through their two-argument setters with 1 as the second argument. Because the method is
        ''' Shared, it is called on the class and changes only the TotalInfo passed in.
        ''' </summary>
        Public Shared Sub SetSyukeiToZero(ByVal tempTotal As TotalInfo)

            tempTotal.SetServiceDays(0)
            tempTotal.SetInsuranceUserWeightedAmount(0)
            tempTotal.SetPublicExpenseUserWeightedAmount(0, 1)
            tempTotal.SetInsuranceTradingVolumeUnitPrice(0)
            tempTotal.SetInsuranceTradingVolumeAmountClaimed(0)
            tempTotal.SetInsuranceTradingVolumeUserWeightedAmount(0)
            tempTotal.SetPublicExpenseTradingVolumeUnitPrice(0, 1)
            tempTotal.SetPublicExpenseTradingVolumeAmountClaimed(0, 1)
            tempTotal.SetPublicExpenseTradingVolumeUserWeightedAmount(0, 1)
            tempTotal.SetPublicExpenseUnitsLimitAmountManagement(0, 1)
            tempTotal.SetPublicExpenseUnitsLimitAmountManagementOff(0, 1)

        End Sub

    End Class
End Namespace
