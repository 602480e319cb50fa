Namespace DAO

    ''' <summary>
    ''' コード区分マスタ（Code2Name：T0COD02、B・C・D・S区分）のDAOクラスです。
    ''' </summary>
    Public Class Code2NameMasterDAO
        Inherits CodeNameMasterDAOBase
        Implements ICode2NameMasterDAO

        ''' <summary>
        ''' Shared single instance made on first use; the private constructor keeps it the only one.
        ''' </summary>
        Private Shared singleton As New Code2NameMasterDAO

        ''' <summary>
        ''' インスタンスを取得します。
        ''' </summary>
        Public Shared Function GetInstance() As Code2NameMasterDAO
            Return singleton
        End Function

        ''' <summary>
        ''' Binds the shared Find in the base class to T0COD02; the query is otherwise the same as
        ''' for T0COD01.
        ''' </summary>
        Private Sub New()
            MyBase.New("T0COD02")
        End Sub

        ''' <summary>
        ''' コード区分の全項目を表示順に取得します。
        ''' </summary>
        Public Function FindByType(ByRef con As IDbConnection, ByVal codeType As String) As IList Implements ICode2NameMasterDAO.FindByType
            ' No month filter; rows come sorted by display order, then code, then start month.
            Return Find(con, codeType, Nothing, False)
        End Function

        ''' <summary>
        ''' コード区分の全項目をコード順に取得します。
        ''' </summary>
        Public Function FindByTypeId(ByRef con As IDbConnection, ByVal codeType As String) As IList Implements ICode2NameMasterDAO.FindByTypeId
            ' No month filter; rows come sorted by code, then start month.
            Return Find(con, codeType, Nothing, True)
        End Function

    End Class

End Namespace
