Namespace CustomControl

    ''' <summary>
    ''' 入力書式付きテキストボックス。Format の "A" は英大文字（小文字は大文字にする）、"9" は数字、
    ''' "^" の後ろは入力できない文字（例 "A9^IOQ"：I、O、Q を除く英大文字と数字）。
    ''' </summary>
    Public Class CustomTextBox
        Inherits TextBox

        ''' <summary>入力文字種</summary>
        Public Enum DataType
            All = 0
            共通 = 1
        End Enum

        ''' <summary>入力文字種</summary>
        Public Property AllowSpace As DataType
        ''' <summary>Format があるときにハイフンを入力できる</summary>
        Public Property Canhyphen As Boolean
        ''' <summary>使用不可の時の背景色</summary>
        Public Property DisabledBackColor As Color
        ''' <summary>入力書式（Nothing は制限なし）</summary>
        Public Property Format As String

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            ' With no Format, or for control keys such as Backspace, the key passes through
            ' unchanged.
            If Not String.IsNullOrEmpty(Format) AndAlso Not Char.IsControl(e.KeyChar) Then
                Dim mark As Integer = Format.IndexOf("^"c)
                ' The format is split at the first "^". For example, "A9^IOQ" gives allowed "A9"
                ' and denied "IOQ"; without "^", the whole Format is allowed.
                Dim allowed As String = If(mark < 0, Format, Format.Substring(0, mark))
                Dim denied As String = If(mark < 0, "", Format.Substring(mark + 1))
                Dim c As Char = e.KeyChar
                If allowed.Contains("A") AndAlso c >= "a"c AndAlso c <= "z"c Then
                    ' The letter is upper-cased before the checks, so the denied list is matched
                    ' in upper case. For example, a typed "i" becomes "I" and is refused.
                    c = Char.ToUpperInvariant(c)
                    e.KeyChar = c
                End If
                ' Any character outside the allowed classes is refused, including spaces. A hyphen
                ' passes only when Canhyphen is set.
                Dim ok As Boolean = (allowed.Contains("A") AndAlso c >= "A"c AndAlso c <= "Z"c) OrElse
                                    (allowed.Contains("9") AndAlso c >= "0"c AndAlso c <= "9"c) OrElse
                                    (Canhyphen AndAlso c = "-"c)
                ' The denied list is applied after the allowed test, so it can only narrow what
                ' Format allows, and it can also block a hyphen.
                If Not ok OrElse denied.IndexOf(c) >= 0 Then
                    e.Handled = True
                End If
            End If
            MyBase.OnKeyPress(e)
        End Sub

    End Class

End Namespace
