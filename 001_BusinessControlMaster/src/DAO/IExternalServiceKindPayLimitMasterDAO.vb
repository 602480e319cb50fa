Namespace DAO

    ''' <summary>
    ''' 域外利用支給限度基準額マスタDAOのインターフェースです。
    ''' </summary>
    Public Interface IExternalServiceKindPayLimitMasterDAO
        ' 全項目を取得（ExternalServiceKindPayLimitのリスト）
        Function FindAllExternalServiceKindPayLimit(ByRef con As IDbConnection) As IList
    End Interface

End Namespace
