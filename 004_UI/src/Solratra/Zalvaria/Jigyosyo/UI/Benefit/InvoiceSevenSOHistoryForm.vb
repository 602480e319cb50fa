' Lets the user pick one invoice seven SO claim year for a given service month, either the single
' untransmitted year or a transmitted one from a history grid, and hands the choice back to the
' caller. ShowDialog loads both kinds of claim year through InvoiceSevenSOController, sets the
' option buttons from what data exists, and fills the grid before showing the form. Select, a grid
' double-click or Cancel closes the form. Afterwards the caller reads the chosen year, its list
' and the two flags through the public getters.
Imports Solratra.Zalvaria.Jigyosyo.Business.Sender.TO
Imports Solratra.Zalvaria.Jigyosyo.Controller.Benefit

Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
Public Class InvoiceSevenSOHistoryForm

#Region "インスタンス変数"
    ''' <summary>
    ''' Result list handed to the caller; filled only by DoSelect.
    ''' </summary>
    Private invoiceSevenSOInfoList As IList = Nothing
    Private unTransmissonInvoiceSevenSOInfoList As IList = Nothing

    Private objectClaimYear As ClaimYear = Nothing
    Private unTransmissionClaimYear As ClaimYear = Nothing
    Private transmissionClaimYears As IList = Nothing

    ''' <summary>
    ''' Kept for the caller's month; each query in ShowDialog uses the argument directly.
    ''' </summary>
    Private serviceMonth As String = String.Empty

    ''' <summary>
    ''' True when the last DoSelect took the untransmitted branch.
    ''' </summary>
    Private unTransmissionInvoiceSevenSO As Boolean = False
    ''' <summary>
    ''' Set True only by DoSelect and False by Cancel, so the caller can tell a real choice from a
    ''' plain close.
    ''' </summary>
    Private selectedInvoiceSevenSO As Boolean = False
#End Region

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

    End Sub

#Region "メソッド"

    Public Overloads Function ShowDialog(ByVal owner As IWin32Window, _
                                         ByVal serviceMonth As String) As DialogResult
        ' Order matters: the option-button setup below reads transmissionClaimYears,
        ' unTransmissionClaimYear and the untransmitted list, so all three must be loaded first.
        Me.serviceMonth = serviceMonth
        Me.unTransmissionClaimYear = GetDataToUnTransmissionClaimYear(serviceMonth)
        Me.transmissionClaimYears = GetDataToTransmissionClaimYears(serviceMonth)
        Me.unTransmissonInvoiceSevenSOInfoList = GetDataToInvoceSevenSOList(Me.unTransmissionClaimYear)

        SetControlToUnTransmissionOptionBtn()
        SetDataToServiceMonth(serviceMonth)

        ' The CheckedChanged handler is detached while the buttons are set, so the grid is filled
        ' here explicitly.
        DoOptionBtnSelect()

        Return MyBase.ShowDialog(owner)
    End Function

#Region "イベント"

    Private Sub btn_Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Select.Click
        DoSelect()
    End Sub

    Private Sub spr_HistoryList_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr_HistoryList.CellDoubleClick
        ' Header clicks carry no row and are ignored.
        If e.ColumnHeader Then
            Exit Sub
        End If
        ' A double-click obeys the same rule as the Select button, so it cannot select when no row
        ' is usable.
        If Not Me.btn_Select.Enabled Then
            Exit Sub
        End If
        DoSelect()
        ' Marks the double-click as handled once the form is closing.
        e.Cancel = True
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        Me.selectedInvoiceSevenSO = False
        Me.Close()
    End Sub

    Private Sub rdo_UnTransmission_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdo_UnTransmission.CheckedChanged
        DoOptionBtnSelect()
    End Sub

#End Region

    Private Sub SetControlToSelectBtn(ByVal mode As Boolean)
        Const MODE_FLAG_ENABLED_SPREAD As Boolean = True
        ' False always disables. True enables for the untransmitted option, or for the transmitted
        ' option only when the grid has rows and an active row.
        If Not mode Then
            Me.btn_Select.Enabled = False
        ElseIf mode = MODE_FLAG_ENABLED_SPREAD Then
            If Me.rdo_UnTransmission.Checked Then
                Me.btn_Select.Enabled = True
            ElseIf Me.spr_HistoryList_Sheet1.ActiveRowIndex >= 0 _
                And Me.spr_HistoryList_Sheet1.RowCount <> 0 Then
                Me.btn_Select.Enabled = True
            Else
                Me.btn_Select.Enabled = False
            End If
        End If
    End Sub

    Private Sub SetControlToUnTransmissionOptionBtn()
        ' Detached so the Checked assignments below do not reload the grid mid-setup; it is
        ' reattached at the end.
        RemoveHandler Me.rdo_UnTransmission.CheckedChanged, AddressOf rdo_UnTransmission_CheckedChanged
        ' Besides deciding availability, this call refills the grid with transmitted rows as a
        ' side effect.
        Dim transmissionMap As SortedList = SetDataToTransmissionHistoryList()

        If Me.transmissionClaimYears Is Nothing Then
            Me.rdo_Transmission.Enabled = False
            Me.rdo_Transmission.Checked = False
        ElseIf Me.transmissionClaimYears.Count = 0 Then
            Me.rdo_Transmission.Enabled = False
            Me.rdo_Transmission.Checked = False
        ElseIf transmissionMap Is Nothing Then
            Me.rdo_Transmission.Enabled = False
            Me.rdo_Transmission.Checked = False
        ElseIf transmissionMap.Count = 0 Then
            Me.rdo_Transmission.Enabled = False
            Me.rdo_Transmission.Checked = False
        Else
            Me.rdo_Transmission.Enabled = True
            Me.rdo_Transmission.Checked = True
        End If

        ' This block runs after the transmitted one, so when both kinds have data the
        ' untransmitted button's Checked=True is the later assignment.
        If Me.unTransmissionClaimYear Is Nothing Then
            Me.rdo_UnTransmission.Enabled = False
            Me.rdo_UnTransmission.Checked = False
        ElseIf Me.unTransmissonInvoiceSevenSOInfoList Is Nothing Then
            Me.rdo_UnTransmission.Enabled = False
            Me.rdo_UnTransmission.Checked = False
        ElseIf Me.unTransmissonInvoiceSevenSOInfoList.Count = 0 Then
            Me.rdo_UnTransmission.Enabled = False
            Me.rdo_UnTransmission.Checked = False
        Else
            Me.rdo_UnTransmission.Enabled = True
            Me.rdo_UnTransmission.Checked = True
        End If
        AddHandler Me.rdo_UnTransmission.CheckedChanged, AddressOf rdo_UnTransmission_CheckedChanged
    End Sub

    Private Function GetDataToUnTransmissionClaimYear(ByVal serviceMonth As String) As ClaimYear
        Dim controller As New InvoiceSevenSOController
        Return controller.GetUntransmissionClaimYear(serviceMonth)
    End Function

    Private Function GetDataToTransmissionClaimYears(ByVal serviceMonth As String) As IList
        Dim controller As New InvoiceSevenSOController
        Return controller.GetTransmissionClaimYears(serviceMonth)
    End Function

    Private Function GetDataToInvoceSevenSOList(ByVal targetClaimYear As ClaimYear) As IList
        ' No untransmitted year means no list, which leaves the untransmitted option disabled.
        If targetClaimYear Is Nothing Then
            Return Nothing
        End If
        Dim controller As New InvoiceSevenSOController
        Return controller.GetInvoiceSevenSOResult(targetClaimYear)
    End Function

    Private Overloads Sub SetDataToServiceMonth(ByVal serviceMonth As String)
        Me.lbl_ServiceMonth.Text = Util.DateUtil.ToJapaneseMonth(serviceMonth)
    End Sub

    Private Function SetDataToTransmissionHistoryList() As SortedList
        Dim controller As New InvoiceSevenSOController

        Dim sm As FarPoint.Win.Spread.Model.ISheetDataModel
        sm = Me.spr_HistoryList_Sheet1.Models.Data
        ' The grid is cleared before the early returns, so it is left empty when there are no
        ' transmitted years.
        sm.RowCount = 0
        If Me.transmissionClaimYears Is Nothing Then
            Return Nothing
        ElseIf Me.transmissionClaimYears.Count = 0 Then
            Return Nothing
        End If

        ' Keyed by claim date. SortedList.Add throws on a duplicate key, so two matching years
        ' with the same claim date would raise here.
        Dim transmissonMap As New SortedList(New Util.DescendingComparer)

        For Each targetClaimYear As ClaimYear In _
            Me.transmissionClaimYears

            ' Only years whose identification number equals this string and whose result list is
            ' non-empty become rows.
            If targetClaimYear.GetExchangeInfoIdentificationNo().Equals("7113") Then
                Dim invoiceSevenSOList As IList = controller.GetInvoiceSevenSOResult(targetClaimYear)
                If invoiceSevenSOList.Count > 0 Then
                    transmissonMap.Add(targetClaimYear.GetClaimDate(), targetClaimYear)
                End If

            End If

        Next targetClaimYear

        ' Rows come out in the map's comparer order. For example, three kept years give rows 0 to
        ' 2, each showing the claim month, then the claim date, then the ClaimYear itself.
        For i As Integer = 0 To transmissonMap.GetValueList().Count - 1

            sm.RowCount += 1

            Dim cy As ClaimYear = transmissonMap.GetValueList().Item(i)
            sm.SetValue(i, 0, Util.DateUtil.ToJapaneseMonth(cy.GetClaimMonth()))
            sm.SetValue(i, 1, Util.DateUtil.ToJapaneseTime(cy.GetClaimDate()))
            ' Column 2 stores the ClaimYear object that DoSelect reads back from the active row.
            sm.SetValue(i, 2, cy)
        Next

        Return transmissonMap

    End Function

    Private Overloads Sub SetDataToUnTransmissionHistoryList()
        Dim controller As New InvoiceSevenController

        Dim sm As FarPoint.Win.Spread.Model.ISheetDataModel
        sm = Me.spr_HistoryList_Sheet1.Models.Data
        ' The untransmitted option shows an empty grid; its single year is chosen without a row.
        sm.RowCount = 0

    End Sub

    Private Sub DoSelect()
        If Me.rdo_UnTransmission.Checked Then
            Me.objectClaimYear = Me.unTransmissionClaimYear
            unTransmissionInvoiceSevenSO = True
            Me.invoiceSevenSOInfoList = Me.unTransmissonInvoiceSevenSOInfoList
        Else
            Dim controller As New InvoiceSevenSOController
            ' Relies on column 2 of the active row holding a ClaimYear, as written by
            ' SetDataToTransmissionHistoryList. The year's list is queried again at selection
            ' time.
            Dim transmissionClaimYear As ClaimYear = Me.spr_HistoryList_Sheet1.Cells.Item(Me.spr_HistoryList_Sheet1.ActiveRowIndex, 2).Value
            Me.objectClaimYear = transmissionClaimYear
            unTransmissionInvoiceSevenSO = False
            Me.invoiceSevenSOInfoList = controller.GetInvoiceSevenSOResult(transmissionClaimYear)
        End If

        Me.selectedInvoiceSevenSO = True
        Me.Close()
    End Sub

    Private Sub DoOptionBtnSelect()
        If Me.rdo_UnTransmission.Checked Then
            SetDataToUnTransmissionHistoryList()
        Else
            SetDataToTransmissionHistoryList()
        End If

        ' Makes row 0 active so Select works at once without a click.
        SetSheetViewAddSelection(Me.spr_HistoryList_Sheet1, 0)
        SetControlToSelectBtn(True)
    End Sub

    Private Sub SetSheetViewAddSelection(ByVal spread As FarPoint.Win.Spread.SheetView, _
                                         ByVal row As Integer)
        ' An empty sheet has no row to activate, so nothing is selected.
        If spread.RowCount = 0 Then
            Exit Sub
        End If
        spread.ActiveRowIndex = row
        ' Selects one cell, column 0 of the row, which highlights the row.
        spread.AddSelection(row, 0, 1, 1)
    End Sub

    Public Function GetInvoiceSevenSOInfoList() As IList
        ' Nothing until DoSelect runs; for an untransmitted choice it is the list loaded in
        ' ShowDialog.
        Return Me.invoiceSevenSOInfoList
    End Function

    Public Function GetObjectClaimYear() As ClaimYear
        Return Me.objectClaimYear
    End Function

    Public Function IsUnTransmissionInvoiceSevenSO() As Boolean
        Return unTransmissionInvoiceSevenSO
    End Function

    Public Function IsSelectedInvoiceSevenSO() As Boolean
        ' Check this before using the other getters, since they keep their earlier values when the
        ' form is cancelled.
        Return Me.selectedInvoiceSevenSO
    End Function

#End Region

End Class
End Namespace
