''' <summary>
''' 未送信情報のある帳票（サービス提供年月と様式番号）を格納する
''' </summary>
Public Class HasUntransmission

    Private serviceMonth As String = String.Empty   'サービス提供年月
    Private styleNo As String = String.Empty        '様式番号

    ''' <summary>
    ''' サービス提供年月を設定する
    ''' </summary>
    Public Sub SetServiceMonth(ByVal serviceMonth As String)
        Me.serviceMonth = serviceMonth
    End Sub

    ''' <summary>
    ''' 様式番号を設定する
    ''' </summary>
    Public Sub SetStyleNo(ByVal styleNo As String)
        Me.styleNo = styleNo
    End Sub

End Class
