Namespace Business.Ledger.MOffice.TO

    ''' <summary>
    ''' 介護支援専門員。
    ''' </summary>
    Public Class CareManager

        ''' <summary>
        ''' Holds one care manager's number, name and office number; these are set at construction
        ''' and read through getters.
        ''' </summary>
        Private careManagerNo As String = ""
        Private careManagerName As String = ""
        Private commitmentOfficeNo As String = ""

        ''' <summary>番号だけの介護支援専門員（画面の空欄用）</summary>
        Public Sub New(ByVal careManagerNo As String)
            ' Name and office number stay "", so code that reads them gets empty strings rather
            ' than Nothing.
            Me.careManagerNo = careManagerNo
        End Sub

        ''' <summary>
        ''' OfficeLedgerDAO.FindOffice calls this with the number of the office being loaded as
        ''' commitmentOfficeNo.
        ''' </summary>
        Friend Sub New(ByVal careManagerNo As String, ByVal careManagerName As String, ByVal commitmentOfficeNo As String)
            Me.careManagerNo = careManagerNo
            Me.careManagerName = careManagerName
            Me.commitmentOfficeNo = commitmentOfficeNo
        End Sub

        ''' <summary>介護支援専門員番号の取得</summary>
        Public Function GetCareManagerNo() As String
            Return careManagerNo
        End Function

        ''' <summary>介護支援専門員名の取得</summary>
        Public Function GetCareManagerName() As String
            Return careManagerName
        End Function

        ''' <summary>所属事業所番号の取得</summary>
        Public Function GetCommitmentOfficeNo() As String
            Return commitmentOfficeNo
        End Function

    End Class

End Namespace
