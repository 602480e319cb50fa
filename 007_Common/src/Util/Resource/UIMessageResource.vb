Namespace Util.Resource

    ''' <summary>
    ''' メッセージ表（UIMessageTable.vb）からメッセージ ID でメッセージを引く。
    ''' </summary>
    Partial Public Class UIMessageResource

        ''' <summary>
        ''' A single shared instance is created when the type is first used and returned by every
        ''' GetInstance call.
        ''' </summary>
        Private Shared ReadOnly instance As New UIMessageResource()

        Private Sub New()
        End Sub

        Public Shared Function GetInstance() As UIMessageResource
            Return instance
        End Function

        ''' <summary>メッセージを返す。表に無い ID はその ID を本文とする。</summary>
        Public Function GetUIMessage(ByVal id As String) As UIMessage
            Dim text As String = Nothing
            ' An ID missing from Messages becomes its own text, and the Nothing check keeps a null
            ' key out of the lookup. A Nothing ID therefore yields a message with Nothing text.
            If id Is Nothing OrElse Not Messages.TryGetValue(id, text) Then text = id
            Return New UIMessage(text)
        End Function

    End Class

End Namespace
