Namespace Business.Master.TO

    ''' <summary>
    ''' 公費（法別番号。"12" は生活保護）。
    ''' </summary>
    Public Class PublicExpense

        ''' <summary>
        ''' Assigned only in the constructor and has no setter. It holds whatever the caller passed,
        ''' including Nothing.
        ''' </summary>
        Private lawNo As String

        Public Sub New(ByVal lawNo As String)
            Me.lawNo = lawNo
        End Sub

        ''' <summary>法別番号の取得</summary>
        Public Function GetLawNo() As String
            Return lawNo
        End Function

    End Class

End Namespace
