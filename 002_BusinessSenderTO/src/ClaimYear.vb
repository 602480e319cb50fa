''' <summary>
''' 請求年度（T3INF01）の1レコードを格納する
''' </summary>
Public Class ClaimYear

    ''' <summary>
    ''' Every field starts at String.Empty or 0, so a getter called before its setter returns an
    ''' empty value rather than Nothing.
    ''' </summary>
    Private officeNo As String = String.Empty                       '事業所番号
    ''' <summary>
    ''' Stays 0 until SetInvoiceYmmSeqNo is called, so a record whose sequence number was never
    ''' loaded cannot be told apart from one whose number really is 0.
    ''' </summary>
    Private invoiceYmmSeqNo As Integer = 0                          '請求年月順序番号
    Private exchangeInfoIdentificationNo As String = String.Empty   '交換情報識別番号
    Private serviceMonth As String = String.Empty                   'サービス提供年月
    ''' <summary>
    ''' Until SetClaimMonth is called this holds String.Empty, not "999999", so a record that was
    ''' never filled in does not match the unsent marker.
    ''' </summary>
    Private claimMonth As String = String.Empty                     '請求年月（未送信は"999999"）
    Private claimDate As String = String.Empty                      '送信日時
    Private claimFileName As String = String.Empty                  '送信ファイル名
    Private claimVersion As String = String.Empty                   '送信バージョン

    ''' <summary>
    ''' 事業所番号を返す
    ''' </summary>
    Public Function GetOfficeNo() As String
        Return officeNo
    End Function

    ''' <summary>
    ''' 請求年月順序番号を返す
    ''' </summary>
    Public Function GetInvoiceYmmSeqNo() As Integer
        Return invoiceYmmSeqNo
    End Function

    ''' <summary>
    ''' 交換情報識別番号を返す
    ''' </summary>
    Public Function GetExchangeInfoIdentificationNo() As String
        Return exchangeInfoIdentificationNo
    End Function

    ''' <summary>
    ''' サービス提供年月を返す
    ''' </summary>
    Public Function GetServiceMonth() As String
        Return serviceMonth
    End Function

    ''' <summary>
    ''' 請求年月を返す
    ''' </summary>
    Public Function GetClaimMonth() As String
        Return claimMonth
    End Function

    ''' <summary>
    ''' 送信日時を返す
    ''' </summary>
    Public Function GetClaimDate() As String
        Return claimDate
    End Function

    ''' <summary>
    ''' 送信ファイル名を返す
    ''' </summary>
    Public Function GetClaimFileName() As String
        Return claimFileName
    End Function

    ''' <summary>
    ''' 送信バージョンを返す
    ''' </summary>
    Public Function GetClaimVersion() As String
        Return claimVersion
    End Function

    ''' <summary>
    ''' 事業所番号を設定する
    ''' </summary>
    Public Sub SetOfficeNo(ByVal officeNo As String)
        ' The setters store their argument as given, with no validation or trimming; passing
        ' Nothing replaces the empty default with Nothing.
        Me.officeNo = officeNo
    End Sub

    ''' <summary>
    ''' 請求年月順序番号を設定する
    ''' </summary>
    Public Sub SetInvoiceYmmSeqNo(ByVal invoiceYmmSeqNo As Integer)
        Me.invoiceYmmSeqNo = invoiceYmmSeqNo
    End Sub

    ''' <summary>
    ''' 交換情報識別番号を設定する
    ''' </summary>
    Public Sub SetExchangeInfoIdentificationNo(ByVal exchangeInfoIdentificationNo As String)
        Me.exchangeInfoIdentificationNo = exchangeInfoIdentificationNo
    End Sub

    ''' <summary>
    ''' サービス提供年月を設定する
    ''' </summary>
    Public Sub SetServiceMonth(ByVal serviceMonth As String)
        Me.serviceMonth = serviceMonth
    End Sub

    ''' <summary>
    ''' 請求年月を設定する
    ''' </summary>
    Public Sub SetClaimMonth(ByVal claimMonth As String)
        Me.claimMonth = claimMonth
    End Sub

    ''' <summary>
    ''' 送信日時を設定する
    ''' </summary>
    Public Sub SetClaimDate(ByVal claimDate As String)
        Me.claimDate = claimDate
    End Sub

    ''' <summary>
    ''' 送信ファイル名を設定する
    ''' </summary>
    Public Sub SetClaimFileName(ByVal claimFileName As String)
        Me.claimFileName = claimFileName
    End Sub

    ''' <summary>
    ''' 送信バージョンを設定する
    ''' </summary>
    Public Sub SetClaimVersion(ByVal claimVersion As String)
        ' Like every setter here, this overwrites the field outright, so a record filled in stages
        ' keeps whichever value was set last.
        Me.claimVersion = claimVersion
    End Sub

End Class
