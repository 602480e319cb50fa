' Declares one query, returning an untyped IList, filtered by serviceYmm, code and
' serviceKindCode.
Imports Business.Benefit.TO


Public Interface IInvoiceSevenCreationInfoDAO

    Function FindCreationUser2(ByRef con As IDbConnection, _
                     ByVal serviceYmm As String, _
                     ByVal code As String, _
                     ByVal serviceKindCode As String) As IList

End Interface
