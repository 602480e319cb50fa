''' <summary>
''' 送信ファイル情報を格納する
''' </summary>
Public Class SenderFile

    ''' <summary>
    ''' Nothing until SetSenderFileHeader is called. The element count, the three positional getters
    ''' and CreateClaimYear all dereference it, so calling them first throws a
    ''' NullReferenceException.
    ''' </summary>
    Private header As String() = Nothing
    ''' <summary>
    ''' Created up front, so GetSenderFileDetailCount returns 0 on a fresh instance; detail strings
    ''' are kept in the order they were added.
    ''' </summary>
    Private details As System.Collections.IList = New System.Collections.ArrayList()
    ''' <summary>
    ''' Stays Nothing until SetClaimYear is called; CreateClaimYear does not fill it.
    ''' </summary>
    Private claimYear As ClaimYear = Nothing

    ''' <summary>
    ''' 送信ファイルのヘッダー情報のデータを返す
    ''' </summary>
    ''' <returns>送信ファイルのヘッダー情報のデータ</returns>
    Public Function GetSenderFileHeader() As String()
        Return header
    End Function

    ''' <summary>
    ''' 送信ファイルのヘッダー要素数を返す
    ''' </summary>
    ''' <returns>送信ファイルのヘッダー要素数</returns>
    Public Function GetSenderFileHeaderElementCount() As Integer
        Return header.Length
    End Function

    ''' <summary>
    ''' 送信ファイルのデータ識別番号を返す
    ''' </summary>
    ''' <returns>送信ファイルのデータ識別番号</returns>
    Public Function GetSenderFileHeaderDataKind() As String
        ' Header fields are read by fixed position: 4 for the data kind, 7 for the office number
        ' and 10 for the claim month. A header with fewer than 11 elements makes
        ' GetSenderFileHeaderClaimMonth throw an IndexOutOfRangeException.
        Return header(4)
    End Function

    ''' <summary>
    ''' 送信ファイルの事業所番号を返す
    ''' </summary>
    ''' <returns>送信ファイルの事業所番号</returns>
    Public Function GetSenderFileHeaderOfficeNo() As String
        Return header(7)
    End Function

    ''' <summary>
    ''' 送信ファイルの処理年月を返す
    ''' </summary>
    ''' <returns>送信ファイルの処理年月</returns>
    Public Function GetSenderFileHeaderClaimMonth() As String
        Return header(10)
    End Function

    ''' <summary>
    ''' 送信ファイルの請求年情報を返す
    ''' </summary>
    ''' <returns>送信ファイルの請求年情報</returns>
    Public Function GetClaimYear() As ClaimYear
        Return claimYear
    End Function

    ''' <summary>
    ''' 送信ファイルの詳細情報のデータを返す
    ''' </summary>
    ''' <returns>送信ファイルの詳細情報のデータ</returns>
    Public Function GetSenderFileDetails() As System.Collections.IList
        ' Returns the list itself rather than a copy, so items a caller adds through it also show
        ' in GetSenderFileDetailCount.
        Return details
    End Function

    ''' <summary>
    ''' 送信ファイルの詳細情報の追加件数を返す
    ''' </summary>
    ''' <returns>送信ファイルの詳細情報の追加件数</returns>
    Public Function GetSenderFileDetailCount() As Integer
        Return details.Count
    End Function

    ''' <summary>
    ''' 送信ファイルのヘッダー情報を設定する
    ''' </summary>
    ''' <param name="header">送信ファイルのヘッダー情報のデータ</param>
    Public Sub SetSenderFileHeader(header As String())
        ' Stores the array reference without checking its length.
        Me.header = header
    End Sub

    ''' <summary>
    ''' 送信ファイルの詳細データを追加する
    ''' </summary>
    ''' <param name="detail">送信ファイルの詳細データ</param>
    Public Sub AddSenderFileDetails(detail As String)
        details.Add(detail)
    End Sub

    ''' <summary>
    ''' 請求年情報を設定する
    ''' </summary>
    ''' <param name="claimYear">送信ファイルの請求年情報</param>
    Public Sub SetClaimYear(claimYear As ClaimYear)
        Me.claimYear = claimYear
    End Sub

    ''' <summary>
    ''' 請求年情報を生成する
    ''' </summary>
    ''' <returns>ヘッダー情報から作成した請求年情報</returns>
    Public Function CreateClaimYear() As ClaimYear

        ' Builds a new object from the header each time it is called. The result is not stored, so
        ' a caller that needs it later must pass it to SetClaimYear.
        Dim claimYear As New ClaimYear
        claimYear.SetOfficeNo(GetSenderFileHeaderOfficeNo())
        claimYear.SetClaimMonth(GetSenderFileHeaderClaimMonth())
        ' The service month is a fixed constant and is not read from the header.
        claimYear.SetServiceMonth("999912")
        claimYear.SetExchangeInfoIdentificationNo(GetIdentificationNo(GetSenderFileHeaderDataKind()))
        Return claimYear

    End Function

    ''' <summary>
    ''' 交換情報識別番号を返す
    ''' </summary>
    ''' <param name="dataKind">データ識別番号</param>
    ''' <returns>交換情報識別番号</returns>
    Private Function GetIdentificationNo(dataKind As String) As String

        ' Only three data kinds are mapped; any other value, including an empty one, gives
        ' String.Empty as the identification number.
        Select Case dataKind
            Case "711"
                Return "7111"
            Case "821"
                Return "8121"
            Case "71B"
                Return "71B1"
            Case Else
                Return String.Empty
        End Select

    End Function

End Class
