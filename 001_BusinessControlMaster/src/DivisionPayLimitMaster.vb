' Serves payment limit master rows through a shared singleton. The recent rows are cached in a map
' under the fixed key "recent", while the start-month list is read from the database on every
' call. Both lookups open a connection and pass DAO exceptions through unchanged. They log any
' other failure, wrap it in a BusinessException, and close the connection in Finally.
Imports Business.ControlMaster.TO
Imports Business.ControlMaster.DAO
Imports Util.Logger
Imports Util.Resource

''' <summary>
''' 支給限度基準額マスタを取り扱うビジネスロジッククラスです。
''' </summary>
Public Class DivisionPayLimitMaster

    ''' <summary>
    ''' Holds only the "recent" entry. The entry is added only after a successful query, so a failed
    ''' load is retried on the next call.
    ''' </summary>
    Private divisionPayLimitMap As Hashtable

    Private Shared singleton As New DivisionPayLimitMaster

    ''' <summary>
    ''' クラスのインスタンスを生成します。
    ''' </summary>
    ''' <returns>クラスのインスタンス</returns>
    Public Shared Function GetInstance() As DivisionPayLimitMaster
        Return DivisionPayLimitMaster.singleton
    End Function

    Private Sub New()
        divisionPayLimitMap = New Hashtable
    End Sub

    ''' <summary>
    ''' '99999999'（その後）の支給限度基準額マスタ項目を取得します。
    ''' </summary>
    ''' <returns>支給限度基準額マスタ項目</returns>
    Public Function GetRecentDivisionPayLimits() As IList

        ' The lock makes the check and the Add one step, so concurrent first callers run one query
        ' and Add never meets a duplicate key.
        SyncLock divisionPayLimitMap
        If Not divisionPayLimitMap.ContainsKey("recent") Then

            Dim conn As IDbConnection = Global.DAO.ConnectionFactory.GetOpenConnection

            Try
                Dim divisionPayLimits As IList = ControlMasterDAOFactory.GetDivisionPayLimitMasterDAO.FindRecentDivisionPayLimit(conn)

                divisionPayLimitMap.Add("recent", divisionPayLimits)

            Catch oraEx As Global.DAO.DAOException
                Throw oraEx

            Catch ex As Exception
                LogUtil.WriteLog(ex, Nothing)
                Throw New BusinessException(UIMessageResource.GetInstance.GetUIMessage("EKB001").GetMessage, ex)

            Finally
                If conn IsNot Nothing Then conn.Close()
            End Try
        End If
        End SyncLock

        ' Read outside the lock. Once added, the entry is never removed or replaced, so every
        ' later call returns the same list instance.
        Return CType(divisionPayLimitMap.Item("recent"), IList)

    End Function

    ''' <summary>
    ''' その後に定義されている適用開始年月一覧を取得します。
    ''' </summary>
    ''' <returns>適用開始年月一覧</returns>
    Public Function GetRecentStartMonth() As IList

        ' No caching here: each call opens its own connection and queries again.
        Dim conn As IDbConnection = Global.DAO.ConnectionFactory.GetOpenConnection

        Try
            '該当マスタの取得
            Return ControlMasterDAOFactory.GetDivisionPayLimitMasterDAO.FindRecentStartMonth(conn)

        Catch oraEx As Global.DAO.DAOException
            Throw oraEx

        Catch ex As Exception
            LogUtil.WriteLog(ex, Nothing)
            Throw New BusinessException(UIMessageResource.GetInstance.GetUIMessage("EKB001").GetMessage, ex)

        Finally
            If conn IsNot Nothing Then conn.Close()

        End Try
    End Function

End Class
