Namespace Business.Ledger.MUser.TO

    ''' <summary>
    ''' 利用者の公費（有効期間 yyyymmdd つき）。
    ''' </summary>
    Public Class UserPublicExpense

        ''' <summary>
        ''' The PublicExpense object is held by reference, and GetPublicExpense hands out that same
        ''' reference.
        ''' </summary>
        Private publicExpense As Global.Business.Master.TO.PublicExpense
        Private defrayerNo As String
        Private beneficiaryNo As String
        ''' <summary>
        ''' benefitRate and ownBurdenAmount arrive through DBUtil.ToInt from DB_KYF_PER and
        ''' DB_HNFTN_GAK; the integers are kept as read, with no range check.
        ''' </summary>
        Private benefitRate As Integer
        Private ownBurdenAmount As Integer
        ''' <summary>
        ''' These Friend fields have no getters, so only code in this assembly can read the yyyymmdd
        ''' validity period; it has the form LedgerDB.Overlaps expects, where an empty end means no
        ''' end date.
        ''' </summary>
        Friend startDate As String
        Friend endDate As String

        ''' <summary>
        ''' FindUser builds one of these for each T2RYS06 row, wrapping the DB_HBT_BAN code in a new
        ''' PublicExpense, and adds them in start-date order.
        ''' </summary>
        Friend Sub New(ByVal publicExpense As Global.Business.Master.TO.PublicExpense, ByVal defrayerNo As String, ByVal beneficiaryNo As String, _
                       ByVal benefitRate As Integer, ByVal ownBurdenAmount As Integer, ByVal startDate As String, ByVal endDate As String)
            Me.publicExpense = publicExpense
            Me.defrayerNo = defrayerNo
            Me.beneficiaryNo = beneficiaryNo
            Me.benefitRate = benefitRate
            Me.ownBurdenAmount = ownBurdenAmount
            Me.startDate = startDate
            Me.endDate = endDate
        End Sub

        ''' <summary>公費（法別番号）の取得</summary>
        Public Function GetPublicExpense() As Global.Business.Master.TO.PublicExpense
            Return publicExpense
        End Function

        ''' <summary>負担者番号の取得</summary>
        Public Function GetDefrayerNo() As String
            Return defrayerNo
        End Function

        ''' <summary>受給者番号の取得</summary>
        Public Function GetBeneficiaryNo() As String
            Return beneficiaryNo
        End Function

        ''' <summary>給付率の取得</summary>
        Public Function GetBenefitRate() As Integer
            Return benefitRate
        End Function

        ''' <summary>本人負担額の取得</summary>
        Public Function GetOwnBurdenAmount() As Integer
            Return ownBurdenAmount
        End Function

    End Class

End Namespace
