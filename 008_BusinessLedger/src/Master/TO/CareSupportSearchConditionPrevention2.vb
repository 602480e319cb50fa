Namespace Business.Master.TO

    ''' <summary>
    ''' 介護予防支援（様式第七の二）のサービスコード検索条件。画面の選択値を項目名（引数名）ごとに持つ。
    ''' サービスマスタの検索条件（T1MST06 の項目名・値）がすべて一致するサービスコードが選ばれる。
    ''' </summary>
    Public Class CareSupportSearchConditionPrevention2

        ''' <summary>
        ''' Keys are the constructor's parameter names and every value is stored as a string or
        ''' Nothing. Unlike the nursing condition, no value here is converted into a list.
        ''' </summary>
        Friend values As New Hashtable

        ''' <summary>
        ''' Each argument is stored unchanged under its own name. All nine keys exist after
        ''' construction, even for arguments passed as Nothing.
        ''' </summary>
        Public Sub New(ByVal nursingPreventionSupportExpense As String, ByVal specialArea As String, ByVal littleOfficeType As String, _
                       ByVal nakayamaType As String, ByVal firstTime As String, ByVal serviceOfficeContent As String, _
                       ByVal entrustCooperate As String, ByVal eldabuNotadmini As String, ByVal workNotPlan As String)
            values("nursingPreventionSupportExpense") = nursingPreventionSupportExpense
            values("specialArea") = specialArea
            values("littleOfficeType") = littleOfficeType
            values("nakayamaType") = nakayamaType
            values("firstTime") = firstTime
            values("serviceOfficeContent") = serviceOfficeContent
            values("entrustCooperate") = entrustCooperate
            values("eldabuNotadmini") = eldabuNotadmini
            values("workNotPlan") = workNotPlan
        End Sub

    End Class

End Namespace
