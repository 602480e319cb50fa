Namespace DAO

    ''' <summary>
    ''' コード区分マスタ（Code1Name：T0COD01、A区分）のDAOクラスです。
    ''' </summary>
    Public Class Code1NameMasterDAO
        Inherits CodeNameMasterDAOBase
        Implements ICode1NameMasterDAO

        ''' <summary>
        ''' The one instance, created when the class is first used; the private constructor below
        ''' blocks any other, so every caller shares this object.
        ''' </summary>
        Private Shared singleton As New Code1NameMasterDAO

        ''' <summary>
        ''' インスタンスを取得します。
        ''' </summary>
        Public Shared Function GetInstance() As Code1NameMasterDAO
            Return singleton
        End Function

        ''' <summary>
        ''' Fixes the table that the base class's Find reads from to T0COD01, so all three lookups
        ''' below query that table.
        ''' </summary>
        Private Sub New()
            MyBase.New("T0COD01")
        End Sub

        ''' <summary>
        ''' コード区分の全項目を表示順に取得します。
        ''' </summary>
        Public Function FindByType(ByRef con As IDbConnection, ByVal codeType As String) As IList Implements ICode1NameMasterDAO.FindByType
            ' Nothing for the month leaves out the period filter, and False sorts by display
            ' order, then code, then start month.
            Return Find(con, codeType, Nothing, False)
        End Function

        ''' <summary>
        ''' コード区分のうち、指定年月（yyyyMM）に有効な項目を表示順に取得します。
        ''' </summary>
        Public Function FindByType(ByRef con As IDbConnection, ByVal codeType As String, ByVal serviceYM As String) As IList Implements ICode1NameMasterDAO.FindByType
            ' Passing a month adds the inclusive validity check in Find; e.g. "200904" keeps a row
            ' valid from "200804" to "201003" and drops one that ends at "200903".
            Return Find(con, codeType, serviceYM, False)
        End Function

        ''' <summary>
        ''' コード区分の全項目をコード順に取得します。
        ''' </summary>
        Public Function FindByTypeId(ByRef con As IDbConnection, ByVal codeType As String) As IList Implements ICode1NameMasterDAO.FindByTypeId
            ' True sorts by code, then start month, and ignores display order.
            Return Find(con, codeType, Nothing, True)
        End Function

    End Class

End Namespace
