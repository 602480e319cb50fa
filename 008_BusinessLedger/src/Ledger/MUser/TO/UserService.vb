Namespace Business.Ledger.MUser.TO

    ''' <summary>
    ''' 利用サービス情報（作成(届出)年月日・契約年月日 yyyymmdd）。
    ''' </summary>
    Public Class UserService

        Private creationDate As String
        Private contractDate As String

        ''' <summary>
        ''' FindUser creates this from DB_STR_YMD and DB_KYK_YMD in T2RYS05; empty database values
        ''' arrive as "".
        ''' </summary>
        Friend Sub New(ByVal creationDate As String, ByVal contractDate As String)
            Me.creationDate = creationDate
            Me.contractDate = contractDate
        End Sub

        ''' <summary>作成年月日の取得</summary>
        Public Function GetCreationDate() As String
            Return creationDate
        End Function

        ''' <summary>作成年月日のセット</summary>
        Public Sub SetCreationDate(ByVal creationDate As String)
            ' Only the creation date can be set; the contract date is fixed once the object is
            ' constructed.
            Me.creationDate = creationDate
        End Sub

        ''' <summary>契約年月日の取得</summary>
        Public Function GetContractDate() As String
            Return contractDate
        End Function

        Friend Function Copy() As UserService
            ' MemberwiseClone is enough because both fields are immutable strings, so calling
            ' SetCreationDate on the copy leaves the original untouched.
            Return CType(Me.MemberwiseClone(), UserService)
        End Function

    End Class

End Namespace
