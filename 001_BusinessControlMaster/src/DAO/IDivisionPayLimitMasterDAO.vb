Namespace DAO

    ''' <summary>
    ''' 支給限度基準額マスタDAOのインターフェースです。
    ''' </summary>
    Public Interface IDivisionPayLimitMasterDAO
        ' 適用終了年月が'99999999'（その後）の項目を取得（DivisionPayLimitのリスト）
        Function FindRecentDivisionPayLimit(ByRef con As IDbConnection) As IList
        ' その後に定義されている適用開始年月を取得（Stringのリスト）
        Function FindRecentStartMonth(ByRef con As IDbConnection) As IList
    End Interface

End Namespace
