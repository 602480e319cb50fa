Namespace [TO]

    ''' <summary>
    ''' 識別番号マスタ（交換情報識別番号）の1件を表すTOです。
    ''' </summary>
    Public Class IdentificationNo

        Private no As String                '交換情報識別番号
        Private styleNo As String           '様式番号
        Private startMonth As String        '適用開始年月
        Private endMonth As String          '適用終了年月

        ''' <summary>
        ''' 識別番号マスタ項目を生成します。
        ''' </summary>
        ''' <param name="no">交換情報識別番号</param>
        ''' <param name="styleNo">様式番号</param>
        ''' <param name="startMonth">適用開始年月（yyyyMM）</param>
        ''' <param name="endMonth">適用終了年月（yyyyMM）</param>
        Public Sub New(ByVal no As String, ByVal styleNo As String, ByVal startMonth As String, ByVal endMonth As String)
            Me.no = no
            Me.styleNo = styleNo
            Me.startMonth = startMonth
            Me.endMonth = endMonth
        End Sub

        ''' <summary>
        ''' 交換情報識別番号を取得します。
        ''' </summary>
        Public Function GetNo() As String
            Return no
        End Function

        ''' <summary>
        ''' 様式番号を取得します。
        ''' </summary>
        Public Function GetStyleNo() As String
            Return styleNo
        End Function

        ''' <summary>
        ''' 適用開始年月を取得します。
        ''' </summary>
        Public Function GetStartMonth() As String
            Return startMonth
        End Function

        ''' <summary>
        ''' 適用終了年月を取得します。
        ''' </summary>
        Public Function GetEndMonth() As String
            Return endMonth
        End Function

    End Class

End Namespace
