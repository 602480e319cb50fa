Namespace Business.Ledger.MOffice.TO

    ''' <summary>
    ''' 事業所サービス（事業所が提供するサービス種類ごとの届出内容、適用期間つき）。
    ''' </summary>
    Public Class OfficeService

        ''' <summary>
        ''' Holds one office service entry as read from the office service table. The constructor
        ''' sets every field, and nothing changes it afterwards. The kind and period fields are
        ''' Friend so that Office.GetOfficeService can match them directly; the rest are read
        ''' through getters.
        ''' </summary>
        Friend serviceKindCode As String = ""       'サービス種類コード
        Friend startMonth As String = ""            '適用開始年月
        Friend endMonth As String = ""              '適用終了年月
        Private tokuteiJigyousyo As String = ""     '特定事業所加算
        Private areaType As String = ""             '地域区分
        Private areaStatus As String = ""           '中山間地域等区分（"2" 該当）
        Private scaleStatus As String = ""          '規模区分（"2" 小規模）
        ''' <summary>
        ''' OfficeLedgerDAO sets this to True only when the stored flag is "1", so any other value,
        ''' including an empty one, reads as not filed.
        ''' </summary>
        Private syogukaizen As Boolean = False      '処遇改善加算の届出

        ''' <summary>
        ''' Friend, so only code in this assembly, such as OfficeLedgerDAO.FindOffice, can create
        ''' entries.
        ''' </summary>
        Friend Sub New(ByVal serviceKindCode As String, ByVal startMonth As String, ByVal endMonth As String, ByVal tokuteiJigyousyo As String, _
                       ByVal areaType As String, ByVal areaStatus As String, ByVal scaleStatus As String, ByVal syogukaizen As Boolean)
            Me.serviceKindCode = serviceKindCode
            Me.startMonth = startMonth
            Me.endMonth = endMonth
            Me.tokuteiJigyousyo = tokuteiJigyousyo
            Me.areaType = areaType
            Me.areaStatus = areaStatus
            Me.scaleStatus = scaleStatus
            Me.syogukaizen = syogukaizen
        End Sub

        ''' <summary>特定事業所加算（届出区分）の取得</summary>
        Public Function GetTokuteiJigyousyo() As String
            Return tokuteiJigyousyo
        End Function

        ''' <summary>地域区分の取得</summary>
        Public Function GetAreaType() As String
            Return areaType
        End Function

        ''' <summary>中山間地域等区分の取得</summary>
        Public Function GetAreaStatus() As String
            Return areaStatus
        End Function

        ''' <summary>規模区分の取得</summary>
        Public Function GetScaleStatus() As String
            Return scaleStatus
        End Function

        ''' <summary>処遇改善加算を届け出ているか</summary>
        Public Function IsSyogukaizen() As Boolean
            Return syogukaizen
        End Function

    End Class

End Namespace
