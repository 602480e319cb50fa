' Gives the benefit statement screens their operations by forwarding to business singletons and
' factories, and keeps no state of its own. Creating, deleting and the claim-number query all
' first ask ClaimYearInfo.GetPossibleRegisterClaimNo for a claim year. That lookup uses the
' identification code "8121", the given service month and the login office from OfficeLedger. The
' invoice year-month sequence number of that claim year is what ties a style to its claim. Saving
' and deleting are done by the style object itself, and list queries go through a
' BenefitCreationInfoList made fresh for each call.
Namespace Controller.Benefit
Public Class BenefitController

    ''' <summary>
    ''' パラメータで指定された年月のサービス年月の中から、登録可能な申請回数(請求も可)を返します。
    ''' </summary>
    ''' <returns>
    ''' 引数のサービス年月にて、標準負担額減額認定に紐づくサービス年月があればそれを返します。
    ''' なければ、登録可能な申請回数を返します。
    ''' 
    ''' </returns>
    Public Function GetPossibleRegisterClaimNo(ByVal serviceMonth As String, ByVal styleNo As String) As Business.Sender.TO.ClaimYear

        Dim ledger As Business.Ledger.MOffice.OfficeLedger = Business.Ledger.MOffice.OfficeLedger.GetInstance()

        Dim claimYearInfo As Business.Sender.ClaimYearInfo = Business.Sender.ClaimYearInfo.GetInstance()
        ' The code "8121" is fixed here, so only claim years of that identification code are
        ' considered. The login office is read from OfficeLedger on every call rather than passed
        ' in by the caller.
        Return claimYearInfo.GetPossibleRegisterClaimNo("8121", serviceMonth, ledger.GetLoginOffice())

    End Function

    ''' <summary>
    ''' 様式第一号介護給付費等明細書を作成するためのデータベース保存用のBasicInfoBenefitを作成します。
    ''' </summary>
    Public Function CreateStyleBenefit(ByVal serviceMonth As String _
                                     , ByVal styleNo As String _
                                     , ByVal user As Business.Ledger.MUser.TO.User) As Business.Benefit.IStyleBenefit

        Dim ledger As Business.Ledger.MOffice.OfficeLedger = Business.Ledger.MOffice.OfficeLedger.GetInstance()

        Dim claimYearInfo As Business.Sender.ClaimYearInfo = Business.Sender.ClaimYearInfo.GetInstance()
        ' The claim year is resolved first because the factory needs its invoice year-month
        ' sequence number. The lookup is the same one GetPossibleRegisterClaimNo makes, so both
        ' agree on the claim year for a month.
        Dim claimYear As Business.Sender.TO.ClaimYear = claimYearInfo.GetPossibleRegisterClaimNo("8121", serviceMonth, ledger.GetLoginOffice())

        Return Business.Benefit.StyleBenefitFactory.GetBasicInfoBenefit(serviceMonth, claimYear.GetInvoiceYmmSeqNo(), styleNo, user)

    End Function

    ''' <summary>
    ''' 様式第一号介護給付費等明細書を作成するためのデータベース保存用のBasicInfoBenefitを作成します。
    ''' </summary>
    Public Function CreateStyleBenefit(ByVal serviceMonth As String _
                                     , ByVal styleNo As String _
                                     , ByVal user As Business.Ledger.MUser.TO.User _
                                     , ByVal copySource As Business.Benefit.TO.BenefitCreationInfo) As Business.Benefit.IStyleBenefit

        Dim ledger As Business.Ledger.MOffice.OfficeLedger = Business.Ledger.MOffice.OfficeLedger.GetInstance()

        Dim claimYearInfo As Business.Sender.ClaimYearInfo = Business.Sender.ClaimYearInfo.GetInstance()
        Dim claimYear As Business.Sender.TO.ClaimYear = claimYearInfo.GetPossibleRegisterClaimNo("8121", serviceMonth, ledger.GetLoginOffice())

        ' Uses the same lookup as the other overload. copySource is also handed to the factory,
        ' which is where any taking over of an existing creation happens.
        Return Business.Benefit.StyleBenefitFactory.GetBasicInfoBenefit(serviceMonth, claimYear.GetInvoiceYmmSeqNo(), styleNo, user, copySource)

    End Function

    Public Sub SaveStyleBenefit(ByVal style As Business.Benefit.IStyleBenefit)

        ' Persistence is left entirely to the style object; the controller wraps nothing around
        ' the save.
        style.SaveStyle()

    End Sub

    ''' <summary>
    '''様式第一号計画費等明細書を開きます
    ''' </summary>
    ''' <param name="info">作成済みサービス年月情報</param>
    ''' <returns>様式第一号計画費等明細書</returns>
    Public Function OpenStyleBenefit(ByVal info As Business.Benefit.TO.BenefitCreationInfo, ByVal user As Business.Ledger.MUser.TO.User) As Business.Benefit.IStyleBenefit

        Return Business.Benefit.StyleBenefitFactory.OpenBasicInfoBenefit(info, user)

    End Function

    ''' <summary>
    '''様式第一号計画費等明細書を開きます
    ''' </summary>
    ''' <returns>様式第一号の給付費等明細書</returns>
    Public Function ReferenceStyleBenefit(ByVal info As Business.Benefit.TO.BenefitCreationInfo, ByVal user As Business.Ledger.MUser.TO.User) As Business.Benefit.IStyleBenefit

        ' Takes the same inputs as OpenStyleBenefit but goes to ReferenceBasicInfoBenefit. How the
        ' two results differ is decided inside the factory.
        Return Business.Benefit.StyleBenefitFactory.ReferenceBasicInfoBenefit(info, user)

    End Function

    Public Sub DeleteStyleBenefit(ByVal serviceMonth As String _
                                , ByVal styleNo As String _
                                , ByVal user As Business.Ledger.MUser.TO.User)

        Dim ledger As Business.Ledger.MOffice.OfficeLedger = Business.Ledger.MOffice.OfficeLedger.GetInstance()
        Dim claimYearInfo As Business.Sender.ClaimYearInfo = Business.Sender.ClaimYearInfo.GetInstance()

        Dim claimYear As Business.Sender.TO.ClaimYear = claimYearInfo.GetPossibleRegisterClaimNo("8121", serviceMonth, ledger.GetLoginOffice())

        ' The deletion key combines the month, the fixed values "999999" and "0", the sequence
        ' number from the same claim-year lookup the create methods use, and the style number.
        Dim creationInfo As New Business.Benefit.TO.BenefitCreationInfo(serviceMonth _
                                                                      , "999999" _
                                                                      , claimYear.GetInvoiceYmmSeqNo() _
                                                                       , styleNo _
                                                                       , "0")

        ' This overload takes only the style number. The style object serves to run DeleteStyle,
        ' and the key and user are supplied in that call.
        Dim style As Business.Benefit.StyleBenefit = Business.Benefit.StyleBenefitFactory.GetBasicInfoBenefit(styleNo)

        style.DeleteStyle(creationInfo, user)

    End Sub

    Public Function GetCreationUserList(ByVal serviceMonth As String, ByVal sortType As Integer) As IList

        Dim list As New Business.Benefit.BenefitCreationInfoList()
        ' A new list object is made per call, so nothing is cached in the controller between
        ' queries.
        Return list.GetCreationUserList(serviceMonth, sortType)

    End Function

    Public Function GetCreationInfoListBenefit(ByVal user As Business.Ledger.MUser.TO.User _
                                             , ByVal styleNo As String _
                                             , ByVal serviceMonth As String) As IList

        Dim list As New Business.Benefit.BenefitCreationInfoList()
        Return list.GetCreationInfoList(user, styleNo, serviceMonth)

    End Function

    Public Function GetUntransmissionCreationInfoBenefit(ByVal user As Business.Ledger.MUser.TO.User _
                                                       , ByVal styleNo As String _
                                                       , ByVal serviceMonth As String) As Business.Benefit.TO.BenefitCreationInfo

        Dim list As New Business.Benefit.BenefitCreationInfoList()
        Return list.GetUntransmissionCreationInfo(user, styleNo, serviceMonth)

    End Function

    ''' <summary>
    ''' 給付費等の、作成された年月情報の不要なサービス年月情報を削除する。
    ''' </summary>
    Public Sub DeleteUnnecessaryClaimYears()

        Dim claimYearInfo As Business.Sender.ClaimYearInfo = Business.Sender.ClaimYearInfo.GetInstance()

        Dim offt As Business.Ledger.MOffice.TO.Office = Business.Ledger.MOffice.OfficeLedger.GetInstance().GetLoginOffice()

        ' The cleanup is scoped to the login office. Unlike the invoice controllers' cleanup, no
        ' identification code or list of deleted entries is passed.
        claimYearInfo.DeleteUnnecessaryClaimYearsBenefit(offt)

    End Sub

    ''' <summary>
    ''' 様式第一号給付費等明細書の未作成リストを取得する
    ''' </summary>
    ''' <param name="serviceMonth">サービス年月</param>
    ''' <returns>未作成リスト</returns>
    Public Function GetBenefitUntransmissionStyles(ByVal serviceMonth As String) As IList

        Dim claimYearInfo As Business.Sender.ClaimYearInfo = Business.Sender.ClaimYearInfo.GetInstance()

        Dim claimYearList As IList = claimYearInfo.GetUntransmissions(Business.Ledger.MOffice.OfficeLedger.GetInstance().GetLoginOffice(), "8121")

        Dim styles As IList = Nothing
        Dim claimYear As Business.Sender.TO.ClaimYear

        ' Only the first unsent claim year whose service month equals serviceMonth is used. If
        ' none matches, the method returns Nothing rather than an empty list, so callers must
        ' check for Nothing.
        For Each claimYear In claimYearList

            If claimYear.GetServiceMonth().Equals(serviceMonth) Then
                Dim senderInfo As Business.Sender.SenderInfo = Business.Sender.SenderFactory.GetSenderBenefitInfo(claimYear)
                styles = senderInfo.GetBenefitStyles()
                Exit For
            End If

        Next

        Return styles

    End Function

    Public Function GetClaimYearInfoList(ByVal officeNo As String, ByVal identificationNo As String, ByVal systemYmm As String) As Integer

        Dim claimYearInfo As Business.Sender.ClaimYearInfo = Business.Sender.ClaimYearInfo.GetInstance()
        ' The fourth argument is always an empty string here, and the Integer result is passed
        ' back unchanged.
        Return claimYearInfo.GetClaimYearInfoList(officeNo, identificationNo, systemYmm, "")

    End Function

End Class
End Namespace
