Namespace [TO]

    ''' <summary>
    ''' コード区分マスタ（Code1Name・Code2Name）の1件を表すTOです。
    ''' </summary>
    Public Class CodeName

        Private code As String              'コード
        Private name As String              '名称
        Private startDate As String         '適用開始年月
        Private endDate As String           '適用終了年月

        ''' <summary>
        ''' コード区分マスタ項目を生成します。
        ''' </summary>
        ''' <param name="code">コード</param>
        ''' <param name="name">名称</param>
        ''' <param name="startDate">適用開始年月（yyyyMM）</param>
        ''' <param name="endDate">適用終了年月（yyyyMM）</param>
        Public Sub New(ByVal code As String, ByVal name As String, ByVal startDate As String, ByVal endDate As String)
            Me.code = code
            Me.name = name
            Me.startDate = startDate
            Me.endDate = endDate
        End Sub

        ''' <summary>
        ''' コードを取得します。
        ''' </summary>
        Public Function GetCode() As String
            Return code
        End Function

        ''' <summary>
        ''' 名称を取得します。
        ''' </summary>
        Public Function GetName() As String
            Return name
        End Function

        ''' <summary>
        ''' 適用開始年月を取得します。
        ''' </summary>
        Public Function GetStartDate() As String
            Return startDate
        End Function

        ''' <summary>
        ''' 適用終了年月を取得します。
        ''' </summary>
        Public Function GetEndDate() As String
            Return endDate
        End Function

    End Class

End Namespace
