Imports System.IO

Namespace My.Resources

    ''' <summary>
    ''' 画面の画像。Resources フォルダの PNG（仮の画像）を埋め込みリソース「Resources.名前.png」から読む。
    ''' </summary>
    Friend Module Resources

        Private Function GetBitmap(ByVal name As String) As Bitmap
            ' The resource name is "Resources." plus name plus ".png". If no such resource exists,
            ' the stream is Nothing and the Bitmap constructor throws an exception.
            Using stream As Stream = GetType(Resources).Assembly.GetManifestResourceStream("Resources." & name & ".png")
                Using image As New Bitmap(stream)
                    ' A Bitmap built from a stream needs that stream to stay open, so a copy is
                    ' returned that stays valid after both Using blocks close.
                    Return New Bitmap(image)
                End Using
            End Using
        End Function

        ''' <summary>
        ''' Every read loads a new Bitmap, so repeated reads never share an instance, and each
        ''' caller owns the one it gets.
        ''' </summary>
        Friend ReadOnly Property btn_right_2 As Bitmap
            Get
                Return GetBitmap("btn_right_2")
            End Get
        End Property

        Friend ReadOnly Property btn_down_touroku As Bitmap
            Get
                Return GetBitmap("btn_down_touroku")
            End Get
        End Property

        Friend ReadOnly Property btn_up_syusei As Bitmap
            Get
                Return GetBitmap("btn_up_syusei")
            End Get
        End Property

        Friend ReadOnly Property MenuStrip_BackImage As Bitmap
            Get
                Return GetBitmap("MenuStrip_BackImage")
            End Get
        End Property

        Friend ReadOnly Property hint As Bitmap
            Get
                Return GetBitmap("hint")
            End Get
        End Property

    End Module

End Namespace
