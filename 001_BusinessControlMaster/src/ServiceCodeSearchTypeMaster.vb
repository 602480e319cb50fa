' Supplies the choice lists for service code searches. Office types depend on service kind, while
' allocation types and night work bases depend on service kind and office type, each for a given
' start date. Every list is read once per key through the same DAO query with different type
' codes, converted from generic code-name rows into its own typed objects, and cached for the life
' of the singleton. DAO exceptions pass through; other failures are logged with the input values
' and wrapped in a BusinessException.
Imports Business.ControlMaster.DAO
Imports Business.ControlMaster.TO
Imports Util.Logger
Imports Util.Resource

''' <summary>
''' サービスコード検索要素を取り扱うビジネスロジッククラスです。
''' </summary>
Public Class ServiceCodeSearchTypeMaster

    ''' <summary>
    ''' One of three independent caches, one per list kind, each keyed by its concatenated
    ''' arguments. An entry is added only after its query and conversion succeed, so a failed load
    ''' is retried on the next call.
    ''' </summary>
    Private officeTypesMap As Hashtable

    Private allocationTypesMap As Hashtable

    Private nightWorkBasesMap As Hashtable

    Private Shared singleton As New ServiceCodeSearchTypeMaster

    ''' <summary>
    ''' クラスのインスタンスを生成します。
    ''' </summary>
    ''' <returns>クラスのインスタンス</returns>
    Public Shared Function GetInstance() As ServiceCodeSearchTypeMaster
        Return ServiceCodeSearchTypeMaster.singleton
    End Function

    Private Sub New()
        officeTypesMap = New Hashtable
        allocationTypesMap = New Hashtable
        nightWorkBasesMap = New Hashtable
    End Sub

    ''' <summary>
    ''' 事業所・施設等区分バックボーン一覧を取得します。
    ''' </summary>
    ''' <param name="serviceKindCode">サービス種類コード</param>
    ''' <returns>事業所・施設等区分バックボーン一覧</returns>
    Public Function GetOfficeTypes(ByVal serviceKindCode As String, _
                     ByVal startDate As String) As IList

        ' The key is the service kind code followed by the start date with no separator, e.g. "A1"
        ' and "B2" give "A1B2".
        Dim key As String = serviceKindCode & startDate

        If Not officeTypesMap.Contains(key) Then
            Dim conn As IDbConnection = Global.DAO.ConnectionFactory.GetOpenConnection

            Try
                ' Office types use the service kind code alone as the search value. The two later
                ' lookups pass the service kind code joined to the office type code.
                Dim officeTypes As IList = _
                            ControlMasterDAOFactory.GetServiceCodeSearchTypeMasterDAO.FindByType( _
                                conn, "C006", "C001", serviceKindCode, startDate)
                ' Presized to the row count. Each row keeps only its code and name in the new
                ' OfficeType.
                Dim officeTypes2 As IList = New ArrayList(officeTypes.Count)
                For Each sct As ServiceCodeSearchType In officeTypes
                    Dim ot As OfficeType
                    ot = New OfficeType(sct.GetCode, sct.GetName)
                    officeTypes2.Add(ot)
                Next

                officeTypesMap.Add(key, officeTypes2)
            Catch oraEx As Global.DAO.DAOException
                Throw oraEx

            Catch ex As Exception
                LogUtil.WriteLog(ex, "サービス種類コード:" & serviceKindCode _
                               & ", 適用開始年月日:" & startDate)
                Throw New BusinessException(UIMessageResource.GetInstance.GetUIMessage("EKB001").GetMessage, ex)

            Finally
                If conn IsNot Nothing Then conn.Close()
            End Try
        End If

        ' The same list instance is returned on every call for this key, so changes a caller makes
        ' to it are seen by later callers.
        Return CType(officeTypesMap.Item(key), IList)

    End Function

    ''' <summary>
    ''' 訪問先区分バックボーン一覧を取得します。
    ''' </summary>
    ''' <param name="serviceKindCode">サービス種類コード</param>
    ''' <param name="officeTypeCode">事業所・施設等区分コード</param>
    ''' <returns>訪問先区分バックボーン一覧</returns>
    Public Function GetAllocationTypes(ByVal serviceKindCode As String, _
                                       ByVal officeTypeCode As String, _
                     ByVal startDate As String) As IList

        ' The key joins all three arguments, so a different office type or start date under the
        ' same service kind gets its own query and entry.
        Dim key As String = serviceKindCode & officeTypeCode & startDate

        If Not allocationTypesMap.Contains(key) Then
            Dim conn As IDbConnection = Global.DAO.ConnectionFactory.GetOpenConnection

            Try
                Dim allocationTypes As IList = _
                            ControlMasterDAOFactory.GetServiceCodeSearchTypeMasterDAO.FindByType( _
                                conn, "C007", "C006", _
                                      serviceKindCode & officeTypeCode, startDate)
                Dim allocationTypes2 As IList = New ArrayList(allocationTypes.Count)
                For Each sct As ServiceCodeSearchType In allocationTypes
                    Dim at As AllocationType
                    at = New AllocationType(sct.GetCode, sct.GetName)
                    allocationTypes2.Add(at)
                Next
                allocationTypesMap.Add(key, allocationTypes2)
            Catch oraEx As Global.DAO.DAOException
                Throw oraEx

            Catch ex As Exception
                LogUtil.WriteLog(ex, _
                               "サービス種類コード:" & serviceKindCode _
                               & ", 事業所・施設等区分コード:" & officeTypeCode _
                               & ", 適用開始年月日:" & startDate)
                Throw New BusinessException(UIMessageResource.GetInstance.GetUIMessage("EKB001").GetMessage, ex)

            Finally
                If conn IsNot Nothing Then conn.Close()
            End Try
        End If

        Return CType(allocationTypesMap.Item(key), IList)

    End Function

    ''' <summary>
    ''' 夜間帯区分バックボーン一覧を取得します。
    ''' </summary>
    ''' <param name="serviceKindCode">サービス種類コード</param>
    ''' <param name="officeTypeCode">事業所・施設等区分コード</param>
    ''' <returns>夜間帯区分バックボーン一覧</returns>
    Public Function GetNightWorkBases(ByVal serviceKindCode As String, _
                                       ByVal officeTypeCode As String, _
                     ByVal startDate As String) As IList

        Dim key As String = serviceKindCode & officeTypeCode & startDate

        ' Same flow as GetAllocationTypes, except for the first type code passed and the
        ' NightWorkBase objects produced. Results are kept in their own map, apart from allocation
        ' types.
        If Not nightWorkBasesMap.Contains(key) Then
            Dim conn As IDbConnection = Global.DAO.ConnectionFactory.GetOpenConnection

            Try
                Dim nightWorkBases As IList = _
                            ControlMasterDAOFactory.GetServiceCodeSearchTypeMasterDAO.FindByType( _
                                conn, "C033", "C006", _
                                      serviceKindCode & officeTypeCode, startDate)
                Dim nightWorkBases2 As IList = New ArrayList(nightWorkBases.Count)
                For Each sct As ServiceCodeSearchType In nightWorkBases
                    Dim bnw As NightWorkBase
                    bnw = New NightWorkBase(sct.GetCode, sct.GetName)
                    nightWorkBases2.Add(bnw)
                Next
                nightWorkBasesMap.Add(key, nightWorkBases2)
            Catch oraEx As Global.DAO.DAOException
                Throw oraEx

            Catch ex As Exception
                LogUtil.WriteLog(ex, _
                               "サービス種類コード:" & serviceKindCode _
                               & ", 事業所・施設等区分コード:" & officeTypeCode _
                               & ", 適用開始年月日:" & startDate)
                Throw New BusinessException(UIMessageResource.GetInstance.GetUIMessage("EKB001").GetMessage, ex)

            Finally
                If conn IsNot Nothing Then conn.Close()
            End Try
        End If

        ' After the block above completes without an exception, the key is present, so a list is
        ' returned.
        Return CType(nightWorkBasesMap.Item(key), IList)

    End Function

End Class
