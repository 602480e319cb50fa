' Answers unit price lookups by service kind, area type and service month from a cache that holds
' one month at a time. When a caller asks for a month other than the cached one,
' CreateServiceUnitPrices reloads every price row for that month. Callers that alternate months
' therefore cause a reload on each switch.
Imports Business.ControlMaster.TO
Imports Business.ControlMaster.DAO
Imports Util.Logger
Imports Util.Resource

''' <summary>
''' サービス単位数単価マスタを取り扱うビジネスロジッククラスです。
''' </summary>
Public Class ServiceUnitPriceMaster

    ''' <summary>
    ''' Keyed by service kind code followed by area type code, e.g. kind "11" and area "02" give
    ''' "1102". The values are new ServiceUnitPrice objects carrying only kind, area type and unit
    ''' price.
    ''' </summary>
    Private unitPriceMap As Hashtable

    Private serviceYmm As String

    Private Shared singleton As New ServiceUnitPriceMaster

    ''' <summary>
    ''' クラスのインスタンスを生成します。
    ''' </summary>
    ''' <returns>クラスのインスタンス</returns>
    Public Shared Function GetInstance() As ServiceUnitPriceMaster
        Return ServiceUnitPriceMaster.singleton
    End Function

    Private Sub New()
        unitPriceMap = New Hashtable
        serviceYmm = String.Empty
    End Sub

    ''' <summary>
    ''' serviceKindCode appears only in the log message; the query loads all kinds for the month.
    ''' </summary>
    Private Sub CreateServiceUnitPrices(ByVal serviceKindCode As String, ByVal serviceYmm As String)

        Dim conn As IDbConnection = Global.DAO.ConnectionFactory.GetOpenConnection

        Try
            Dim unitPrices As IList _
                    = ControlMasterDAOFactory.GetServiceUnitPriceMasterDAO.FindByServiceMonth( _
                            conn, serviceYmm)

            ' The map and month are cleared only after the query succeeds. The month is set again
            ' only after every row is added, so a failure partway leaves no month recorded and the
            ' next call reloads.
            unitPriceMap.Clear()
            Me.serviceYmm = String.Empty

            For Each up As ServiceUnitPrice In unitPrices
                Dim up2 As ServiceUnitPrice
                up2 = New ServiceUnitPrice _
                         (up.GetServiceKindCode, up.GetAreaType, up.GetUnitPrice)
                unitPriceMap.Add(up.GetServiceKindCode & up.GetAreaType, up2)

            Next

            Me.serviceYmm = serviceYmm

        Catch oraEx As Global.DAO.DAOException
            Throw oraEx
        Catch ex As Exception
            LogUtil.WriteLog(ex, "サービス種類コード:" & serviceKindCode & _
                                 ",サービス提供年月:" & serviceYmm)
            Throw New BusinessException(UIMessageResource.GetInstance.GetUIMessage("EKB001").GetMessage, ex)

        Finally
            If conn IsNot Nothing Then conn.Close()
        End Try
    End Sub

    Public Function GetUnitPrices(ByVal serviceKindCode As String, ByVal serviceYmm As String) As IList

        If Not Me.serviceYmm = serviceYmm Then

            Try
                CreateServiceUnitPrices(serviceKindCode, serviceYmm)

            Catch oraEx As Global.DAO.DAOException
                Throw oraEx
            End Try

        End If

        Dim sl As New SortedList
        For Each key As String In unitPriceMap.Keys
            ' Treats the first two characters of the key as the service kind, so kind codes are
            ' expected to be two characters long. With kind "11", key "1102" matches and is kept
            ' under area type "02".
            If key.Substring(0, 2) = serviceKindCode Then
                sl.Add(CType(unitPriceMap.Item(key), ServiceUnitPrice).GetAreaType, unitPriceMap.Item(key))
            End If
        Next

        ' Puts the matches in the order of the area types from CodeNameMaster. Area types with no
        ' price for this kind are left out.
        Dim ats As IList = CodeNameMaster.GetInstance.GetAreaTypes
        Dim ups As New ArrayList

        For idx As Integer = 0 To ats.Count - 1
            Dim atKey As String = CType(ats.Item(idx), CodeName).GetCode
            If sl.Contains(atKey) Then
                ups.Add(sl.Item(atKey))
            End If
        Next

        Return ups

    End Function

    ''' <summary>
    ''' サービス単位数単価バックボーン項目を取得します。
    ''' </summary>
    ''' <param name="serviceKindCode">サービス種類コード</param>
    ''' <param name="areaType">地域区分コード</param>
    ''' <param name="serviceYmm">サービス提供年月</param>
    ''' <returns>サービス単位数単価の単位数（存在しない場合、0）</returns>
    Public Function GetAreaUnitPrice(ByVal serviceKindCode As String, _
                                      ByVal areaType As String, _
                                      ByVal serviceYmm As String) _
                     As Integer

        If Not Me.serviceYmm = serviceYmm Then
            Try
                CreateServiceUnitPrices(serviceKindCode, serviceYmm)

            Catch oraEx As Global.DAO.DAOException
                Throw oraEx
            End Try
        End If

        Dim unitPrice As ServiceUnitPrice = CType(unitPriceMap.Item(serviceKindCode & areaType), _
                     ServiceUnitPrice)
        ' A missing kind and area combination yields Nothing from the Hashtable, and therefore 0.
        If unitPrice Is Nothing Then Return 0

        Return unitPrice.GetUnitPrice

    End Function
End Class
