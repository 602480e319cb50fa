Namespace Business.Master.TO

    ''' <summary>
    ''' サービス類型（サービス種類の分類。ServiceKind の生成時に渡されるのみ）。
    ''' </summary>
    Public Class ServiceType
    End Class

End Namespace
