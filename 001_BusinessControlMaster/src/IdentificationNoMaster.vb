' Resolves identification number master rows either by number and month or by style number and
' month, and holds a set of style code constants. The two cached lookups share one SortedList,
' built on first use from every row and keyed by number followed by start month.
' GetNewIdentificationNo instead builds a fresh list keyed by number and end month on each call,
' and keeps nothing. Every load closes its connection in Finally and passes DAO exceptions
' through. Any other failure, including a duplicate key from SortedList.Add, becomes a logged
' BusinessException.
Imports Business.ControlMaster.DAO
Imports Business.ControlMaster.TO
Imports Util.Logger
Imports Util.Resource

''' <summary>
''' 識別番号マスタを取り扱うビジネスロジッククラスです。
''' </summary>
Public Class IdentificationNoMaster

    ''' <summary>
    ''' Nothing until the first successful load. After that it is never rebuilt, so the shared
    ''' instance keeps the rows it first read.
    ''' </summary>
    Private identifications As SortedList


    Private Shared singleton As New IdentificationNoMaster

    ''' <summary>
    ''' クラスのインスタンスを生成します。
    ''' </summary>
    ''' <returns>クラスのインスタンス</returns>
    Public Shared Function GetInstance() As IdentificationNoMaster
        Return IdentificationNoMaster.singleton
    End Function

    Private Sub New()
        identifications = Nothing
    End Sub

    ''' <summary>
    ''' 識別番号マスタ項目を取得します。
    ''' </summary>
    ''' <param name="identification">識別番号</param>
    ''' <returns>識別番号マスタ項目（存在しない場合、Nothing）</returns>
    Public Function GetIdentificationNo(ByVal identification As String, ByVal startMonth As String) As IdentificationNo

        'パラメータが空白の場合は、nullを返す
        If identification.Equals(String.Empty) Then
            Return Nothing
        End If

        ' An empty number has already returned Nothing without touching the database. The list is
        ' filled in a local and assigned only after every row is added, so a failure partway
        ' leaves the field Nothing and the next call retries the whole load.
        If identifications Is Nothing Then

            Dim loaded As New SortedList

            Dim conn As IDbConnection = Global.DAO.ConnectionFactory.GetOpenConnection

            Try
                Dim identificationList As IList = ControlMasterDAOFactory.GetIdentificationNoMasterDAO.FindAllIdentificationNo(conn)

                For Each path As IdentificationNo In identificationList
                    ' The key is the number followed by the start month, e.g. number "AB" and
                    ' start month "CD" give "ABCD". The lookup below builds the same form, so a
                    ' row is found only when startMonth equals its start month exactly.
                    loaded.Add(path.GetNo & path.GetStartMonth, path)

                Next
                identifications = loaded

            Catch oraEx As Global.DAO.DAOException
                Throw oraEx
            Catch ex As Exception
                LogUtil.WriteLog(ex, Nothing)
                Throw New BusinessException(UIMessageResource.GetInstance.GetUIMessage("EKB001").GetMessage, ex)
            Finally
                If conn IsNot Nothing Then conn.Close()
            End Try

        End If

        ' SortedList returns Nothing for a missing key rather than throwing, which gives the
        ' documented Nothing result.
        Return CType(identifications.Item(identification & startMonth), IdentificationNo)

    End Function

    ''' <summary>
    ''' 識別番号マスタ項目を取得します。
    ''' </summary>
    ''' <param name="styleNo">様式番号</param>
    ''' <param name="serviceMonth">サービス提供月</param>
    ''' <returns>識別番号マスタ項目（存在しない場合、Nothing）</returns>
    Public Function GetIdentificationNoFromStyleNo(ByVal styleNo As String, ByVal serviceMonth As String) As IdentificationNo

        ' Same load as GetIdentificationNo, filling the same shared field, so whichever method
        ' runs first performs the query.
        If identifications Is Nothing Then

            Dim loaded As New SortedList

            Dim conn As IDbConnection = Global.DAO.ConnectionFactory.GetOpenConnection

            Try
                Dim identificationList As IList = ControlMasterDAOFactory.GetIdentificationNoMasterDAO.FindAllIdentificationNo(conn)

                For Each path As IdentificationNo In identificationList
                    loaded.Add(path.GetNo & path.GetStartMonth, path)

                Next
                identifications = loaded

            Catch oraEx As Global.DAO.DAOException
                Throw oraEx

            Catch ex As Exception
                LogUtil.WriteLog(ex, Nothing)
                Throw New BusinessException(UIMessageResource.GetInstance.GetUIMessage("EKB001").GetMessage, ex)

            Finally
                If conn IsNot Nothing Then conn.Close()
            End Try

        End If

        ' Scans in ascending key order, that is, by number and then start month. It returns the
        ' first row with the given style whose start and end months enclose serviceMonth, both
        ' inclusive, and returns Nothing when no row matches.
        For i As Integer = 0 To identifications.Count - 1

            Dim iNo As IdentificationNo = CType(identifications.GetByIndex(i), IdentificationNo)

            If (iNo.GetStyleNo = styleNo) _
            AndAlso (iNo.GetStartMonth <= serviceMonth) _
            AndAlso (iNo.GetEndMonth >= serviceMonth) Then

                Return iNo

            End If

        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' 識別番号マスタ項目を取得します。
    ''' </summary>
    ''' <param name="identification">識別番号</param>
    ''' <returns>識別番号マスタ項目（存在しない場合、Nothing）</returns>
    Public Function GetNewIdentificationNo(ByVal identification As String, ByVal endtMonth As String) As IdentificationNo

        'パラメータが空白の場合は、nullを返す
        If identification.Equals(String.Empty) Then
            Return Nothing
        End If

        ' This local shadows the shared field, so the cache is neither read nor filled here and
        ' every call queries the database.
        Dim identifications As SortedList = Nothing

        identifications = New SortedList

        Dim conn As IDbConnection = Global.DAO.ConnectionFactory.GetOpenConnection

        Try
            Dim identificationList As IList = ControlMasterDAOFactory.GetIdentificationNoMasterDAO.FindAllIdentificationNo(conn)

            For Each path As IdentificationNo In identificationList
                ' Keyed by end month instead of start month, so the lookup finds a row only when
                ' endtMonth equals its end month exactly.
                identifications.Add(path.GetNo & path.GetEndMonth, path)

            Next

        Catch oraEx As Global.DAO.DAOException
            Throw oraEx

        Catch ex As Exception
            LogUtil.WriteLog(ex, Nothing)
            Throw New BusinessException(UIMessageResource.GetInstance.GetUIMessage("EKB001").GetMessage, ex)

        Finally
            If conn IsNot Nothing Then conn.Close()
        End Try

        Return CType(identifications.Item(identification & endtMonth), IdentificationNo)

    End Function

#Region "実績用"
    ''' <summary>様式第一</summary>
    Public Const Style01 As String = "01"
    ''' <summary>様式第二-一</summary>
    Public Const Style021 As String = "03"
    ''' <summary>様式第二(明細なし) -1</summary>
    Public Const Style022 As String = "14"
    ''' <summary>居宅介護支援事業所事業者用事項等</summary>
    Public Const Style012 As String = "26"
    ''' <summary>（第四号様式）</summary>
    Public Const Style023 As String = "27"
    ''' <summary>様式第二-二</summary>
    Public Const Style031 As String = "04"
    ''' <summary>様式第二-二(明細なし)</summary>
    Public Const Style032 As String = "15"
    ''' <summary>様式第二-三</summary>
    Public Const Style041 As String = "05"
    ''' <summary>様式第二-三(明細なし)</summary>
    Public Const Style042 As String = "16"
    ''' <summary>様式第二-四</summary>
    Public Const Style051 As String = "06"
    ''' <summary>様式第二-四(明細なし)</summary>
    Public Const Style052 As String = "17"
    ''' <summary>（第六号様式（その1）・主たる事業所の所在する市町村用（居宅介護サービス費）[親]）</summary>
    Public Const Style060 As String = "07"
    ''' <summary>（第六号様式（その2）・他の市町村用（居宅介護サービス費）[子]）</summary>
    Public Const Style061 As String = "18"
    ''' <summary>（第六号様式（その3）・主たる事業所の所在する市町村用（施設介護サービス費）[親]）</summary>
    Public Const Style062 As String = "19"
    ''' <summary>（第六号様式（その4） 他の市町村用（施設介護サービス費）[子]）</summary>
    Public Const Style063 As String = "20"
    ''' <summary>（第六号様式（その5）</summary>
    Public Const Style064 As String = "21"
    ''' <summary>（第六号様式（その6）</summary>
    Public Const Style065 As String = "22"
    ''' <summary>（第六号様式（その6） 他の市町村用）</summary>
    Public Const Style066 As String = "23"
    ''' <summary>（第六号様式（その10） 他の市町村用）</summary>
    Public Const Style067 As String = "25"
    ''' <summary>様式第3（年月分）</summary>
    Public Const Style071 As String = "12"
    ''' <summary>様式第3（年月分）【合併処理】</summary>
    Public Const Style072 As String = "24"
    ''' <summary>様式第3（年月分）【合併処理2】</summary>
    Public Const Style073 As String = "28"
    ''' <summary>様式第4-1</summary>
    Public Const Style08 As String = "08"
    ''' <summary>様式第4-2</summary>
    Public Const Style09 As String = "09"
    ''' <summary>様式第5</summary>
    Public Const Style10 As String = "10"
    ''' <summary>国保連取込明細書様式</summary>
    Public Const Style11 As String = "11"
    ''' <summary>予定対実績予実比較表</summary>
    Public Const Style13 As String = "13"
    ''' <summary>様式第二-五</summary>
    Public Const Style043 As String = "29"
    ''' <summary>様式第二-五(明細なし)</summary>
    Public Const Style044 As String = "30"
    ''' <summary>（第七号様式 施設介護サービス費給付費明細書 その2）</summary>
    Public Const Style092 As String = "31"
#End Region

End Class
