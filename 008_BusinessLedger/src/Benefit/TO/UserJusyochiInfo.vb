Namespace Business.Benefit.TO

    ''' <summary>
    ''' 利用者の住所地特例情報（居所地区分）。台帳の UserJusyochi がこれを継承する。
    ''' </summary>
    Public Class UserJusyochiInfo

        ''' <summary>
        ''' The "" initialiser is always overwritten by the only constructor, so the field holds
        ''' whatever value was passed, including Nothing.
        ''' </summary>
        Private jusyochiKbn As String = ""

        Public Sub New(ByVal jusyochiKbn As String)
            Me.jusyochiKbn = jusyochiKbn
        End Sub

        ''' <summary>居所地区分の取得（"1" 住所地特例）</summary>
        Public Function GetJusyochiKbn() As String
            ' The value is returned as given, with no check against known codes.
            Return jusyochiKbn
        End Function

    End Class

End Namespace
