Namespace CustomControl

    ''' <summary>
    ''' 数値入力テキストボックス。数字だけを入力でき、空は未入力（Value は 0）。
    ''' </summary>
    Public Class CustomNumber
        Inherits TextBox

        ''' <summary>符号</summary>
        Public Enum DataType
            プラス = 0
        End Enum

        ''' <summary>使用不可の時の背景色</summary>
        Public Property DisabledBackColor As Color
        ''' <summary>表示用</summary>
        Public Property IsHyouji As Boolean
        ''' <summary>負の値の文字色</summary>
        Public Property NegativeColor As Color
        ''' <summary>負の値を NegativeColor で表示する</summary>
        Public Property UseNegativeColor As Boolean
        ''' <summary>符号</summary>
        Public Property ValueSign As DataType

        ''' <summary>入力値（空・読めない値は 0）</summary>
        Public ReadOnly Property Value As Decimal
            Get
                Dim result As Decimal
                ' Commas are removed first, so "1,234" reads as 1234. A failed TryParse leaves
                ' result at 0, so empty and unreadable text both give 0.
                Decimal.TryParse(Text.Replace(",", ""), result)
                Return result
            End Get
        End Property

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            ' Control characters such as Backspace pass through so editing still works. Every
            ' other non-digit, including "-" and ".", is dropped by setting Handled.
            If Not Char.IsControl(e.KeyChar) AndAlso (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) Then
                e.Handled = True
            End If
            ' The base call comes after the check, so KeyPress handlers see the Handled flag
            ' already set.
            MyBase.OnKeyPress(e)
        End Sub

    End Class

End Namespace
