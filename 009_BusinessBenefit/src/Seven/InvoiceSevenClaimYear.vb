Imports Business.Ledger.MOffice.TO
Imports Business.Sender.TO

Namespace Business.Benefit

    ''' <summary>
    ''' 請求書（様式第七・第七の二：7111、様式第七の三：7113）の登録先請求年度（T3INF01）を扱います。
    ''' </summary>
    Friend NotInheritable Class InvoiceSevenClaimYear

        ''' <summary>
        ''' Together with NotInheritable, the private constructor leaves only the shared members
        ''' usable.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' 登録先の請求年度を確認します。トランザクション開始前に呼び出します。
        ''' 未送信の請求年度が別の請求年月連番で存在する場合、または請求年月連番が送信済みの請求年度で
        ''' 使われている場合は、登録できないため WKB024 の業務例外とします（SaveFailed）。
        ''' </summary>
        ''' <param name="con">コネクション</param>
        ''' <param name="code">交換情報識別番号</param>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <param name="invoiceYmmSeqNo">請求年月連番</param>
        ''' <returns>新たに登録する請求年度（登録済みの場合 Nothing）</returns>
        Friend Shared Function Check(ByVal con As IDbConnection, ByVal code As String, ByVal serviceMonth As String, ByVal invoiceYmmSeqNo As Integer) As ClaimYear
            ' The office is always the logged-in office, so callers cannot check or register a
            ' claim year for another office.
            Dim office As Office = Global.Business.Ledger.MOffice.OfficeLedger.GetInstance().GetLoginOffice()
            Dim dao As Global.Business.Sender.DAO.IClaimYearDAO = Global.Business.Sender.DAO.SenderDAOFactory.GetClaimYearsDAO()

            Dim untransmission As ClaimYear = dao.FindByUntransmissionClaimYear(con, code, serviceMonth, office)
            If untransmission IsNot Nothing Then
                ' The same sequence number as the existing unsent claim year means it is already
                ' registered. Nothing tells Insert to skip the insert.
                If untransmission.GetInvoiceYmmSeqNo() = invoiceYmmSeqNo Then Return Nothing
                ' An unsent claim year under a different sequence number blocks saving, so only
                ' one unsent number per key can be used.
                Throw SaveFailed(Nothing)
            End If
            ' With no unsent claim year, the number must exceed every stored one. For example,
            ' with a maximum of 3, a request for 3 throws, while a request for 4 builds a new
            ' claim year.
            If invoiceYmmSeqNo <= dao.FindByMaxInvoiceYmmSeqNo(con, code, serviceMonth, office) Then
                Throw SaveFailed(Nothing)
            End If

            Dim claimYear As New ClaimYear()
            claimYear.SetOfficeNo(office.GetOfficeNo())
            claimYear.SetExchangeInfoIdentificationNo(code)
            claimYear.SetServiceMonth(serviceMonth)
            claimYear.SetInvoiceYmmSeqNo(invoiceYmmSeqNo)
            ' "999999" is the same unsent marker that ClaimYearInfo uses, so the unsent lookups
            ' find the inserted row.
            claimYear.SetClaimMonth("999999")
            Return claimYear
        End Function

        ''' <summary>
        ''' Check で得た請求年度を登録します（Nothing の場合は何もしません）。
        ''' </summary>
        Friend Shared Sub Insert(ByVal tx As IDbTransaction, ByVal claimYear As ClaimYear)
            ' Nothing from Check means the claim year already exists, so the insert is skipped.
            If claimYear IsNot Nothing Then
                Global.Business.Sender.DAO.SenderDAOFactory.GetClaimYearsDAO().InsertClaimYear(tx, claimYear)
            End If
        End Sub

        ''' <summary>
        ''' 請求データを保存できなかった業務例外（メッセージは WKB024 で始まる）を作成します。
        ''' </summary>
        ''' <param name="inner">原因の例外（無い場合 Nothing）</param>
        Friend Shared Function SaveFailed(ByVal inner As Exception) As Global.Business.BusinessException
            ' The message is the "WKB024:" prefix followed by the resource text, and the inner
            ' exception is kept as the cause.
            Return New Global.Business.BusinessException("WKB024:" & Global.Util.Resource.UIMessageResource.GetInstance().GetUIMessage("WKB024").GetMessage(), inner)
        End Function

    End Class

End Namespace
