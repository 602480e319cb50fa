' Holds one row of the invoice-seven list and checks that care managers exist before a
' care-management run. InvoiceSeven is a plain holder: each field has one getter and one setter,
' and nothing is derived or validated. The strings start as empty strings, CheckFlg starts as
' False, and User starts as Nothing until SetUser is called. InvoiceSevenDataValidator's one
' shared check builds an offer service from the month and kind code, and it fails only for the
' care-management-creation offer.
Namespace Global.Business.Benefit.TO
Public Class InvoiceSeven
    Private CheckFlg As Boolean = False
    Private Name As String = ""
    Private InsuredNo As String = ""
    Private InsuranceNo As String = ""
    Private CareStateKaindName As String = ""
    Private ChargeCareManagerNumber As String = ""
    Private ContractDate As String = ""
    ''' <summary>
    ''' User stays Nothing unless SetUser is called, so callers of GetUser must allow for a null
    ''' result.
    ''' </summary>
    Private User As Business.Benefit.TO.InvoiceSevenCreationUser
    Private Hurigana As String = ""


    Public Function GetCheckFlg() As Boolean
        Return CheckFlg
    End Function
    Public Function GetName() As String
        Return Name
    End Function
    Public Function GetInsuredNo() As String
        Return InsuredNo
    End Function
    Public Function GetInsuranceNo() As String
        Return InsuranceNo
    End Function
    Public Function GetCareStateKaindName() As String
        Return CareStateKaindName
    End Function
    Public Function GetChargeCareManagerNumber() As String
        Return ChargeCareManagerNumber
    End Function
    Public Function GetContractDate() As String
        Return ContractDate
    End Function
    Public Function GetUser() As Business.Benefit.TO.InvoiceSevenCreationUser
        Return User
    End Function
    Public Function GetHurigana() As String
        Return Hurigana
    End Function

    Public Sub SetCheckFlg(ByVal checkFlg As Boolean)
        ' VB names are case-insensitive, so the parameter checkFlg hides the field CheckFlg; Me.
        ' is what makes this assign the field instead of the parameter, and the other setters rely
        ' on the same pattern.
        Me.CheckFlg = checkFlg
    End Sub
    Public Sub SetName(ByVal name As String)
        Me.Name = name
    End Sub
    Public Sub SetInsuredNo(ByVal insuredNo As String)
        Me.InsuredNo = insuredNo
    End Sub
    Public Sub SetInsuranceNo(ByVal insuranceNo As String)
        Me.InsuranceNo = insuranceNo
    End Sub
    Public Sub SetCareStateKaindName(ByVal careStateKaindName As String)
        Me.CareStateKaindName = careStateKaindName
    End Sub
    Public Sub SetChargeCareManagerNumber(ByVal chargeCareManagerNumber As String)
        Me.ChargeCareManagerNumber = chargeCareManagerNumber
    End Sub
    Public Sub SetContractDate(ByVal contractDate As String)
        Me.ContractDate = contractDate
    End Sub
    Public Sub SetUser(ByVal user As Business.Benefit.TO.InvoiceSevenCreationUser)
        Me.User = user
    End Sub
    Public Sub SetHurigana(ByVal hurigana As String)
        Me.Hurigana = hurigana
    End Sub
End Class

End Namespace

Namespace UI.Benefit
''' <summary>
''' 入力チェッククラス
''' </summary>
Public Class InvoiceSevenDataValidator
    ''' <summary>
    ''' 指定された支給限度管理期間に有効なケアマネージャー情報が存在していることを確認します。
    ''' </summary>
    Public Shared Sub CheckExistCareManager(ByVal serviceMonth As String, ByVal serviceKindCode As String)
        ' The offer is decided by InvoiceSevenOfferService from the service month and service kind
        ' code passed in.
        Dim offerService As Business.Benefit.TO.InvoiceSevenOfferService = New Business.Benefit.TO.InvoiceSevenOfferService(serviceMonth, serviceKindCode)
        ' Only the care-management-creation offer needs a care manager, so every other offer
        ' returns without checking.
        If offerService.GetOffer().Equals(Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.CareManagmentCreation) Then
            ' An empty care-manager list raises InvalidDataException with message code WKW053,
            ' which callers catch and display.
            If Business.Benefit.CareManagerInfo.GetCareManagers().Count < 1 Then
                Throw New InvalidDataException("WKW053")
            End If
        End If
    End Sub
    Public Sub New()
    End Sub

End Class
End Namespace
