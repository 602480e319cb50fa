Namespace Business.Ledger.MUser.TO

    ''' <summary>
    ''' 住所地特例（施設所在保険者と認定有効期間の年月）。
    ''' </summary>
    Public Class UserJusyochi
        Inherits Global.Business.Benefit.TO.UserJusyochiInfo

        Private ssHokensyaCD As String          '施設所在保険者番号（6桁）
        Private hokensyaName As String          '施設所在保険者名
        ''' <summary>
        ''' These are year-month (yyyymm) values from DB_TKYSTA_YMM and DB_TKYEND_YMM, unlike the
        ''' yyyymmdd periods of the other ledger records; LedgerDB.Overlaps accepts either form.
        ''' </summary>
        Private ninteiStart2Date As String      '開始年月 yyyymm
        Private ninteiEnd2Date As String        '終了年月 yyyymm

        ''' <summary>
        ''' Friend, so instances are created only inside this assembly; UserLedgerDAO.FindUser
        ''' builds them from T2RYS08 rows, and hokensyaName comes from a MAX subquery on T1HKN01,
        ''' which is "" when no insurer row matches.
        ''' </summary>
        Friend Sub New(ByVal jusyochiKbn As String, ByVal ssHokensyaCD As String, ByVal hokensyaName As String, ByVal ninteiStart2Date As String, ByVal ninteiEnd2Date As String)
            ' The division code goes to the base-class constructor; this class itself stores only
            ' the facility insurer, its name and the yyyymm period.
            MyBase.New(jusyochiKbn)
            Me.ssHokensyaCD = ssHokensyaCD
            Me.hokensyaName = hokensyaName
            Me.ninteiStart2Date = ninteiStart2Date
            Me.ninteiEnd2Date = ninteiEnd2Date
        End Sub

        ''' <summary>施設所在保険者番号の取得</summary>
        Public Function GetSSHokensyaCD() As String
            Return ssHokensyaCD
        End Function

        ''' <summary>施設所在保険者名の取得</summary>
        Public Function GetHokensyaName() As String
            Return hokensyaName
        End Function

        ''' <summary>開始年月の取得</summary>
        Public Function GetNinteiStart2Date() As String
            Return ninteiStart2Date
        End Function

        ''' <summary>終了年月の取得</summary>
        Public Function GetNinteiEnd2Date() As String
            Return ninteiEnd2Date
        End Function

    End Class

End Namespace
