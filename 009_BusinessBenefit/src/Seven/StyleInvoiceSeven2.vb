Imports Business.Benefit.DAO
Imports Business.Benefit.TO
Imports Business.Sender.TO

Namespace Business.Benefit

    ''' <summary>
    ''' 請求書（様式第七・第七の二）１利用者分です。
    ''' 請求年度・事業所・提供年月・様式番号・被保険者で特定され、行はサービス内容番号で区別します
    ''' （明細行は"1"から、基本・集計を持つ行は"99"）。
    ''' </summary>
    Public Class StyleInvoiceSeven2
        Implements IStyleInvoiceSeven2

        ''' <summary>交換情報識別番号（請求書7の2）</summary>
        Private Const CODE As String = "7111"

        ''' <summary>基本・集計を持つ行のサービス内容番号</summary>
        Friend Const MAIN_SERVICE_NO As String = "99"

        ''' <summary>
        ''' The key of this invoice line, as given at construction. GetInvoiceSevenInfoList and
        ''' DeleteStyle search with it, while SaveStyle ignores it and writes the row passed as its
        ''' argument.
        ''' </summary>
        Private basicInfo As InvoiceSevenBasicInfo2

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <param name="basicInfo">請求書の基本情報</param>
        Friend Sub New(ByVal basicInfo As InvoiceSevenBasicInfo2)
            Me.basicInfo = basicInfo
        End Sub

        Public Function GetInvoiceSevenBasicInfo() As InvoiceSevenBasicInfo2 Implements IStyleInvoiceSeven2.GetInvoiceSevenBasicInfo
            Return basicInfo
        End Function

        Public Function GetInvoiceSevenInfoList() As IList Implements IStyleInvoiceSeven2.GetInvoiceSevenInfoList
            ' The read runs on a connection supplied by BusinessDataAccess.Read, and the DAO's
            ' result list is returned unchanged.
            Return BusinessDataAccess.Read(Function(con) InvoiceSevenDAOFactory.GetInvoiceSevenInfoDAO().FindInvoiceSevenBasicInfo2(con, basicInfo))
        End Function

        Public Sub SaveStyle(ByVal to1 As InvoiceSevenBasicInfo2) Implements IStyleInvoiceSeven2.SaveStyle
            Dim claimYear As ClaimYear = Nothing
            Dim dao As IInvoiceSevenInfoDAO = InvoiceSevenDAOFactory.GetInvoiceSevenInfoDAO()
            ' The first lambda gets a connection and runs Check. Its result reaches the second
            ' lambda, which runs on the transaction, only through the local claimYear, so the
            ' check must stay in the first step.
            BusinessDataAccess.Write(
                Sub(con) claimYear = InvoiceSevenClaimYear.Check(con, CODE, to1.GetServiceMonth(), to1.GetInvoiceYmmSeqNo()),
                Sub(tx)
                    ' The claim year is inserted before the invoice rows, in the same transaction
                    ' as them.
                    InvoiceSevenClaimYear.Insert(tx, claimYear)
                    dao.InsertBasicInfo(tx, to1)
                    dao.InsertDetailInfo(tx, to1)
                    ' Only the line with service number "99" gets a summary row. Every line,
                    ' including detail lines numbered from "1", still gets basic and detail
                    ' inserts.
                    If MAIN_SERVICE_NO.Equals(to1.GetServiceNo()) Then
                        dao.InsertSummaryInfo(tx, to1)
                    End If
                End Sub)
        End Sub

        Public Sub DeleteStyle() Implements IStyleInvoiceSeven2.DeleteStyle
            Dim lines As IList = Nothing
            Dim dao As IInvoiceSevenInfoDAO = InvoiceSevenDAOFactory.GetInvoiceSevenInfoDAO()
            BusinessDataAccess.Write(
                Sub(con) lines = dao.FindInvoiceSevenBasicInfo2(con, basicInfo),
                Sub(tx)
                    For Each line As InvoiceSevenBasicInfo2 In lines
                        ' Of the lines found by this invoice's key, only those with the same style
                        ' number have their detail rows deleted, each by its own key.
                        If line.GetStyleNo().Equals(basicInfo.GetStyleNo()) Then
                            dao.DeleteDetailInfoSeven(tx, line)
                        End If
                    Next
                    ' Summary and basic rows are deleted once, by this invoice's own key, after
                    ' all the detail deletions.
                    dao.DeleteSummaryInfoSeven(tx, basicInfo)
                    dao.DeleteBasicInfoSeven(tx, basicInfo)
                End Sub)
        End Sub

    End Class

End Namespace
