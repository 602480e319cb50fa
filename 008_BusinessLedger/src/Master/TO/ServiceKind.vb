Namespace Business.Master.TO

    ''' <summary>
    ''' サービス種類。
    ''' </summary>
    Public Class ServiceKind

        Private serviceType As ServiceType
        ''' <summary>
        ''' Fixed after construction, while the kind name can still be replaced through
        ''' SetServiceKindName.
        ''' </summary>
        Private serviceKindCode As String
        Private serviceKindName As String
        ''' <summary>
        ''' Starts as "" rather than Nothing, so GetOfficeOfServiceType returns "" until
        ''' SetOfficeOfServiceType is called.
        ''' </summary>
        Private officeOfServiceType As String = ""      'サービス種類区分
        ''' <summary>
        ''' This class has no setter for it. It stays False unless code in the same assembly assigns
        ''' it, and CanAmountKindProvisionLimit returns it unchanged.
        ''' </summary>
        Friend kindProvisionLimit As Boolean = False    '種類支給限度額の対象

        Public Sub New(ByVal serviceType As ServiceType, ByVal serviceKindCode As String, ByVal serviceKindName As String)
            Me.serviceType = serviceType
            Me.serviceKindCode = serviceKindCode
            Me.serviceKindName = serviceKindName
        End Sub

        ''' <summary>サービス種類コードの取得</summary>
        Public Function GetServiceKindCode() As String
            Return serviceKindCode
        End Function

        ''' <summary>サービス種類名の取得</summary>
        Public Function GetServiceKindName() As String
            Return serviceKindName
        End Function

        ''' <summary>サービス種類名のセット</summary>
        Public Sub SetServiceKindName(ByVal serviceKindName As String)
            Me.serviceKindName = serviceKindName
        End Sub

        ''' <summary>サービス種類区分の取得</summary>
        Public Function GetOfficeOfServiceType() As String
            Return officeOfServiceType
        End Function

        ''' <summary>サービス種類区分のセット</summary>
        Public Sub SetOfficeOfServiceType(ByVal officeOfServiceType As String)
            Me.officeOfServiceType = officeOfServiceType
        End Sub

        ''' <summary>種類支給限度額の対象となるサービス種類か</summary>
        Public Function CanAmountKindProvisionLimit() As Boolean
            Return kindProvisionLimit
        End Function

    End Class

End Namespace
