Namespace Business.Master.TO

    ''' <summary>
    ''' 総合事業の保険者別地域単価（給与区分 "70" は国の地域単価に置き換える）。
    ''' </summary>
    Public Class AreaPriceMaster

        ''' <summary>
        ''' Starts as an empty string and is set only by the Friend constructor. No setter exists,
        ''' so the code cannot change after construction.
        ''' </summary>
        Private payrollTypeCode As String = ""
        ''' <summary>
        ''' Defaults to 0 when the public constructor is used. Unlike the payroll type code, it can
        ''' be overwritten later through SetUnitPrice.
        ''' </summary>
        Private unitPrice As Integer = 0        '単位単価 ×100

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Only code in the same assembly can build a filled instance this way. The public
        ''' constructor leaves both fields at their defaults, "" and 0.
        ''' </summary>
        Friend Sub New(ByVal payrollTypeCode As String, ByVal unitPrice As Integer)
            Me.payrollTypeCode = payrollTypeCode
            Me.unitPrice = unitPrice
        End Sub

        ''' <summary>給与区分コードの取得</summary>
        Public Function GetPayrollTypeCode() As String
            Return payrollTypeCode
        End Function

        ''' <summary>単位単価（×100）の取得</summary>
        Public Function GetUnitPrice() As Integer
            Return unitPrice
        End Function

        ''' <summary>単位単価（×100）のセット</summary>
        Public Sub SetUnitPrice(ByVal unitPrice As Integer)
            Me.unitPrice = unitPrice
        End Sub

    End Class

End Namespace
