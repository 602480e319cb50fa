Namespace Business.Master.TO

    ''' <summary>
    ''' 居宅介護支援（様式第七）のサービスコード検索条件。画面の選択値を項目名（引数名）ごとに持つ。
    ''' サービスマスタの検索条件（T1MST06 の項目名・値）がすべて一致するサービスコードが選ばれる。
    ''' </summary>
    Public Class CareSupportSearchConditionNursing2

        ''' <summary>
        ''' Keys are the constructor's parameter names, and every key is present even when its value
        ''' is Nothing. Most values are strings, but serviceOfferContent is an IList and
        ''' serviceUseCondition may be an IList. Code reading this table must check the type before
        ''' using a value.
        ''' </summary>
        Friend values As New Hashtable

        ''' <summary>
        ''' serviceUseCondition（退院・退所加算）は 2018/04 以降チェックボックス5個の "0"/"1" 並びで渡り、
        ''' チェックされた位置 "1"～"5" のリストとして持つ。serviceOfferContent は選択コードのリスト。
        ''' </summary>
        Public Sub New(ByVal acceptUserCount As String, ByVal specialArea As String, ByVal managementStandard As String, ByVal specialOfficeType As String, _
                       ByVal firstTime As String, ByVal careStateKaindCode As String, ByVal littleOfficeType As String, ByVal medicineType As String, _
                       ByVal serviceUseCondition As String, ByVal serviceOfferContent As IList, ByVal nakayamaType As String, ByVal zaitakuType As String, _
                       ByVal fukugoType As String, ByVal ttjgskytType As String, ByVal tercare As String, ByVal ttjgskytType123 As String, _
                       ByVal tuuinRen As String, ByVal eldabuNotadmini As String, ByVal smbuild As String, ByVal workNotPlan As String)
            values("acceptUserCount") = acceptUserCount
            values("specialArea") = specialArea
            values("managementStandard") = managementStandard
            values("specialOfficeType") = specialOfficeType
            values("firstTime") = firstTime
            values("careStateKaindCode") = careStateKaindCode
            values("littleOfficeType") = littleOfficeType
            values("medicineType") = medicineType
            ' Only a string of exactly five characters is turned into a position list. Nothing, or
            ' a string of any other length, is stored unchanged. For example, "01001" becomes the
            ' list {"2", "5"}, and "00000" becomes an empty list, not Nothing.
            If serviceUseCondition IsNot Nothing AndAlso serviceUseCondition.Length = 5 Then
                Dim positions As IList = New ArrayList
                For i As Integer = 1 To 5
                    ' Mid is 1-based, so i is the checkbox position itself. Only the character "1"
                    ' counts; "0" or any other character is skipped.
                    If Mid(serviceUseCondition, i, 1) = "1" Then positions.Add(i.ToString())
                Next
                values("serviceUseCondition") = positions
            Else
                values("serviceUseCondition") = serviceUseCondition
            End If
            ' The caller's list is stored by reference, so later changes the caller makes to it
            ' are seen through this table.
            values("serviceOfferContent") = serviceOfferContent
            values("nakayamaType") = nakayamaType
            values("zaitakuType") = zaitakuType
            values("fukugoType") = fukugoType
            values("ttjgskytType") = ttjgskytType
            values("tercare") = tercare
            values("ttjgskytType123") = ttjgskytType123
            values("tuuinRen") = tuuinRen
            values("eldabuNotadmini") = eldabuNotadmini
            values("smbuild") = smbuild
            values("workNotPlan") = workNotPlan
        End Sub

    End Class

End Namespace
