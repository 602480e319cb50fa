Imports Business.Benefit
Imports Business.Benefit.TO
Imports Business.Sender.TO

Namespace Business.Sender

    ''' <summary>
    ''' 一つの請求年度の送信対象（未送信の帳票）を取り扱うビジネスロジッククラスです。
    ''' </summary>
    Public Class SenderInfo

        '請求年度
        Private ReadOnly claimYear As ClaimYear

        ''' <summary>
        ''' Friend restricts construction to this assembly, where SenderFactory creates the
        ''' instances.
        ''' </summary>
        Friend Sub New(ByVal claimYear As ClaimYear)
            Me.claimYear = claimYear
        End Sub

        ''' <summary>
        ''' 請求年度の給付管理票の一覧を取得します。
        ''' </summary>
        ''' <returns>給付管理票（IStyleBenefit）のリスト</returns>
        Public Function GetBenefitStyles() As IList

            ' All benefit forms are loaded on one connection, so the DAO lookup and each LoadStyle
            ' call share it.
            Return BusinessDataAccess.Read(
                Function(con)
                    Dim styles As IList = New ArrayList()
                    For Each basic As BenefitBasicInfo In DAO.SenderDAOFactory.GetClaimYearsDAO().FindByUntransmissionBenefitBasicInfoList(con, Me.claimYear)
                        ' Each basic row gets its office number from the claim year before
                        ' loading, so every loaded form carries the claim year's office.
                        basic.setOffice(Me.claimYear.GetOfficeNo())
                        styles.Add(StyleBenefitFactory.LoadStyle(con, basic, True))
                    Next
                    Return styles
                End Function)

        End Function

        ''' <summary>
        ''' 請求年度の様式第七（様式番号12・24）の請求書の一覧を、利用者・様式番号毎に一件取得します。
        ''' </summary>
        ''' <returns>請求書（IStyleInvoiceSeven2）のリスト</returns>
        Public Function GetInvoiceSevenStyles() As IList

            ' This uses the overload that covers every service kind, so lines for both style
            ' numbers arrive together.
            Dim lines As IList = ClaimYearInfo.GetInstance().GetClaimYearInvoiceSevenInfoList2104(Me.claimYear)

            Dim styles As IList = New ArrayList()
            Dim keys As IList = New ArrayList()
            For Each line As InvoiceSevenBasicInfo2 In lines
                ' The key joins insured number, insurance number and style number. One person can
                ' therefore yield one entry for each style number.
                Dim key As String = line.GetInsuredNo() & "," & line.GetInsuranceNo() & "," & line.GetStyleNo()
                ' The first line for a key wins and later lines with the same key are skipped. For
                ' example, lines A "1,2,12", B "1,2,12" and C "1,2,24" yield two styles, built
                ' from A and C, in DAO order.
                If Not keys.Contains(key) Then
                    keys.Add(key)
                    styles.Add(StyleInvoiceSevenFactory.GetBasicInfoInvoiceSeven2(line))
                End If
            Next

            Return styles

        End Function

    End Class

End Namespace
