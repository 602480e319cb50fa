Imports Business.Benefit.DAO
Imports Business.Benefit.TO
Imports Business.Sender.DAO
Imports Business.Sender.TO
Imports Business.ControlMaster

''' <summary>データアクセス（005/006 の DAO と 001 のマスタ）を MariaDB 上で動かす。</summary>
Public Class DataAccessTests

    Public Sub New()
        TestDb.Login()
    End Sub

    ''' <summary>
    ''' Builds a basic-info record for test user 0000000001 at the logged-in office. Calling it
    ''' twice with the same month and sequence number gives two equal records, so the read-back test
    ''' can pass a fresh one as its search key.
    ''' </summary>
    Private Shared Function NewBasic(ByVal month As String, ByVal seq As Integer) As BenefitBasicInfo
        Dim basic As New BenefitBasicInfo(TestDb.GetUser("0000000001"), month)
        basic.setOffice(TestDb.OfficeNo)
        basic.SetInvoiceYmmSeqNo(seq)
        basic.SetStyleNo("01")
        basic.SetCareStateCode("20240401", "20260331", "21")
        basic.SetChargeCareManagerNumber("12345678")
        Return basic
    End Function

    <Fact>
    Public Sub BenefitSlipWrittenInOneTransactionIsReadBack()
        ' No other test here writes month 202501, so the lookups below can only find the rows this
        ' test commits.
        Dim basic As BenefitBasicInfo = NewBasic("202501", 1)
        Dim detail As New BenefitDetailInfo(TestDb.OfficeNo)
        detail.SetDetailSeq(1)
        detail.SetServiceKind("202501", "43", TestDb.OfficeNo)
        detail.SetSupplyPlanUnitage(1200)
        ' The detail list and the terminal (totals) record travel together in one
        ' BenefitDetailInfoList, which both the detail insert and the terminal insert receive
        ' along with the basic record. The 1200 units set on the detail and on the totals are the
        ' values read back at the end.
        Dim details As New ArrayList From {detail}
        Dim terminal As New BenefitTerminalInfo()
        terminal.SetSupplyPlanTotalUnits(1200)
        terminal.SetSpecifiedServiceSubTotales(1200)
        terminal.SetAmountSuppliedLimit(16765)
        Dim list As New BenefitDetailInfoList(details, terminal)

        Dim con As IDbConnection = Global.DAO.ConnectionFactory.GetOpenConnection()
        Dim tx As IDbTransaction = con.BeginTransaction()
        ' All three inserts share one transaction and commit together, so a failure in any of them
        ' leaves none of the slip behind.
        BenefitDAOFactory.GetBasicInfoBenefitDAO().InsertBasicBenefit(tx, basic)
        BenefitDAOFactory.GetDetailInfoBenefitDAO().InsertDetailBenefit(tx, list, basic)
        BenefitDAOFactory.GetTerminalInfoBenefitDAO().InsertTerminalBenefit(tx, list, basic)
        tx.Commit()
        Try
            ' The search key is a newly built record, not the inserted object, so the care-state
            ' and care-manager values can only match if they were stored and read back.
            Dim found As BenefitBasicInfo = BenefitDAOFactory.GetBasicInfoBenefitDAO().FindBasicBenefit(con, NewBasic("202501", 1))
            Assert.Equal("21", found.GetCareStateCode())
            Assert.Equal("12345678", found.GetChargeCareManagerNumber())
            Dim lines As IList = BenefitDAOFactory.GetDetailInfoBenefitDAO().FindDetailBenefit(con, basic)
            Assert.Equal(1, lines.Count)
            ' Both sides are converted to Long so Assert.Equal compares numbers of the same type,
            ' whatever type the getter returns.
            Assert.Equal(1200L, CLng(CType(lines(0), BenefitDetailInfo).GetSupplyPlanUnitage()))
            Assert.Equal(1200L, CLng(BenefitDAOFactory.GetTerminalInfoBenefitDAO().FindTerminalBenefit(con, basic).GetSupplyPlanTotalUnits()))
        Finally
            con.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RolledBackSlipLeavesNoRows()
        Dim basic As BenefitBasicInfo = NewBasic("202502", 1)
        Dim con As IDbConnection = Global.DAO.ConnectionFactory.GetOpenConnection()
        Dim tx As IDbTransaction = con.BeginTransaction()
        BenefitDAOFactory.GetBasicInfoBenefitDAO().InsertBasicBenefit(tx, basic)
        ' The insert is rolled back, and the count below runs after this connection is closed, so
        ' it sees only committed rows. Any row for month 202502 would fail the test.
        tx.Rollback()
        con.Close()
        Assert.Equal(0, TestDb.Count("SELECT COUNT(*) FROM T3KYU01 WHERE DB_SVSTSY_YMM = ?", "202502"))
    End Sub

    ''' <summary>ログイン事業所の給付管理票（8121）の未送信の請求年度（連番 1）</summary>
    Private Shared Function UntransmittedClaimYear(ByVal serviceMonth As String) As ClaimYear
        ' Builds a claim year for office TestDb.OfficeNo and identification number 8121, with
        ' sequence number 1 and claim month fixed to 999999. The untransmitted lookup in the next
        ' test finds a row built this way.
        Dim claim As New ClaimYear()
        claim.SetOfficeNo(TestDb.OfficeNo)
        claim.SetExchangeInfoIdentificationNo("8121")
        claim.SetServiceMonth(serviceMonth)
        claim.SetInvoiceYmmSeqNo(1)
        claim.SetClaimMonth("999999")
        Return claim
    End Function

    <Fact>
    Public Sub ClaimYearIsFoundUntransmittedAndNextNumberFollows()
        ' The lookups below are scoped by the login office object. The test relies on
        ' TestDb.OfficeNo naming this same office.
        Dim office As Business.Ledger.MOffice.TO.Office = Business.Ledger.MOffice.OfficeLedger.GetInstance().GetLoginOffice()
        Dim claim As ClaimYear = UntransmittedClaimYear("202503")
        Dim dao As IClaimYearDAO = SenderDAOFactory.GetClaimYearsDAO()
        Dim con As IDbConnection = Global.DAO.ConnectionFactory.GetOpenConnection()
        Try
            Dim tx As IDbTransaction = con.BeginTransaction()
            dao.InsertClaimYear(tx, claim)
            ' The insert is committed first because the lookups run on the connection outside the
            ' transaction.
            tx.Commit()
            Dim found As ClaimYear = dao.FindByUntransmissionClaimYear(con, "8121", "202503", office)
            Assert.NotNull(found)
            Assert.Equal(1, found.GetInvoiceYmmSeqNo())
            ' After one insert for 202503 the largest sequence number is 1. For 202504, which has
            ' no claim year, the same query returns 0 rather than failing.
            Assert.Equal(1, dao.FindByMaxInvoiceYmmSeqNo(con, "8121", "202503", office))
            Assert.Equal(0, dao.FindByMaxInvoiceYmmSeqNo(con, "8121", "202504", office))
        Finally
            con.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DuplicateClaimYearRaisesDAOException()
        Dim claim As ClaimYear = UntransmittedClaimYear("202505")
        Dim dao As IClaimYearDAO = SenderDAOFactory.GetClaimYearsDAO()
        Dim con As IDbConnection = Global.DAO.ConnectionFactory.GetOpenConnection()
        Try
            Dim tx As IDbTransaction = con.BeginTransaction()
            dao.InsertClaimYear(tx, claim)
            ' A second insert of the same claim inside the same transaction must fail. The DAO
            ' reports it as a DAOException whose message is the UI message EKD002.
            Dim ex As Global.DAO.DAOException = Assert.Throws(Of Global.DAO.DAOException)(Sub() dao.InsertClaimYear(tx, claim))
            Assert.Equal(Global.Util.Resource.UIMessageResource.GetInstance().GetUIMessage("EKD002").GetMessage(), ex.Message)
            ' Rolling back removes the first insert as well, so the test can run again without
            ' leaving a row behind.
            tx.Rollback()
        Finally
            con.Close()
        End Try
    End Sub

    <Fact>
    Public Sub BenefitCreationUsersOfTheMonthAreListed()
        Dim con As IDbConnection = Global.DAO.ConnectionFactory.GetOpenConnection()
        Try
            ' Contains is used instead of an exact list, so other users the seed data lists for
            ' 202504 do not break the test.
            Dim users As IList = BenefitDAOFactory.GetBenefitCreationInfoDAO().FindCreationUser(con, "202504", 1)
            Dim insuredNos As List(Of String) = users.Cast(Of BenefitCreationUser)().Select(Function(u) u.GetInsuredNo()).ToList()
            Assert.Contains("0000000001", insuredNos)
            Assert.Contains("0000000002", insuredNos)
        Finally
            con.Close()
        End Try
    End Sub

    <Fact>
    Public Sub InvoiceSevenCreationUsersAreListedPerServiceKind()
        Dim con As IDbConnection = Global.DAO.ConnectionFactory.GetOpenConnection()
        Try
            Dim nursing As IList = InvoiceSevenDAOFactory.GetInvoiceSevenCreationInfoDAO().FindCreationUser2(con, "202504", "7111", "43")
            Assert.NotEmpty(nursing)
            ' For these arguments the list must be non-empty and must not include user 0000000003.
            Assert.All(nursing.Cast(Of InvoiceSevenCreationUser)(), Sub(u) Assert.NotEqual("0000000003", u.GetUser().GetInsuredNo()))
            Dim so As IList = InvoiceSevenSODAOFactory.GetInvoiceSevenSOCreationInfoDAO().FindCreationUser(con, "202504")
            Assert.Contains("0000000004", so.Cast(Of InvoiceSevenSOCreationUser)().Select(Function(u) u.GetUser().GetInsuredNo()))
        Finally
            con.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MastersAnswerFromTheirTables()
        Dim sorts As IList = CodeNameMaster.GetInstance().GetUserListSorts()
        ' Expects exactly three user-list sort entries. Style number 12 in 202404 must map to
        ' identification number 7111.
        Assert.Equal(3, sorts.Count)
        Dim no As Business.ControlMaster.TO.IdentificationNo = IdentificationNoMaster.GetInstance().GetIdentificationNoFromStyleNo("12", "202404")
        Assert.Equal("7111", no.GetNo())
    End Sub

End Class
