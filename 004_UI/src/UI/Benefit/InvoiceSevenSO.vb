' Holds one entry of an insured-person list: a selection flag, the name and its kana reading,
' insured and certificate numbers, care state name, insurer number and the creating user. Each
' value sits in a private field and is read or written only through its own Get/Set pair, and no
' setter checks or converts its input.
Namespace UI.Benefit
''' <summary>
''' 請求書7SO一覧クラス
''' </summary>
Public Class InvoiceSevenSO

    '選択されているかどうか
    Private CheckFlg As Boolean = False
    '被保険者氏名
    Private Name As String = ""
    '被保険者番号
    Private InsuredNo As String = ""
    '被保険者証番号
    Private InsuranceNo As String = ""
    '要介護状態区分
    Private CareStateKaindName As String = ""
    '保険者番号
    Private HokensyaNo As String = ""
    '作成ユーザー
    Private User As Business.Benefit.TO.InvoiceSevenSOCreationUser
    'フリガナ
    Private Hurigana As String = ""

    '#### get系 ####
    '選択されているかどうか
    Public Function GetCheckFlg() As Boolean
        ' The flag starts as False, so a new entry reads as unselected until SetCheckFlg(True) is
        ' called.
        Return CheckFlg
    End Function
    '被保険者氏名
    Public Function GetName() As String
        Return Name
    End Function
    '被保険者番号
    Public Function GetInsuredNo() As String
        Return InsuredNo
    End Function
    '被保険者証番号
    Public Function GetInsuranceNo() As String
        Return InsuranceNo
    End Function
    '要介護状態区分
    Public Function GetCareStateKaindName() As String
        Return CareStateKaindName
    End Function
    '保険者番号
    Public Function GetHokensyaNo() As String
        Return HokensyaNo
    End Function
    '作成ユーザー
    Public Function GetUser() As Business.Benefit.TO.InvoiceSevenSOCreationUser
        ' User has no initial value, so this returns Nothing until SetUser has been called.
        Return User
    End Function
    'フリガナ
    Public Function GetHurigana() As String
        Return Hurigana
    End Function


    '#### set系 ####
    '選択されているかどうか
    Public Sub SetCheckFlg(ByVal checkFlg As Boolean)
        ' Me is required here because Visual Basic ignores case, so without it the parameter would
        ' be assigned to itself and the field would not change.
        Me.CheckFlg = checkFlg
    End Sub
    '被保険者氏名
    Public Sub SetName(ByVal name As String)
        Me.Name = name
    End Sub
    '被保険者番号
    Public Sub SetInsuredNo(ByVal insuredNo As String)
        Me.InsuredNo = insuredNo
    End Sub
    '被保険者証番号
    Public Sub SetInsuranceNo(ByVal insuranceNo As String)
        Me.InsuranceNo = insuranceNo
    End Sub
    '要介護状態区分
    Public Sub SetCareStateKaindName(ByVal careStateKaindName As String)
        Me.CareStateKaindName = careStateKaindName
    End Sub
    '保険者番号
    Public Sub SetHokensyaNo(ByVal hokensyaNo As String)
        Me.HokensyaNo = hokensyaNo
    End Sub
    '作成ユーザー
    Public Sub SetUser(ByVal user As Business.Benefit.TO.InvoiceSevenSOCreationUser)
        Me.User = user
    End Sub
    'フリガナ
    Public Sub SetHurigana(ByVal hurigana As String)
        Me.Hurigana = hurigana
    End Sub

End Class
End Namespace
