' Collects the invoices listed in a grid and batch-prints them in one of two orders chosen with
' radio buttons. The caller passes in the sort item, offer service and grid through the three
' setters before the form is shown. On load, the radio captions come from the user sort list, and
' the initial choice comes from the sort item. The print button calls DoBatchPrint2. It keys every
' row into a SortedList, optionally reorders the rows by furigana, hands the list to the report
' printer and closes the form.
Option Explicit On

Imports Business.Benefit.TO
Imports Business.Benefit
Imports Business.Benefit.Impl
Imports Business.Invoice.TO
Imports Business.ControlMaster.TO
Imports Controller.Benefit
Imports Controller
Imports Common.xls


Namespace UI.Invoice
Public Class InvoiceSevenSumPrintForm

    Private Shadows creationInfo As CreationInfo = Nothing

    ''' <summary>
    ''' The value "1" starts the form in kana order; any other value, including this empty default,
    ''' starts it in insured-number order.
    ''' </summary>
    Private sortItem As String = ""

    ''' <summary>
    ''' Must be set before the print button is clicked, because the click handler calls GetOffer on
    ''' it without a null check.
    ''' </summary>
    Private offerService As InvoiceSevenOfferService = Nothing

    ''' <summary>
    ''' Must be set before printing; DoBatchPrint2 reads column 6 of every row of this grid.
    ''' </summary>
    Private dataModel As DataGridView = Nothing

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub SetSortItem(ByVal sortItem As String)
        Me.sortItem = sortItem
    End Sub

    Public Sub SetOfferService(ByVal offerService As InvoiceSevenOfferService)
        Me.offerService = offerService
    End Sub

    Public Sub SetDataModel(ByVal dataModel As DataGridView)
        Me.dataModel = dataModel
    End Sub

    Private Sub PrintForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 表示のセット
        SetDisplay()
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only the SEVEN and SEVEN_TWO offers print; for any other offer the click does nothing and
    ''' the form stays open.
    ''' </summary>
    Public Sub btn_Print_Select_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Print.Click

        '様式第七・様式第七の二・帳票出力一括印刷
        If offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.SEVEN Or _
           offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.SEVEN_TWO Then
            DoBatchPrint2()
        End If

    End Sub

    Private Sub DoBatchPrint2()

        Dim dataList As SortedList = New SortedList()
        Dim dataController As New DataController
        Dim invoiceSevenController As New Controller.Benefit.InvoiceSevenController

        ' The report printer takes this form as its owner and receives the finished list in one
        ' ReportPrint call.
        Dim reportPrint As Print.InvoiceSeven2ReportPrint = New Print.InvoiceSeven2ReportPrint(Me)

        ' 印刷対象の請求書の取得と控える
        For index As Integer = 0 To dataModel.RowCount - 1

            ' Column 6 holds the basic info object itself; the controller turns it into the style
            ' object that is printed.
            Dim displayTargetInvoiceSevenBasicInfo2 As InvoiceSevenBasicInfo2 = dataModel.Rows(index).Cells(6).Value
            Dim styleInvoiceSeven As IStyleInvoiceSeven2 = invoiceSevenController.GetStyleInvoiceSeven2(displayTargetInvoiceSevenBasicInfo2)

            Dim sbKey As New System.Text.StringBuilder

            Dim basic As InvoiceSevenBasicInfo2 = styleInvoiceSeven.GetInvoiceSevenBasicInfo()

            ' The key concatenates, in order, month, style, sequence, insurance, defrayer and
            ' insured numbers. For example, sequence 42 becomes "0000000042" and defrayer "123"
            ' becomes "123" plus five spaces, so these two parts have fixed widths.
            sbKey.Append(basic.GetServiceMonth)
            sbKey.Append(basic.GetStyleNo)
            sbKey.Append(basic.GetInvoiceYmmSeqNo.ToString("0000000000"))
            sbKey.Append(basic.GetInsuranceNo())
            sbKey.Append(basic.GetDefrayerNo().PadRight(8))
            sbKey.Append(basic.GetInsuredNo)

            ' SortedList.Add throws ArgumentException when two rows build the same key, so each
            ' grid row must yield a distinct key.
            dataList.Add(sbKey.ToString, styleInvoiceSeven)
        Next

        If rdo_Kana.Checked Then
            Dim listTmp As IList = New ArrayList()

            Dim listTmp2 As IList = New ArrayList()

            ' Entries that have furigana are ordered by the invoice group fields, then by
            ' furigana, then by insured number.
            listTmp = (From obj As IStyleInvoiceSeven2 In dataList.GetValueList().Cast(Of Object)() _
                       Where Not obj.GetInvoiceSevenBasicInfo().GetUser().GetHurigana().Equals(String.Empty) _
                       Order By obj.GetInvoiceSevenBasicInfo().GetServiceMonth(), _
                                obj.GetInvoiceSevenBasicInfo().GetStyleNo(), _
                                obj.GetInvoiceSevenBasicInfo().GetInvoiceYmmSeqNo(), _
                                obj.GetInvoiceSevenBasicInfo().GetInsuranceNo(), _
                                obj.GetInvoiceSevenBasicInfo().GetDefrayerNo().PadRight(8), _
                                obj.GetInvoiceSevenBasicInfo().GetUser().GetHurigana(), _
                                obj.GetInvoiceSevenBasicInfo().GetInsuredNo() Select obj).ToList()

            ' Entries with an empty furigana are put in the same order and are then merged into
            ' listTmp one by one below.
            listTmp2 = (From obj As IStyleInvoiceSeven2 In dataList.GetValueList().Cast(Of Object)() _
                        Where obj.GetInvoiceSevenBasicInfo().GetUser().GetHurigana().Equals(String.Empty) _
                        Order By obj.GetInvoiceSevenBasicInfo().GetServiceMonth(), _
                                 obj.GetInvoiceSevenBasicInfo().GetStyleNo(), _
                                 obj.GetInvoiceSevenBasicInfo().GetInvoiceYmmSeqNo(), _
                                 obj.GetInvoiceSevenBasicInfo().GetInsuranceNo(), _
                                 obj.GetInvoiceSevenBasicInfo().GetDefrayerNo().PadRight(8), _
                                 obj.GetInvoiceSevenBasicInfo().GetUser().GetHurigana(), _
                                 obj.GetInvoiceSevenBasicInfo().GetInsuredNo() Select obj).ToList()

            ''サービス提項目により、並び変える
            For Each target As IStyleInvoiceSeven2 In listTmp2
                Dim inserted As Boolean = False
                For indexTmp As Integer = 0 To listTmp.Count - 1
                    Dim targetTmp As IStyleInvoiceSeven2 = listTmp(indexTmp)
                    ' When the next entry belongs to the same group (month, style, sequence,
                    ' insurance, defrayer), this position is skipped. A match can therefore land
                    ' only on the last member of a group, so the target goes to the end of that
                    ' group.
                    If indexTmp < listTmp.Count - 1 Then
                        Dim nextTarget As IStyleInvoiceSeven2 = listTmp(indexTmp + 1)
                        If targetTmp.GetInvoiceSevenBasicInfo().GetServiceMonth().Equals(nextTarget.GetInvoiceSevenBasicInfo().GetServiceMonth()) AndAlso _
                           targetTmp.GetInvoiceSevenBasicInfo().GetStyleNo().Equals(nextTarget.GetInvoiceSevenBasicInfo().GetStyleNo()) AndAlso _
                           targetTmp.GetInvoiceSevenBasicInfo().GetInvoiceYmmSeqNo.Equals(nextTarget.GetInvoiceSevenBasicInfo().GetInvoiceYmmSeqNo()) AndAlso _
                           targetTmp.GetInvoiceSevenBasicInfo().GetInsuranceNo().Equals(nextTarget.GetInvoiceSevenBasicInfo().GetInsuranceNo()) AndAlso _
                           targetTmp.GetInvoiceSevenBasicInfo().GetDefrayerNo().PadRight(8).Equals(nextTarget.GetInvoiceSevenBasicInfo().GetDefrayerNo().PadRight(8)) Then
                            Continue For
                        End If
                    End If

                    ' Groups from another service month or style are skipped.
                    If (Not (target.GetInvoiceSevenBasicInfo().GetServiceMonth().Equals(targetTmp.GetInvoiceSevenBasicInfo().GetServiceMonth()) AndAlso _
                             target.GetInvoiceSevenBasicInfo().GetStyleNo().Equals(targetTmp.GetInvoiceSevenBasicInfo().GetStyleNo()))) Then
                        Continue For
                    End If

                    If (target.GetInvoiceSevenBasicInfo().GetInvoiceYmmSeqNo.Equals(targetTmp.GetInvoiceSevenBasicInfo().GetInvoiceYmmSeqNo()) AndAlso _
                        target.GetInvoiceSevenBasicInfo().GetInsuranceNo().Equals(targetTmp.GetInvoiceSevenBasicInfo().GetInsuranceNo()) AndAlso _
                        target.GetInvoiceSevenBasicInfo().GetDefrayerNo().PadRight(8).Equals(targetTmp.GetInvoiceSevenBasicInfo().GetDefrayerNo().PadRight(8))) Then
                        ' The target is inserted after the last group member. Earlier targets of
                        ' the same group are already in the list, so targets without furigana keep
                        ' their insured-number order behind the ones with furigana.
                        listTmp.Insert(indexTmp + 1, target)
                        inserted = True
                        Exit For
                    End If

                Next

                ' A group with no entry in the list gets this entry placed in key order.
                If Not inserted Then
                    ' pos defaults to the end of the list. It moves to the first entry whose key
                    ' position in dataList is after the target's, so the list keeps the key order.
                    Dim pos As Integer = listTmp.Count
                    For indexTmp As Integer = 0 To listTmp.Count - 1
                        If dataList.IndexOfValue(listTmp(indexTmp)) > dataList.IndexOfValue(target) Then
                            pos = indexTmp
                            Exit For
                        End If
                    Next
                    listTmp.Insert(pos, target)
                End If
            Next

            ' In kana mode the merged list is printed: grouped by invoice, with furigana order
            ' inside each group.
            reportPrint.ReportPrint(listTmp)
        Else
            ' Otherwise the rows print in SortedList key order, which ends with the insured
            ' number.
            reportPrint.ReportPrint(dataList.GetValueList)
        End If

        ' The form closes after printing in both modes.
        Me.Close()

    End Sub

    ''' <summary>
    ''' 表示のセットを行うメソッド
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetDisplay()

        ' データコントローラのインスタンスを取得
        Dim dataController As New Controller.Benefit.DataController

        ' 被保険者ソート条件を取得
        Dim listUS As IList = dataController.GetUserListSorts()

        Dim msg As String = "で印刷"


        ' Only the first two sort entries are used, for kana and insured number; with fewer
        ' entries, the remaining caption keeps its designer text.
        For index As Integer = 0 To listUS.Count - 1
            Dim US As CodeName = listUS(index)
            Select Case index
                Case 0
                    rdo_Kana.Text = US.GetName() & msg
                Case 1
                    rdo_HiHokensyaNo.Text = US.GetName() & msg
            End Select
        Next

        '初期表示セット
        If sortItem = "1" Then
            ' A sort item of "1" selects the kana button and gives it focus; anything else selects
            ' insured-number order.
            rdo_Kana.Checked = True
            rdo_Kana.Focus()
        Else
            rdo_HiHokensyaNo.Checked = True
            rdo_HiHokensyaNo.Focus()
        End If

    End Sub

End Class
End Namespace
