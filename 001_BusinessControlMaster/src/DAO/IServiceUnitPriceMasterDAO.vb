Namespace DAO

    ''' <summary>
    ''' サービス単位数単価マスタDAOのインターフェースです。
    ''' </summary>
    Public Interface IServiceUnitPriceMasterDAO
        ' サービス提供年月に有効な全サービス種類・地域区分の単価を取得（ServiceUnitPriceのリスト）
        Function FindByServiceMonth(ByRef con As IDbConnection, ByVal serviceYmm As String) As IList
    End Interface

End Namespace
