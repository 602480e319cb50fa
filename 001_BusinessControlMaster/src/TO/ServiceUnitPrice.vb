Namespace [TO]

    ''' <summary>
    ''' サービス単位数単価マスタの1件（サービス種類・地域区分ごとの単位数単価）を表すTOです。
    ''' </summary>
    Public Class ServiceUnitPrice

        Private serviceKindCode As String   'サービス種類コード
        Private areaType As String          '地域区分コード
        ''' <summary>
        ''' Held as an Integer so the two decimal places stay exact; a caller that needs yen divides
        ''' by 100.
        ''' </summary>
        Private unitPrice As Integer        '単位数単価（円×100、例：1140＝11.40円）

        ''' <summary>
        ''' サービス単位数単価マスタ項目を生成します。
        ''' </summary>
        ''' <param name="serviceKindCode">サービス種類コード</param>
        ''' <param name="areaType">地域区分コード</param>
        ''' <param name="unitPrice">単位数単価（円×100）</param>
        Public Sub New(ByVal serviceKindCode As String, ByVal areaType As String, ByVal unitPrice As Integer)
            ' The constructor stores the three values as given, with no check for Nothing or
            ' range, and the class has no setters, so these values are fixed for the object's
            ' life.
            Me.serviceKindCode = serviceKindCode
            Me.areaType = areaType
            Me.unitPrice = unitPrice
        End Sub

        ''' <summary>
        ''' サービス種類コードを取得します。
        ''' </summary>
        Public Function GetServiceKindCode() As String
            Return serviceKindCode
        End Function

        ''' <summary>
        ''' 地域区分コードを取得します。
        ''' </summary>
        Public Function GetAreaType() As String
            Return areaType
        End Function

        ''' <summary>
        ''' 単位数単価（円×100）を取得します。
        ''' </summary>
        Public Function GetUnitPrice() As Integer
            ' Returns the scaled value, not yen; for example, 1140 has to be divided by 100 to
            ' give 11.40.
            Return unitPrice
        End Function

    End Class

End Namespace
