Namespace Business.Invoice.TO

    ''' <summary>
    ''' 一括印刷の作成情報（印刷画面が項目として宣言するのみ）。
    ''' </summary>
    Public Class CreationInfo
    End Class

End Namespace
