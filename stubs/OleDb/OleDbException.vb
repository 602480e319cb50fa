' Stand-in for the Access OLE DB provider's exception: Mono does not implement System.Data.OleDb.
' Each project compiles its own Friend copy as source; the AccessBridge throws the calling
' assembly's copy (found by reflection through the constructor below) when the database fails,
' so the DAOs' "Catch ex As OleDbException" keeps working.
Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' データベースエラー（代替）。
    ''' </summary>
    Friend NotInheritable Class OleDbException
        Inherits Exception

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub

    End Class

End Namespace
