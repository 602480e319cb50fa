Imports Business.Benefit
Imports Business.Ledger.MOffice.TO
Imports Business.Sender.TO

Namespace Business.Sender

    ''' <summary>
    ''' 請求年度（T3INF01：事業所・交換情報識別番号・サービス提供年月・請求年月順序番号・請求年月）を取り扱う
    ''' ビジネスロジッククラスです。請求年月「999999」は未送信を表します。
    ''' </summary>
    Public Class ClaimYearInfo

        ''' <summary>
        ''' 未送信の請求年月
        ''' </summary>
        Private Const UntransmissionClaimMonth As String = "999999"

        ''' <summary>
        ''' The single shared instance is created when the class is first used; the private
        ''' constructor stops any other instance, so callers always go through GetInstance.
        ''' </summary>
        Private Shared singleton As New ClaimYearInfo()

        ''' <summary>
        ''' インスタンスを取得します。
        ''' </summary>
        ''' <returns>インスタンス</returns>
        Public Shared Function GetInstance() As ClaimYearInfo
            Return singleton
        End Function

        Private Sub New()
        End Sub

        ''' <summary>
        ''' 登録可能な請求年度を返します。未送信の請求年度があればそれを、無ければ請求年月順序番号を
        ''' 最大値の次とした未送信の請求年度（未登録。給付管理票等の保存時に登録されます）を返します。
        ''' </summary>
        ''' <param name="code">交換情報識別番号</param>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <param name="office">事業所</param>
        ''' <returns>請求年度</returns>
        Public Function GetPossibleRegisterClaimNo(ByVal code As String, ByVal serviceMonth As String, ByVal office As Office) As ClaimYear

            ' The lookup and the fallback numbering run on the same connection, so the next
            ' sequence number is computed against the same data that showed no unsent claim year.
            Return BusinessDataAccess.Read(
                Function(con)
                    Dim claimYearDAO As DAO.IClaimYearDAO = DAO.SenderDAOFactory.GetClaimYearsDAO()
                    ' An existing unsent claim year for this office, exchange code and service
                    ' month is returned as-is, keeping its sequence number, so repeated calls
                    ' reuse it rather than numbering a new one.
                    Dim claimYear As ClaimYear = claimYearDAO.FindByUntransmissionClaimYear(con, code, serviceMonth, office)

                    If claimYear Is Nothing Then
                        ' The new claim year is only built in memory and nothing is inserted here;
                        ' saving the form registers it later, so two callers can receive the same
                        ' number.
                        claimYear = New ClaimYear()
                        claimYear.SetOfficeNo(office.GetOfficeNo())
                        claimYear.SetExchangeInfoIdentificationNo(code)
                        claimYear.SetServiceMonth(serviceMonth)
                        ' The new sequence number is one past the highest stored for the same key.
                        ' For example, with stored numbers 1, 2 and 3, the new claim year gets 4.
                        claimYear.SetInvoiceYmmSeqNo(claimYearDAO.FindByMaxInvoiceYmmSeqNo(con, code, serviceMonth, office) + 1)
                        ' Marking the claim month as unsent lets the unsent-lookup DAO methods
                        ' find this claim year once it is stored.
                        claimYear.SetClaimMonth(UntransmissionClaimMonth)
                    End If

                    Return claimYear
                End Function)

        End Function

        ''' <summary>
        ''' 事業所・交換情報識別番号・請求年月（・サービス提供年月）に該当する請求年度の件数を返します。
        ''' </summary>
        ''' <param name="officeNo">事業所番号</param>
        ''' <param name="identificationNo">交換情報識別番号</param>
        ''' <param name="systemYmm">請求年月</param>
        ''' <param name="serviceYmm">サービス提供年月（空の場合は全て）</param>
        ''' <returns>請求年度件数</returns>
        Public Function GetClaimYearInfoList(ByVal officeNo As String, ByVal identificationNo As String, ByVal systemYmm As String, ByVal serviceYmm As String) As Integer
            ' The DAO returns the count directly in a single read, with no rows loaded into this
            ' layer.
            Return BusinessDataAccess.Read(Function(con) DAO.SenderDAOFactory.GetClaimYearsDAO().FindClaimYearInfo(con, officeNo, identificationNo, systemYmm, serviceYmm))
        End Function

        ''' <summary>
        ''' 事業所の未送信の請求年度の一覧を取得します。
        ''' </summary>
        ''' <param name="office">事業所</param>
        ''' <param name="code">交換情報識別番号</param>
        ''' <returns>請求年度（ClaimYear）のリスト</returns>
        Public Function GetUntransmissions(ByVal office As Office, ByVal code As String) As IList
            ' The delete methods below call this same DAO query to gather the claim years they may
            ' remove.
            Return BusinessDataAccess.Read(Function(con) DAO.SenderDAOFactory.GetClaimYearsDAO().FindByUntransmissionClaimYears(con, office, code))
        End Function

        ''' <summary>
        ''' 事業所の送信済みの請求年度（全交換情報識別番号）の一覧を取得します。
        ''' </summary>
        ''' <param name="office">事業所</param>
        ''' <returns>請求年度（ClaimYear）のリスト</returns>
        Public Function GetTransmissions(ByVal office As Office) As IList
            ' No exchange code is passed, so sent claim years for every code of the office are
            ' returned together.
            Return BusinessDataAccess.Read(Function(con) DAO.SenderDAOFactory.GetClaimYearsDAO().FindByTransmissionClaimYears(con, office))
        End Function

        ''' <summary>
        ''' 事業所・サービス提供年月・請求年月・交換情報識別番号で請求年度を取得します。
        ''' </summary>
        ''' <returns>請求年度（無い場合Nothing）</returns>
        Public Function FindSevenClaimYearInfo(ByVal office As Office, ByVal serviceMonth As String, ByVal claimMonth As String, ByVal code As String) As ClaimYear
            ' The result passes straight through from the DAO, including Nothing when no row
            ' matches.
            Return BusinessDataAccess.Read(Function(con) DAO.SenderDAOFactory.GetClaimYearsDAO().FindSevenClaimYearInfo(con, office, serviceMonth, claimMonth, code))
        End Function

        ''' <summary>
        ''' 請求年度の様式第七（様式番号12・24）の明細行（InvoiceSevenBasicInfo2）の一覧を取得します。
        ''' </summary>
        Public Function GetClaimYearInvoiceSevenInfoList2104(ByVal untransmissionClaimYear As ClaimYear) As IList
            ' SenderInfo.GetInvoiceSevenStyles uses this overload, which returns the lines for
            ' every service kind and leaves deduplication to the caller.
            Return BusinessDataAccess.Read(Function(con) DAO.SenderDAOFactory.GetClaimYearsDAO().FindByClaimYearInvoiceSevenInfoList2(con, untransmissionClaimYear))
        End Function

        ''' <summary>
        ''' 請求年度の様式第七の明細行（InvoiceSevenBasicInfo2）のうち、サービス種類（43:様式12、46:様式24）のものを取得します。
        ''' </summary>
        Public Function GetClaimYearInvoiceSevenInfoList2104(ByVal untransmissionClaimYear As ClaimYear, ByVal serviceKindCode As String) As IList
            ' Same query as the overload above, narrowed by the service kind code passed on to the
            ' DAO.
            Return BusinessDataAccess.Read(Function(con) DAO.SenderDAOFactory.GetClaimYearsDAO().FindByClaimYearInvoiceSevenInfoList2(con, untransmissionClaimYear, serviceKindCode))
        End Function

        ''' <summary>
        ''' 請求年度の様式第七の三（様式番号28）の作成結果（InvoiceSevenSOResult）の一覧を取得します。
        ''' </summary>
        Public Function GetCreationResultList(ByVal claimYear As ClaimYear) As IList
            ' One read returns the creation results for the given claim year unchanged.
            Return BusinessDataAccess.Read(Function(con) DAO.SenderDAOFactory.GetClaimYearsDAO().FindCreationResult(con, claimYear))
        End Function

        ''' <summary>
        ''' 給付管理票（8121）の未送信の請求年度のうち、給付管理票が残っていないものを一つのトランザクションで削除します。
        ''' </summary>
        ''' <param name="office">事業所</param>
        Public Sub DeleteUnnecessaryClaimYearsBenefit(ByVal office As Office)

            ' The DAO and the list are created outside both delegates so that the read delegate
            ' can fill the list and the transaction delegate can consume it.
            Dim claimYearDAO As DAO.IClaimYearDAO = DAO.SenderDAOFactory.GetClaimYearsDAO()
            Dim unnecessaries As IList = New ArrayList()

            BusinessDataAccess.Write(
                Sub(con)
                    ' Only unsent claim years under the benefit exchange code are checked, so
                    ' claim years for invoices are never touched here.
                    For Each claimYear As ClaimYear In claimYearDAO.FindByUntransmissionClaimYears(con, office, StyleBenefit.BenefitCode)
                        'IsUnnecessaryBenefitは給付管理票が有る場合True
                        If Not claimYearDAO.IsUnnecessaryBenefit(con, claimYear) Then
                            ' A claim year is queued for deletion when the DAO reports that no
                            ' benefit form remains for it.
                            unnecessaries.Add(claimYear)
                        End If
                    Next
                End Sub,
                Sub(tx)
                    ' Deletion uses only the queued claim years and runs inside the transaction,
                    ' so it removes no row beyond those found in the read phase.
                    For Each claimYear As ClaimYear In unnecessaries
                        claimYearDAO.DeleteClaimYear(tx, claimYear)
                    Next
                End Sub)

        End Sub

        ''' <summary>
        ''' 請求書（7111・7113）の未送信の請求年度のうち、請求書が残っていないものを一つのトランザクションで削除します。
        ''' </summary>
        ''' <param name="office">事業所</param>
        ''' <param name="code">交換情報識別番号</param>
        ''' <param name="deletedList">請求書を削除した様式番号のリスト（Nothingまたは空の場合、7113は"28"、その他は様式番号27・28以外）</param>
        Public Sub DeleteUnnecessaryClaimYearsInvoice(ByVal office As Office, ByVal code As String, ByVal deletedList As IList)

            ' As in the benefit version, the DAO and the queue are shared between the read
            ' delegate and the transaction delegate.
            Dim claimYearDAO As DAO.IClaimYearDAO = DAO.SenderDAOFactory.GetClaimYearsDAO()
            Dim unnecessaries As IList = New ArrayList()

            ' A supplied list of style numbers is used as given. Only Nothing or an empty list
            ' triggers the default.
            Dim styleNos As IList = deletedList
            If styleNos Is Nothing OrElse styleNos.Count = 0 Then
                ' The default is a one-element array, so the loop below runs once. For code "7113"
                ' it checks style "28", and for any other code it passes an empty string to the
                ' DAO.
                styleNos = New String() {If("7113".Equals(code), "28", String.Empty)}
            End If

            BusinessDataAccess.Write(
                Sub(con)
                    For Each claimYear As ClaimYear In claimYearDAO.FindByUntransmissionClaimYears(con, office, code)
                        'IsUnnecessaryInvoiceは様式番号の請求書が有る場合True
                        Dim necessary As Boolean = False
                        ' A claim year is kept if any listed style number still has an invoice.
                        ' OrElse short-circuits, so with styles {"12","24"}, once "12" reports an
                        ' invoice, "24" is not queried.
                        For Each styleNo As String In styleNos
                            necessary = necessary OrElse claimYearDAO.IsUnnecessaryInvoice(con, claimYear, styleNo)
                        Next
                        If Not necessary Then
                            ' Only claim years with no invoice for any of the style numbers are
                            ' queued.
                            unnecessaries.Add(claimYear)
                        End If
                    Next
                End Sub,
                Sub(tx)
                    ' The queued claim years are deleted one by one in the transaction opened for
                    ' this call.
                    For Each claimYear As ClaimYear In unnecessaries
                        claimYearDAO.DeleteClaimYear(tx, claimYear)
                    Next
                End Sub)

        End Sub

    End Class

End Namespace
