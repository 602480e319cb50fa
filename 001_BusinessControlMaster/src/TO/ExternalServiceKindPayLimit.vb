Namespace [TO]

    ''' <summary>
    ''' 域外利用支給限度基準額マスタの1件（サービス種類・要介護状態区分ごとの限度単位数）を表すTOです。
    ''' </summary>
    Public Class ExternalServiceKindPayLimit

        ''' <summary>
        ''' These fields are written only in the constructor and read only by the getters, so an
        ''' instance never changes after it is made.
        ''' </summary>
        Private serviceKindCode As String   'サービス種類コード
        Private careStateCode As String     '要介護状態区分コード
        Private startMonth As String        '適用開始年月
        Private endMonth As String          '適用終了年月
        ''' <summary>
        ''' Filled from DB_SKYGND_SUU through DBUtil.ToInt in ExternalServiceKindPayLimitMasterDAO.
        ''' </summary>
        Private limitUnitage As Integer     '限度単位数

        ''' <summary>
        ''' 域外利用支給限度基準額マスタ項目を生成します。
        ''' </summary>
        Public Sub New(ByVal serviceKindCode As String, ByVal careStateCode As String, _
                       ByVal startMonth As String, ByVal endMonth As String, ByVal limitUnitage As Integer)
            ' Argument order is service kind, care state, start, end, limit, matching the DAO's
            ' column order; the two codes and the two months are all Strings, so swapping them
            ' would still compile.
            Me.serviceKindCode = serviceKindCode
            Me.careStateCode = careStateCode
            Me.startMonth = startMonth
            Me.endMonth = endMonth
            Me.limitUnitage = limitUnitage
        End Sub

        ''' <summary>
        ''' サービス種類コードを取得します。
        ''' </summary>
        Public Function GetServiceKindCode() As String
            Return serviceKindCode
        End Function

        ''' <summary>
        ''' 要介護状態区分コードを取得します。
        ''' </summary>
        Public Function GetCareStateCode() As String
            Return careStateCode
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

        ''' <summary>
        ''' 限度単位数を取得します。
        ''' </summary>
        Public Function GetLimitUnitage() As Integer
            Return limitUnitage
        End Function

    End Class

End Namespace
