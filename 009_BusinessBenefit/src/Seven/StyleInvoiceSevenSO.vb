Imports Business.Benefit.TO
Imports Business.Invoice.TO
Imports Business.Ledger.MUser.TO
Imports Business.Sender.TO

Namespace Business.Benefit

    ''' <summary>
    ''' 請求書（様式第七の三：総合事業 介護予防ケアマネジメント、交換情報識別番号7113）１利用者分です。
    ''' 基本情報は T3KHN01、明細情報は T3MEI01（明細順番号1から）、集計情報は T3SYU01 に保存します。
    ''' </summary>
    Public Class StyleInvoiceSevenSO
        Implements IStyleInvoiceSevenSO

        ''' <summary>交換情報識別番号（様式第七の三）</summary>
        Private Const CODE As String = "7113"

        ''' <summary>施設所在保険者番号の無い明細の利用者住所地</summary>
        Private Const NO_ADDRESS As String = "000000"

        ''' <summary>
        ''' This is set by the Friend constructor or by SetBasicInfo. The parameterless constructor
        ''' leaves it Nothing, and only DeleteStyle works in that state, because it takes its key as
        ''' arguments.
        ''' </summary>
        Private basicInfo As StyleInvoiceSevenSOBasicInfo
        ''' <summary>
        ''' Details are kept in insertion order. Position plus one becomes the detail sequence
        ''' number on save, and the first element supplies the unit price and service kind code for
        ''' the summary.
        ''' </summary>
        Private detailInfoList As IList = New ArrayList()
        ''' <summary>
        ''' This stays Nothing until UpdateNewSOTotal is called. Once set, its first element is
        ''' saved in preference to a summary computed from the details.
        ''' </summary>
        Private totalInfoList As IList = Nothing

        ''' <summary>
        ''' コンストラクタ（削除用）
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <param name="basicInfo">基本情報</param>
        Friend Sub New(ByVal basicInfo As StyleInvoiceSevenSOBasicInfo)
            Me.basicInfo = basicInfo
        End Sub

        Public Function GetBasicInfo() As StyleInvoiceSevenSOBasicInfo Implements IStyleInvoiceSevenSO.GetBasicInfo
            Return Me.basicInfo
        End Function

        Public Sub SetBasicInfo(ByVal basicInfo As BasicInfo) Implements IStyleInvoiceSevenSO.SetBasicInfo
            ' CType to the derived type throws InvalidCastException for any other BasicInfo
            ' subtype. Nothing is stored as Nothing.
            Me.basicInfo = CType(basicInfo, StyleInvoiceSevenSOBasicInfo)
        End Sub

        Public Sub AddDetailInfo(ByVal detailInfo As DetailInfo) Implements IStyleInvoiceSevenSO.AddDetailInfo
            Me.detailInfoList.Add(detailInfo)
        End Sub

        Public Function GetDetailInfoList() As IList Implements IStyleInvoiceSevenSO.GetDetailInfoList
            ' False selects details without a residence insurer, meaning the address is empty or
            ' "000000".
            Return SelectDetails(False)
        End Function

        ''' <summary>
        ''' 住所地特例対象者（施設所在保険者番号の有る明細）の明細情報の一覧を取得します。
        ''' </summary>
        Public Function GetResidenceDetailInfoList() As IList
            Return SelectDetails(True)
        End Function

        ''' <summary>
        ''' 明細情報から集計情報を作成します。単位数単価は明細の単位数単価（×100）、公費は第１公費です。
        ''' </summary>
        ''' <returns>集計情報の一覧（明細が無い場合は空）</returns>
        Public Function CreateTotalInfo() As IList Implements IStyleInvoiceSevenSO.CreateTotalInfo
            Dim list As IList = New ArrayList()
            ' With no details there is nothing to total, and SaveStyle then writes no summary row.
            If Me.detailInfoList.Count = 0 Then Return list

            ' The first detail's unit price is applied to all units. It is held ×100, which is why
            ' the amounts below divide by 100.
            Dim unitPrice As Integer = CType(Me.detailInfoList(0), DetailInfo).GetUnitPrice()
            Dim totalUnitage As Long = 0
            Dim publicUnitage As Long = 0
            For Each detail As DetailInfo In Me.detailInfoList
                totalUnitage += detail.GetServiceUnitage()
                publicUnitage += detail.GetPublicExpenseServiceUnitage(1)
            Next

            Dim totalInfo As New TotalInfo()
            totalInfo.SetUnitPrice(unitPrice)
            totalInfo.SetTotalUnitage(totalUnitage)
            totalInfo.SetPublicExpenseUnitPrice(publicUnitage, 1)
            ' Integer division truncates. For example, 1000 public units at a unit price of 1000
            ' (×100) give 1000*1000\100 = 10000.
            totalInfo.SetPublicExpenseTotalAmount(publicUnitage * unitPrice \ 100, 1)
            ' The benefit rate is a percentage, so dividing by 10000 removes both the ×100 price
            ' and the percent. In the same example, rate 100 claims 10000 and rate 90 claims 9000.
            totalInfo.SetPublicExpenseAmountClaimed(publicUnitage * unitPrice * Me.basicInfo.GetBenefitRate(1) \ 10000, 1)
            ' This is the public rate minus the insurance rate. Invoices loaded by the factory set
            ' the insurance rate to 0, so for them this equals the public rate.
            totalInfo.SetPublicExpenseLimitBenefitRate(CShort(Me.basicInfo.GetBenefitRate(1) - Me.basicInfo.GetInsureBenefitRate()), 1)
            totalInfo.SetPublicExpenseUserWeightedAmount(Me.basicInfo.GetOwnBurdenAmount(1), 1)
            ' Insurance claims the whole amount less the public part. For example, 3000 units at
            ' 1000 give 30000, and less 10000 this leaves 20000.
            totalInfo.SetInsuranceAmountClaimed(totalUnitage * unitPrice \ 100 - totalInfo.GetPublicExpenseTotalAmount(1))
            list.Add(totalInfo)
            Return list
        End Function

        Public Sub UpdateNewSOTotal(ByVal totalInfo As TotalInfo, ByVal totalInfoList As IList) Implements IStyleInvoiceSevenSO.UpdateNewSOTotal
            ' Only index 0 is added or replaced. The caller's list itself is then kept by
            ' reference, so later changes to it change what SaveStyle writes.
            If totalInfoList.Count = 0 Then
                totalInfoList.Add(totalInfo)
            Else
                totalInfoList(0) = totalInfo
            End If
            Me.totalInfoList = totalInfoList
        End Sub

        Public Function GetUserPublicExpenseList() As IList Implements IStyleInvoiceSevenSO.GetUserPublicExpenseList
            Return Me.basicInfo.GetUser().GetUserPublicExpenses(Me.basicInfo.GetServiceYmm())
        End Function

        ''' <summary>
        ''' 請求書を保存します。未送信の請求年度（7113）が無ければ登録し、基本・明細・集計を置き換えます。
        ''' 全て１トランザクションで行います。保存できない場合（請求年度に登録できない場合を含む）は
        ''' メッセージが WKB024 で始まる業務例外とします。
        ''' </summary>
        Public Sub SaveStyle() Implements IStyleInvoiceSevenSO.SaveStyle
            Dim totalInfo As TotalInfo = Nothing
            ' A summary set through UpdateNewSOTotal wins, and otherwise one is computed from the
            ' details. With neither, totalInfo stays Nothing and no summary row is written. This
            ' happens before the transaction starts.
            If Me.totalInfoList IsNot Nothing AndAlso Me.totalInfoList.Count > 0 Then
                totalInfo = CType(Me.totalInfoList(0), TotalInfo)
            ElseIf Me.detailInfoList.Count > 0 Then
                totalInfo = CType(CreateTotalInfo()(0), TotalInfo)
            End If

            Dim claimYear As ClaimYear = Nothing
            Dim dao As StyleInvoiceSevenSODAO = StyleInvoiceSevenSODAO.GetInstance()
            Try
                BusinessDataAccess.Write(
                    Sub(con) claimYear = InvoiceSevenClaimYear.Check(con, CODE, Me.basicInfo.GetServiceYmm(), Me.basicInfo.GetInvoiceYmmSeqNo()),
                    Sub(tx)
                        InvoiceSevenClaimYear.Insert(tx, claimYear)
                        ' Existing summary, detail and basic rows with the same key are deleted
                        ' first, so saving again replaces them instead of adding duplicates.
                        dao.DeleteStyle(tx, Me.basicInfo.GetServiceYmm(), Me.basicInfo.GetInvoiceYmmSeqNo(), Me.basicInfo.GetStyleNo(), Me.basicInfo.GetUser())
                        dao.InsertBasicInfo(tx, Me.basicInfo)
                        For i As Integer = 0 To Me.detailInfoList.Count - 1
                            ' Detail sequence numbers start at 1 and follow list order.
                            dao.InsertDetailInfo(tx, Me.basicInfo, i + 1, CType(Me.detailInfoList(i), DetailInfo))
                        Next
                        If totalInfo IsNot Nothing Then
                            ' The summary row carries the service kind code of the first detail.
                            dao.InsertTotalInfo(tx, Me.basicInfo, CType(Me.detailInfoList(0), DetailInfo).GetServiceKindCode(), totalInfo)
                        End If
                    End Sub)
            Catch ex As Global.Business.BusinessException
                Throw InvoiceSevenClaimYear.SaveFailed(ex)
            End Try
        End Sub

        ''' <summary>
        ''' 作成結果（サービス提供年月・請求年月連番・様式番号）と利用者で特定される請求書の
        ''' 集計・明細・基本を１トランザクションで削除します。
        ''' </summary>
        Public Sub DeleteStyle(ByVal info As InvoiceSevenSOResult, ByVal user As User) Implements IStyleInvoiceSevenSO.DeleteStyle
            ' No read step is needed, so Nothing is passed in its place. The DAO deletes the
            ' summary, detail and basic rows in that order inside the transaction.
            BusinessDataAccess.Write(
                Nothing,
                Sub(tx) StyleInvoiceSevenSODAO.GetInstance().DeleteStyle(tx, info.GetServiceMonth(), info.GetInvoiceYmmSeqNo(), info.GetStyleNo(), user))
        End Sub

        ''' <summary>
        ''' 施設所在保険者番号（利用者住所地）の有無で明細情報を選びます。
        ''' </summary>
        Private Function SelectDetails(ByVal residence As Boolean) As IList
            Dim list As IList = New ArrayList()
            For Each detail As DetailInfo In Me.detailInfoList
                Dim address As String = detail.GetUserAddress()
                ' A detail is kept when "has no address" differs from residence. For example,
                ' address "123456" with residence True gives False <> True, so it is kept.
                ' "000000" with residence False gives True <> False, so it is kept too.
                If (String.IsNullOrEmpty(address) OrElse NO_ADDRESS.Equals(address)) <> residence Then
                    list.Add(detail)
                End If
            Next
            Return list
        End Function

    End Class

End Namespace
