Namespace [TO]

    ''' <summary>
    ''' 支給限度基準額マスタの1件（要介護状態区分ごとの区分支給限度基準額）を表すTOです。
    ''' </summary>
    Public Class DivisionPayLimit

        Private careStateCode As String     '要介護状態区分コード
        Private startMonth As String        '適用開始年月
        ''' <summary>
        ''' Holds DB_TKYEND_YMM; rows loaded by FindRecentDivisionPayLimit always carry
        ''' RecentEndMonth here because of that query's WHERE clause.
        ''' </summary>
        Private endMonth As String          '適用終了年月（'99999999'＝その後）
        ''' <summary>
        ''' Filled from DB_SKYGND_SUU through DBUtil.ToInt in DivisionPayLimitMasterDAO.
        ''' </summary>
        Private limitUnitage As Integer     '区分支給限度基準額（単位）

        ''' <summary>
        ''' 支給限度基準額マスタ項目を生成します。
        ''' </summary>
        Public Sub New(ByVal careStateCode As String, ByVal startMonth As String, _
                       ByVal endMonth As String, ByVal limitUnitage As Integer)
            Me.careStateCode = careStateCode
            Me.startMonth = startMonth
            Me.endMonth = endMonth
            Me.limitUnitage = limitUnitage
        End Sub

    End Class

End Namespace
