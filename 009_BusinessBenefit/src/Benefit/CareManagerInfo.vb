Imports Business.Ledger.MOffice
Imports Business.Ledger.MOffice.TO

Namespace Business.Benefit

    ''' <summary>
    ''' 介護支援専門員（事業所台帳の介護支援専門員）と委託先事業所を取得するビジネスロジッククラスです。
    ''' </summary>
    Public Class CareManagerInfo

        '介護支援専門員
        Private ReadOnly careManager As CareManager

        ''' <summary>
        ''' Private constructor, so instances come only from GetCereManager, wrapping a manager
        ''' found in the login office.
        ''' </summary>
        Private Sub New(ByVal careManager As CareManager)
            Me.careManager = careManager
        End Sub

        ''' <summary>
        ''' ログイン事業所の介護支援専門員の一覧を取得します。
        ''' </summary>
        ''' <returns>介護支援専門員（CareManager）のリスト</returns>
        Public Shared Function GetCareManagers() As IList
            ' Reads the login office from OfficeLedger on every call, with no caching here.
            ' GetCereManager scans this list.
            Return OfficeLedger.GetInstance().GetLoginOffice().GetCareManagers()
        End Function

        ''' <summary>
        ''' ログイン事業所の介護支援専門員のうち、番号が一致するものを取得します。
        ''' </summary>
        ''' <param name="chargeCareManagerNumber">介護支援専門員番号</param>
        ''' <returns>介護支援専門員情報（該当が無い場合Nothing）</returns>
        Public Shared Function GetCereManager(ByVal chargeCareManagerNumber As String) As CareManagerInfo
            ' A linear scan where the first manager whose number equals the argument wins. An
            ' empty list, or no match, gives Nothing.
            For Each careManager As CareManager In GetCareManagers()
                If careManager.GetCareManagerNo().Equals(chargeCareManagerNumber) Then
                    Return New CareManagerInfo(careManager)
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' 委託先事業所（ログイン事業所以外で介護支援専門員のいる事業所）の一覧を取得します。
        ''' </summary>
        ''' <returns>委託先事業所（Office）のリスト</returns>
        Public Shared Function GetConsignmentOffices() As IList
            ' The login office number is read once, before the loop, and compared against every
            ' office.
            Dim loginOfficeNo As String = OfficeLedger.GetInstance().GetLoginOffice().GetOfficeNo()
            Dim offices As IList = New ArrayList()
            For Each office As Office In OfficeLedger.GetInstance().GetOffices()
                ' Skips the login office by number, and skips any office with no care managers.
                ' For example, offices A (the login office), B (two managers) and C (none) give a
                ' result of [B].
                If Not office.GetOfficeNo().Equals(loginOfficeNo) AndAlso office.GetCareManagers().Count > 0 Then
                    offices.Add(office)
                End If
            Next
            Return offices
        End Function

        ''' <summary>
        ''' 委託先事業所の介護支援専門員の一覧を取得します。
        ''' </summary>
        ''' <param name="consignmentOfficeNo">委託先事業所番号</param>
        ''' <returns>介護支援専門員（CareManager）のリスト</returns>
        Public Shared Function GetConsignmentCereManagers(ByVal consignmentOfficeNo As String) As IList
            ' The number is passed straight to OfficeLedger.GetOffice. A number taken from
            ' GetConsignmentOffices always names an office that had at least one manager when that
            ' list was built.
            Return OfficeLedger.GetInstance().GetOffice(consignmentOfficeNo).GetCareManagers()
        End Function

    End Class

End Namespace
