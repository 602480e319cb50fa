' Looks up area-external payment limit units by service kind, care state and month, using an
' in-memory copy of the whole master held by a shared singleton. GetExternalServiceUnitage
' triggers the load and then scans the cached rows. The loader rethrows DAO and business
' exceptions as they are, and logs anything else before wrapping it in a BusinessException.
Imports Business.ControlMaster.DAO
Imports Business.ControlMaster.TO
Imports Util.Logger
Imports Util.Resource

''' <summary>
''' 域外利用支給限度基準額マスタを取り扱うビジネスロジッククラスです。
''' </summary>
Public Class ExternalServiceKindPayLimitMaster

    ''' <summary>
    ''' Starts as an empty ArrayList and is replaced by the DAO's list on the first load that
    ''' returns rows.
    ''' </summary>
    Private cachedExternalPayLimits As IList

    Private Shared singleton As New ExternalServiceKindPayLimitMaster

    ''' <summary>
    ''' クラスのインスタンスを生成します。
    ''' </summary>
    ''' <returns>クラスのインスタンス</returns>
    Public Shared Function GetInstance() As ExternalServiceKindPayLimitMaster
        Return ExternalServiceKindPayLimitMaster.singleton
    End Function

    Private Sub New()
        cachedExternalPayLimits = New ArrayList
    End Sub

    ''' <summary>
    ''' 域外利用支給限度基準額マスタ項目を取得します。
    ''' </summary>
    ''' <param name="serviceKindCode">サービス種類コード</param>
    ''' <param name="careStateCode">要介護状態等区分コード</param>
    ''' <param name="yyyymm">年月月</param>
    ''' <returns>域外利用支給限度基準額マスタ項目（存在しない場合、0）</returns>
    Public Function GetExternalServiceUnitage(ByVal serviceKindCode As String, _
                                              ByVal careStateCode As String, _
                                              ByVal yyyymm As String) _
                                           As Integer


        SetCachedExternalServiceKindPayLimits()

        ' Returns the first row, in DAO order, whose codes match exactly and whose start and end
        ' months enclose yyyymm, both ends inclusive. For equal-width year-month digit strings,
        ' string comparison follows calendar order. When no row matches, the result is 0.
        For Each srvKindCnt As ExternalServiceKindPayLimit In cachedExternalPayLimits

            If srvKindCnt.GetServiceKindCode.Equals(serviceKindCode) _
            AndAlso srvKindCnt.GetCareStateCode.Equals(careStateCode) _
            AndAlso srvKindCnt.GetStartMonth.CompareTo(yyyymm) <= 0 _
            AndAlso srvKindCnt.GetEndMonth.CompareTo(yyyymm) >= 0 Then
                Return srvKindCnt.GetLimitUnitage
            End If
        Next

        Return 0

    End Function

    Private Sub SetCachedExternalServiceKindPayLimits()
        ' Emptiness is the only sign of a load, so if the master returns no rows, every later
        ' lookup queries the database again.
        If cachedExternalPayLimits.Count > 0 Then
            Return
        End If

        Dim conn As IDbConnection = Global.DAO.ConnectionFactory.GetOpenConnection

        Try
            Dim masterDao As IExternalServiceKindPayLimitMasterDAO = _
                        ControlMasterDAOFactory.GetExternalServiceKindPayLimitMasterDAO
            cachedExternalPayLimits = masterDao.FindAllExternalServiceKindPayLimit(conn)

        Catch oraEx As Global.DAO.DAOException
            Throw oraEx

        Catch bsEx As BusinessException
            Throw bsEx

        Catch ex As Exception
            LogUtil.WriteLog(ex, Nothing)
            Throw New BusinessException(UIMessageResource.GetInstance.GetUIMessage("EKB001").GetMessage, ex)

        Finally
            If conn IsNot Nothing Then conn.Close()
        End Try

    End Sub
End Class
