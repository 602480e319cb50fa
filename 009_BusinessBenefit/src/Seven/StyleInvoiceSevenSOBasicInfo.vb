Imports Business.Invoice.TO
Imports Business.Ledger.MUser.TO

Namespace Business.Benefit

    ''' <summary>
    ''' 請求書（様式第七の三）の基本情報です。請求書の基本情報に要支援状態（認定有効期間）を加えます。
    ''' </summary>
    Public Class StyleInvoiceSevenSOBasicInfo
        Inherits BasicInfo

        ''' <summary>
        ''' This starts as three empty strings, so GetCareState never returns Nothing. If
        ''' SetCareState was not called, InsertBasicInfo writes an empty care code and empty dates.
        ''' </summary>
        Private careState As UserCareState = New UserCareState("", "", "")    '要介護状態区分

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <param name="user">利用者</param>
        ''' <param name="serviceYmm">サービス提供年月</param>
        Public Sub New(ByVal user As User, ByVal serviceYmm As String)
            MyBase.New(user, serviceYmm)
        End Sub

        ''' <summary>
        ''' 要介護状態区分を取得します。
        ''' </summary>
        Public Function GetCareState() As UserCareState
            Return Me.careState
        End Function

        ''' <summary>
        ''' 要介護状態区分（認定有効期間）を設定します。
        ''' </summary>
        Public Sub SetCareState(ByVal startDate As String, ByVal endDate As String, ByVal careStateCode As String)
            ' The whole object is replaced, not changed in place. A UserCareState obtained earlier
            ' from GetCareState therefore keeps the old values.
            Me.careState = New UserCareState(startDate, endDate, careStateCode)
        End Sub

    End Class

End Namespace
