Namespace UI

    ''' <summary>
    ''' 入力チェックエラー。メッセージ ID、メッセージのパラメータ、エラーのコントロールを持つ。
    ''' </summary>
    Public Class InvalidDataException
        Inherits Exception

        ''' <summary>
        ''' These fields are ReadOnly and set only in the three-argument constructor, so an instance
        ''' does not change after it is thrown.
        ''' </summary>
        Private ReadOnly code As String
        Private ReadOnly params As String()
        Private ReadOnly control As Control

        Public Sub New(ByVal code As String)
            ' The public overloads forward to the Friend constructor and fill the missing parts
            ' with Nothing; only code in the same assembly can pass params and control together.
            Me.New(code, Nothing, Nothing)
        End Sub

        Public Sub New(ByVal code As String, ByVal control As Control)
            Me.New(code, Nothing, control)
        End Sub

        Public Sub New(ByVal code As String, ByVal params As String())
            Me.New(code, params, Nothing)
        End Sub

        Friend Sub New(ByVal code As String, ByVal params As String(), ByVal control As Control)
            ' Passing the code to the base constructor makes Message equal to the message ID
            ' itself; the display text comes from MessageBoxViewer.ShowDialog(GetCode(),
            ' GetParams()).
            MyBase.New(code)
            Me.code = code
            Me.params = params
            Me.control = control
        End Sub

        ''' <summary>メッセージ ID</summary>
        Public Function GetCode() As String
            Return code
        End Function

        ''' <summary>メッセージのパラメータ（無ければ Nothing）</summary>
        Public Function GetParams() As String()
            ' Returns the array itself, so a caller that edits its elements changes what later
            ' callers see.
            Return params
        End Function

        ''' <summary>エラーのコントロール（無ければ Nothing）</summary>
        Public Function GetControl() As Control
            Return control
        End Function

    End Class

End Namespace
