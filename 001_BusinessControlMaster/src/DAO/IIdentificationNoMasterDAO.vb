Namespace DAO

    ''' <summary>
    ''' 識別番号マスタDAOのインターフェースです。
    ''' </summary>
    Public Interface IIdentificationNoMasterDAO
        ' 全項目を取得（IdentificationNoのリスト）
        Function FindAllIdentificationNo(ByRef con As IDbConnection) As IList
    End Interface

End Namespace
