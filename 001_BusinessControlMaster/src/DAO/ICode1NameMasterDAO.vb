Namespace DAO

    ''' <summary>
    ''' コード区分マスタ（Code1Name）DAOのインターフェースです。
    ''' </summary>
    Public Interface ICode1NameMasterDAO
        ' コード区分の全項目を表示順に取得（CodeNameのリスト）
        Function FindByType(ByRef con As IDbConnection, ByVal codeType As String) As IList
        ' コード区分のうち指定年月に有効な項目を表示順に取得（CodeNameのリスト）
        Function FindByType(ByRef con As IDbConnection, ByVal codeType As String, ByVal serviceYM As String) As IList
        ' コード区分の全項目をコード順に取得（CodeNameのリスト）
        Function FindByTypeId(ByRef con As IDbConnection, ByVal codeType As String) As IList
    End Interface

End Namespace
