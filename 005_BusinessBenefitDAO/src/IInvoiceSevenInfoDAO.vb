' Declares persistence for InvoiceSevenBasicInfo2 across three record groups: basic, detail and
' summary. Each group has an Insert, an Insert...Seven and a Delete...Seven, all running inside a
' caller's IDbTransaction. Every write receives only that one InvoiceSevenBasicInfo2, so detail
' and summary writes get their data through it alone. The single read uses an IDbConnection and a
' key object.
Imports Business.Benefit.TO

Public Interface IInvoiceSevenInfoDAO

#Region "FindInvoiceSevenBasicInfo2"

    ''' <summary>
    ''' Returns an untyped IList rather than one object, so several rows can come back for one key.
    ''' </summary>
    Function FindInvoiceSevenBasicInfo2(ByRef con As IDbConnection, _
                                      ByVal pkBasic As InvoiceSevenBasicInfo2) As IList


#End Region

#Region "InsertBasicInfo"

    Sub InsertBasicInfo(ByRef tx As IDbTransaction, _
                         ByVal basic As InvoiceSevenBasicInfo2)

#End Region

#Region "InsertBasicInfoSeven"

    Sub InsertBasicInfoSeven(ByRef tx As IDbTransaction, _
                         ByVal basic As InvoiceSevenBasicInfo2)

#End Region

#Region "DeleteBasicInfoSeven"

    Sub DeleteBasicInfoSeven(ByRef tx As IDbTransaction, _
                          ByVal basic As InvoiceSevenBasicInfo2)

#End Region

#Region "InsertDetailInfo"

    Sub InsertDetailInfo(ByRef tx As IDbTransaction, _
                         ByVal basic As InvoiceSevenBasicInfo2)

#End Region

#Region "InsertDetailInfoSeven"

    Sub InsertDetailInfoSeven(ByRef tx As IDbTransaction, _
                         ByVal basic As InvoiceSevenBasicInfo2)

#End Region

#Region "DeleteDetailInfoSeven"

    Sub DeleteDetailInfoSeven(ByRef tx As IDbTransaction, _
                          ByVal basic As InvoiceSevenBasicInfo2)

#End Region

#Region "InsertSummaryInfo"

    Sub InsertSummaryInfo(ByRef tx As IDbTransaction, _
                          ByVal basic As InvoiceSevenBasicInfo2)

#End Region

#Region "InsertSummaryInfoSeven"

    Sub InsertSummaryInfoSeven(ByRef tx As IDbTransaction, _
                          ByVal basic As InvoiceSevenBasicInfo2)

#End Region

#Region "DeleteSummaryInfoSeven"

    Sub DeleteSummaryInfoSeven(ByRef tx As IDbTransaction, _
                          ByVal basic As InvoiceSevenBasicInfo2)

#End Region


End Interface
