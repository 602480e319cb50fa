Namespace Util.Resource

    ''' <summary>
    ''' メッセージ 1 件。
    ''' </summary>
    Public Class UIMessage

        ''' <summary>
        ''' Set only in the constructor, so a UIMessage never changes after it is created.
        ''' </summary>
        Private ReadOnly message As String

        Public Sub New(ByVal message As String)
            Me.message = message
        End Sub

        ''' <summary>メッセージ本文（パラメータは {0}、{1}… の書式）。</summary>
        Public Function GetMessage() As String
            ' Placeholders such as {0} are returned unformatted; the caller fills them in.
            Return message
        End Function

    End Class

End Namespace
