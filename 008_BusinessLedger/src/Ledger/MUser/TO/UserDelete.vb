Namespace Business.Ledger.MUser.TO

    ''' <summary>
    ''' 削除された請求の送信レコード（事業所・提供年月・請求順番号・識別番号）。
    ''' </summary>
    Public Class UserDelete

        ''' <summary>
        ''' All four fields start as empty strings rather than Nothing, so a record whose setters
        ''' were never called still returns "" from each getter.
        ''' </summary>
        Private officeNo As String = ""
        Private serviceMonth As String = ""
        Private claimNo As String = ""
        Private identificationNo As String = ""

        ''' <summary>事業所番号の取得</summary>
        Public Function GetOfficeNo() As String
            Return officeNo
        End Function

        ''' <summary>事業所番号のセット</summary>
        Public Sub SetOfficeNo(ByVal officeNo As String)
            ' Each setter stores whatever is passed, Nothing included, with no trimming or length
            ' check; the object is a mutable holder filled one field at a time.
            Me.officeNo = officeNo
        End Sub

        ''' <summary>提供年月の取得</summary>
        Public Function GetServiceMonth() As String
            Return serviceMonth
        End Function

        ''' <summary>提供年月のセット</summary>
        Public Sub SetServiceMonth(ByVal serviceMonth As String)
            Me.serviceMonth = serviceMonth
        End Sub

        ''' <summary>請求年月順番号の取得</summary>
        Public Function GetClaimNo() As String
            Return claimNo
        End Function

        ''' <summary>請求年月順番号のセット</summary>
        Public Sub SetClaimNo(ByVal claimNo As String)
            ' The claim number is held as a string, so any leading zeros are kept exactly as
            ' given.
            Me.claimNo = claimNo
        End Sub

        ''' <summary>交換情報識別番号の取得</summary>
        Public Function GetIdentificationNo() As String
            Return identificationNo
        End Function

        ''' <summary>交換情報識別番号のセット</summary>
        Public Sub SetIdentificationNo(ByVal identificationNo As String)
            Me.identificationNo = identificationNo
        End Sub

    End Class

End Namespace
