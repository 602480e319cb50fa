Namespace DAO

    ''' <summary>
    ''' サービスコード検索要素マスタDAOのインターフェースです。
    ''' </summary>
    Public Interface IServiceCodeSearchTypeMasterDAO
        ' 親要素（区分・コード）に属し、適用開始年月日に有効な検索要素を取得（ServiceCodeSearchTypeのリスト）
        Function FindByType(ByRef con As IDbConnection, ByVal searchType As String, ByVal parentType As String, _
                            ByVal parentCode As String, ByVal startDate As String) As IList
    End Interface

End Namespace
