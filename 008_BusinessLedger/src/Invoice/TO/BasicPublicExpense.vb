Namespace Business.Invoice.TO

    ''' <summary>
    ''' 請求書基本情報の公費欄（1 欄分）。
    ''' </summary>
    Public Class BasicPublicExpense

        ''' <summary>
        ''' The law number of this one public-expense column.
        ''' </summary>
        Private lawNo As String
        Private defrayerNo As String
        Private beneficiaryNo As String
        ''' <summary>
        ''' Together with the other fields, this is set only in the constructor, so a column cannot
        ''' change after it is built.
        ''' </summary>
        Private benefitRate As Integer
        ''' <summary>
        ''' Stored as Integer. BasicInfo.GetOwnBurdenAmount widens it to Long when it reads it.
        ''' </summary>
        Private ownBurdenAmount As Integer

        ''' <summary>
        ''' All five values are stored as given, with no checks, so empty strings or zero rates pass
        ''' straight through.
        ''' </summary>
        Public Sub New(ByVal lawNo As String, ByVal defrayerNo As String, ByVal beneficiaryNo As String, ByVal benefitRate As Integer, ByVal ownBurdenAmount As Integer)
            Me.lawNo = lawNo
            Me.defrayerNo = defrayerNo
            Me.beneficiaryNo = beneficiaryNo
            Me.benefitRate = benefitRate
            Me.ownBurdenAmount = ownBurdenAmount
        End Sub

        ''' <summary>法別番号の取得</summary>
        Public Function GetLawNo() As String
            Return lawNo
        End Function

        ''' <summary>負担者番号の取得</summary>
        Public Function GetDefrayerNo() As String
            ' BasicInfo has no wrapper for this value, so callers reach it through
            ' GetBasicPublicExpense.
            Return defrayerNo
        End Function

        ''' <summary>受給者番号の取得</summary>
        Public Function GetBeneficiaryNo() As String
            ' Like the defrayer number, this is read only through the object that
            ' GetBasicPublicExpense returns.
            Return beneficiaryNo
        End Function

        ''' <summary>給付率の取得</summary>
        Public Function GetBenefitRate() As Integer
            Return benefitRate
        End Function

        ''' <summary>本人負担額の取得</summary>
        Public Function GetOwnBurdenAmount() As Integer
            Return ownBurdenAmount
        End Function

    End Class

End Namespace
