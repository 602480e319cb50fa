Namespace Business.Ledger.MOffice.TO

    ''' <summary>
    ''' 事業所。提供サービス（期間つき）と所属する介護支援専門員を持つ。
    ''' </summary>
    Public Class Office

        ''' <summary>
        ''' Represents one office as loaded by OfficeLedgerDAO, which fills officeServices and
        ''' careManagers in place after construction. Service lookups scan the loaded list, while
        ''' style lookups query the database again on every call through
        ''' OfficeLedgerDAO.FindAvailableStyles.
        ''' </summary>
        Private officeNo As String = ""
        Private officeName As String = ""
        Private businessOfficeType As String = ""   '事業所種別（居宅サービス計画作成区分）
        Friend officeServices As IList = New ArrayList
        Friend careManagers As IList = New ArrayList

        Friend Sub New(ByVal officeNo As String, ByVal officeName As String, ByVal businessOfficeType As String)
            Me.officeNo = officeNo
            Me.officeName = officeName
            Me.businessOfficeType = businessOfficeType
        End Sub

        ''' <summary>事業所番号の取得</summary>
        Public Function GetOfficeNo() As String
            Return officeNo
        End Function

        ''' <summary>事業所名の取得</summary>
        Public Function GetOfficeName() As String
            Return officeName
        End Function

        ''' <summary>事業所種別の取得</summary>
        Public Function GetBusinessOfficeType() As String
            Return businessOfficeType
        End Function

        ''' <summary>事業所種別のセット（この事業所オブジェクトだけを変える）</summary>
        Public Sub SetBusinessOfficeType(ByVal businessOfficeType As String)
            Me.businessOfficeType = businessOfficeType
        End Sub

        ''' <summary>
        ''' サービス種類の事業所サービスのうち、提供年月（yyyymm、日付でも先頭6桁）に有効なものを返す。無ければ Nothing。
        ''' </summary>
        Public Function GetOfficeService(ByVal serviceKindCode As String, ByVal serviceMonth As String) As OfficeService
            ' Scans in list order and returns the first entry whose kind matches and whose period
            ' LedgerDB.Overlaps accepts for serviceMonth. A kind with no valid period gives
            ' Nothing.
            For Each os As OfficeService In officeServices
                If os.serviceKindCode.Equals(serviceKindCode) AndAlso LedgerDB.Overlaps(os.startMonth, os.endMonth, serviceMonth) Then
                    Return os
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>所属する介護支援専門員（CareManager）のリスト</summary>
        Public Function GetCareManagers() As IList
            ' Returns the list itself, not a copy, so adding to it changes the cached office and
            ' every copy made from it.
            Return careManagers
        End Function

        ''' <summary>
        ''' 提供年月に事業所のサービスから作成できる給付管理票（識別番号 8121）の様式番号リスト。
        ''' </summary>
        Public Function GetAvailableBenefitStyleInfo(ByVal yyyymm As String) As IList
            ' Not cached: each call runs the style query again with this office's number.
            Return OfficeLedgerDAO.FindAvailableStyles(officeNo, "8121", yyyymm)
        End Function

        ''' <summary>
        ''' 提供年月に事業所のサービスから作成できる様式第七・第七の二（識別番号 7111）の様式番号リスト。
        ''' </summary>
        Public Function GetAvailableInvoicesSevenStyleInfo(ByVal yyyymm As String) As IList
            Return OfficeLedgerDAO.FindAvailableStyles(officeNo, "7111", yyyymm)
        End Function

        ''' <summary>同じ内容の別オブジェクト（サービス・介護支援専門員のリストは共有）</summary>
        Friend Function Copy() As Office
            ' MemberwiseClone copies the three strings and the two list references. The copy can
            ' change its own businessOfficeType independently, while the contents of the lists
            ' stay shared.
            Return CType(Me.MemberwiseClone(), Office)
        End Function

    End Class

End Namespace
