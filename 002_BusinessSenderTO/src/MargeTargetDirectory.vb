''' <summary>
''' Holds two sender directory paths as a plain pair; each is an empty string until its setter is
''' called and is returned unchanged by its getter, with no checks on the values.
''' </summary>
Public Class MargeTargetDirectory

    Private senderDirectory1 As String = String.Empty
    Private senderDirectory2 As String = String.Empty

    Public Function GetSenderDirectory1() As String
        Return senderDirectory1
    End Function

    Public Function GetSenderDirectory2() As String
        Return senderDirectory2
    End Function

    Public Sub SetSenderDirectory1(senderDirectory1 As String)
        Me.senderDirectory1 = senderDirectory1
    End Sub

    Public Sub SetSenderDirectory2(senderDirectory2 As String)
        Me.senderDirectory2 = senderDirectory2
    End Sub

End Class
