Namespace Business.Ledger.MOffice.TO

    ''' <summary>
    ''' 事業所番号とサービス種類の組（未送信請求の検索条件）。
    ''' </summary>
    Public Class OfficeServiceStyle

        ''' <summary>
        ''' Pairs an office number with a service kind code, both fixed by the constructor. There is
        ''' no Equals or GetHashCode override, so two pairs with the same values count as different
        ''' when compared or used as keys.
        ''' </summary>
        Private officeNo As String
        Private serviceKind As String

        Public Sub New(ByVal officeNo As String, ByVal serviceKind As String)
            Me.officeNo = officeNo
            Me.serviceKind = serviceKind
        End Sub

        ''' <summary>事業所番号の取得</summary>
        Public Function GetOfficeNo() As String
            Return officeNo
        End Function

        ''' <summary>サービス種類コードの取得</summary>
        Public Function GetServiceKind() As String
            Return serviceKind
        End Function

    End Class

End Namespace
