Namespace Business.Ledger.MUser.TO

    ''' <summary>
    ''' 要介護状態（認定有効期間 yyyymmdd と要介護状態区分コード）。
    ''' </summary>
    Public Class UserCareState

        ''' <summary>
        ''' Dates are yyyymmdd strings kept as given; nothing here checks their format or that the
        ''' start comes before the end.
        ''' </summary>
        Private startDate As String
        Private endDate As String
        Private careStateCode As String

        Public Sub New(ByVal startDate As String, ByVal endDate As String, ByVal careStateCode As String)
            Me.startDate = startDate
            Me.endDate = endDate
            Me.careStateCode = careStateCode
        End Sub

        ''' <summary>有効期間開始日の取得</summary>
        Public Function GetStartDate() As String
            Return startDate
        End Function

        ''' <summary>有効期間終了日の取得</summary>
        Public Function GetEndDate() As String
            Return endDate
        End Function

        ''' <summary>要介護状態区分コードの取得</summary>
        Public Function GetCareStateCode() As String
            Return careStateCode
        End Function

        ''' <summary>要介護状態区分名の取得（状態コードマスタに無いコードは ""）</summary>
        Public Function GetCareStateName() As String
            ' The master lookup uses startDate as its reference date, so the name returned is the
            ' one in force when the certification period began, even if the master changes later
            ' in the period.
            Dim careState As Global.Business.ControlMaster.TO.CodeName = Global.Business.ControlMaster.CodeNameMaster.GetInstance().GetCareState(careStateCode, startDate)
            ' Turning Nothing into an empty string lets callers show the result without a null
            ' check.
            If careState Is Nothing Then Return ""
            Return careState.GetName()
        End Function

    End Class

End Namespace
