' Declares five queries and one update. Creation users and conditions are looked up by serviceYmm,
' consult rows and benefit rates by an InvoiceSevenSOResult, and HokensyaNo by serviceYmm plus a
' creation user. UpdateCreationConsult is the only write and takes an IDbTransaction. Every other
' method reads on an IDbConnection and returns an untyped IList.
Imports Business.Benefit.TO

Public Interface IInvoiceSevenSOCreationInfoDAO
    
#Region "FindCreationUser"

    Function FindCreationUser(ByRef con As IDbConnection, _
                              ByVal serviceYmm As String) As IList

#End Region

#Region " [SO] FindConditionSO "

    Function FindConditionSO(ByRef con As IDbConnection, _
                             ByVal serviceYmm As String) As IList

#End Region

#Region " FindCreationConsult "

    Function FindCreationConsult(ByRef con As IDbConnection, _
                                 ByVal result As InvoiceSevenSOResult) As IList

#End Region

#Region " UpdateCreationConsult "

    Sub UpdateCreationConsult(ByRef tx As IDbTransaction, _
                              ByVal info As InvoiceSevenSOConsult)

#End Region

#Region " FindHokensyaNo "

    Function FindHokensyaNo(ByRef con As IDbConnection, _
                            ByVal serviceYmm As String, _
                            ByVal info As InvoiceSevenSOCreationUser) As IList

#End Region

#Region " FindBenefitRates "

    Function FindBenefitRates(ByRef con As IDbConnection, _
                              ByVal result As InvoiceSevenSOResult) As IList

#End Region


End Interface
