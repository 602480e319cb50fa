' Re-sorts the spr_BeforeInvoiceSevenSO grid when any header except column 0 is clicked, and
' toggles between ascending and descending on repeated clicks of the same column. For columns 1, 4
' and 5, the handler copies every row into an InvoiceSevenSO. It orders those objects with LINQ so
' that rows with an empty key always go last, then writes them back row by row; any other column
' is handed to the grid's own Sort. The form fields beforeSortColumn and beforeSortFlag carry the
' last sorted column and direction from one click to the next. Afterwards the previously current
' user is found again by reference, and the selection, row colours and user count are refreshed.
Imports UI.Benefit
Imports Business.Benefit.TO
Imports UI._98_HLP
Imports Business.Benefit

Namespace UI.Benefit
Partial Public Class InvoiceSevenSOUserListControl
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Three branches share one layout: a new column sorts ascending, a repeat click after a
    ''' descending sort goes ascending, and a repeat click after an ascending sort goes descending.
    ''' </summary>
    Private Sub spr_BeforeInvoiceSevenSO_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As DataGridViewCellMouseEventArgs) Handles spr_BeforeInvoiceSevenSO.ColumnHeaderMouseClick
        ' The code below reads CurrentRow and overwrites rows by index, so it runs only when the
        ' grid has rows; column 0 holds the check flag and is never sorted.
        If Me.spr_BeforeInvoiceSevenSO.RowCount <> 0 AndAlso Not e.ColumnIndex = 0 Then
            Dim sortedList As IList = New ArrayList
            Dim rowList As IList = New ArrayList
            Dim selectRow As Integer = 0

            ' The selected user is kept, and after the sort the row that now holds that user is
            ' selected again.
            selectRow = spr_BeforeInvoiceSevenSO.CurrentRow.Index
            ' Cell 6 holds the InvoiceSevenSOCreationUser object itself, and this reference is
            ' what the search after the sort compares against.
            Dim selectUser As Object = spr_BeforeInvoiceSevenSO.CurrentRow.Cells(6).Value
            Dim readingList As IList = New ArrayList
            Dim blankReadingList As IList = New ArrayList
            Dim careStateList As IList = New ArrayList
            Dim blankCareStateList As IList = New ArrayList
            Dim insurerList As IList = New ArrayList
            Dim blankInsurerList As IList = New ArrayList

            ' Every row, cells 0 to 7, is copied into an InvoiceSevenSO before any cell is
            ' overwritten; cells 1 to 5 and 7 are expected to hold values because ToString is
            ' called on each of them.
            For i As Integer = 0 To Me.spr_BeforeInvoiceSevenSO.RowCount - 1
                Dim invoiceSevenSO As InvoiceSevenSO = New InvoiceSevenSO()
                invoiceSevenSO.SetCheckFlg(Me.spr_BeforeInvoiceSevenSO.Rows(i).Cells(0).Value)
                invoiceSevenSO.SetName(Me.spr_BeforeInvoiceSevenSO.Rows(i).Cells(1).Value.ToString())
                invoiceSevenSO.SetInsuredNo(Me.spr_BeforeInvoiceSevenSO.Rows(i).Cells(2).Value.ToString())
                invoiceSevenSO.SetInsuranceNo(Me.spr_BeforeInvoiceSevenSO.Rows(i).Cells(3).Value.ToString())
                invoiceSevenSO.SetCareStateKaindName(Me.spr_BeforeInvoiceSevenSO.Rows(i).Cells(4).Value.ToString())
                invoiceSevenSO.SetHokensyaNo(Me.spr_BeforeInvoiceSevenSO.Rows(i).Cells(5).Value.ToString())
                invoiceSevenSO.SetUser(CType(Me.spr_BeforeInvoiceSevenSO.Rows(i).Cells(6).Value, InvoiceSevenSOCreationUser))
                invoiceSevenSO.SetHurigana(Me.spr_BeforeInvoiceSevenSO.Rows(i).Cells(7).Value.ToString())
                rowList.Add(invoiceSevenSO)
            Next

            ' beforeSortColumn is kept as a string, so the clicked index is compared through
            ' ToString. Example: after a sort on column 1, the first click on column 4 sorts
            ' ascending, the second descending and the third ascending again.
            If Not beforeSortColumn.Equals(e.ColumnIndex.ToString()) Then
                If e.ColumnIndex = 1 Then
                    ' Column 1 is ordered by the reading in cell 7, not by the name text shown in
                    ' cell 1. Rows with a non-empty reading are ordered first and rows with an
                    ' empty reading are appended, so readings B, empty, A become A, B, empty.
                    readingList = (From entry As InvoiceSevenSO In rowList.Cast(Of Object)() Where Not entry.GetHurigana().Equals(String.Empty) Order By entry.GetHurigana()).ToList()
                    ' LINQ ordering is stable and every key in this part is empty, so blank rows
                    ' keep their current relative order.
                    blankReadingList = (From entry As InvoiceSevenSO In rowList.Cast(Of Object)() Where entry.GetHurigana().Equals(String.Empty) Order By entry.GetHurigana()).ToList()
                    For Each entry As InvoiceSevenSO In blankReadingList
                        readingList.Add(entry)
                    Next
                    sortedList = readingList
                ElseIf e.ColumnIndex = 4 Then
                    careStateList = (From entry As InvoiceSevenSO In rowList.Cast(Of Object)() Where Not entry.GetCareStateKaindName().Equals(String.Empty) Order By entry.GetCareStateKaindName()).ToList()
                    blankCareStateList = (From entry As InvoiceSevenSO In rowList.Cast(Of Object)() Where entry.GetCareStateKaindName().Equals(String.Empty) Order By entry.GetCareStateKaindName()).ToList()
                    For Each entry As InvoiceSevenSO In blankCareStateList
                        careStateList.Add(entry)
                    Next
                    sortedList = careStateList
                ElseIf e.ColumnIndex = 5 Then
                    insurerList = (From entry As InvoiceSevenSO In rowList.Cast(Of Object)() Where Not entry.GetHokensyaNo().Equals(String.Empty) Order By entry.GetHokensyaNo()).ToList()
                    blankInsurerList = (From entry As InvoiceSevenSO In rowList.Cast(Of Object)() Where entry.GetHokensyaNo().Equals(String.Empty) Order By entry.GetHokensyaNo()).ToList()
                    For Each entry As InvoiceSevenSO In blankInsurerList
                        insurerList.Add(entry)
                    Next
                    sortedList = insurerList
                Else
                    ' The grid reorders itself here. sortedList stays the empty ArrayList, so the
                    ' write-back loop below does nothing.
                    Me.spr_BeforeInvoiceSevenSO.Sort(Me.spr_BeforeInvoiceSevenSO.Columns(e.ColumnIndex), ComponentModel.ListSortDirection.Ascending)
                End If
                ' The column is remembered and the flag set to False so that the next click on
                ' this column sorts descending.
                Me.beforeSortColumn = e.ColumnIndex.ToString()
                beforeSortFlag = False
            ElseIf beforeSortFlag = True Then
                If e.ColumnIndex = 1 Then
                    readingList = (From entry As InvoiceSevenSO In rowList.Cast(Of Object)() Where Not entry.GetHurigana().Equals(String.Empty) Order By entry.GetHurigana()).ToList()
                    blankReadingList = (From entry As InvoiceSevenSO In rowList.Cast(Of Object)() Where entry.GetHurigana().Equals(String.Empty) Order By entry.GetHurigana()).ToList()
                    For Each entry As InvoiceSevenSO In blankReadingList
                        readingList.Add(entry)
                    Next
                    sortedList = readingList
                ElseIf e.ColumnIndex = 4 Then
                    careStateList = (From entry As InvoiceSevenSO In rowList.Cast(Of Object)() Where Not entry.GetCareStateKaindName().Equals(String.Empty) Order By entry.GetCareStateKaindName()).ToList()
                    blankCareStateList = (From entry As InvoiceSevenSO In rowList.Cast(Of Object)() Where entry.GetCareStateKaindName().Equals(String.Empty) Order By entry.GetCareStateKaindName()).ToList()
                    For Each entry As InvoiceSevenSO In blankCareStateList
                        careStateList.Add(entry)
                    Next
                    sortedList = careStateList
                ElseIf e.ColumnIndex = 5 Then
                    insurerList = (From entry As InvoiceSevenSO In rowList.Cast(Of Object)() Where Not entry.GetHokensyaNo().Equals(String.Empty) Order By entry.GetHokensyaNo()).ToList()
                    blankInsurerList = (From entry As InvoiceSevenSO In rowList.Cast(Of Object)() Where entry.GetHokensyaNo().Equals(String.Empty) Order By entry.GetHokensyaNo()).ToList()
                    For Each entry As InvoiceSevenSO In blankInsurerList
                        insurerList.Add(entry)
                    Next
                    sortedList = insurerList
                Else
                    Me.spr_BeforeInvoiceSevenSO.Sort(Me.spr_BeforeInvoiceSevenSO.Columns(e.ColumnIndex), ComponentModel.ListSortDirection.Ascending)
                End If
                ' The flag is set back to False so that the next click on this column goes
                ' descending.
                Me.beforeSortFlag = False
            ElseIf beforeSortFlag = False Then
                If e.ColumnIndex = 1 Then
                    ' Only the non-empty part is reversed and blank rows still go last, so
                    ' readings B, empty, A become B, A, empty.
                    readingList = (From entry As InvoiceSevenSO In rowList.Cast(Of Object)() Where Not entry.GetHurigana().Equals(String.Empty) Order By entry.GetHurigana() Descending).ToList()
                    blankReadingList = (From entry As InvoiceSevenSO In rowList.Cast(Of Object)() Where entry.GetHurigana().Equals(String.Empty) Order By entry.GetHurigana() Descending).ToList()
                    For Each entry As InvoiceSevenSO In blankReadingList
                        readingList.Add(entry)
                    Next
                    sortedList = readingList
                ElseIf e.ColumnIndex = 4 Then
                    careStateList = (From entry As InvoiceSevenSO In rowList.Cast(Of Object)() Where Not entry.GetCareStateKaindName().Equals(String.Empty) Order By entry.GetCareStateKaindName() Descending).ToList()
                    blankCareStateList = (From entry As InvoiceSevenSO In rowList.Cast(Of Object)() Where entry.GetCareStateKaindName().Equals(String.Empty) Order By entry.GetCareStateKaindName() Descending).ToList()
                    For Each entry As InvoiceSevenSO In blankCareStateList
                        careStateList.Add(entry)
                    Next
                    sortedList = careStateList
                ElseIf e.ColumnIndex = 5 Then
                    insurerList = (From entry As InvoiceSevenSO In rowList.Cast(Of Object)() Where Not entry.GetHokensyaNo().Equals(String.Empty) Order By entry.GetHokensyaNo() Descending).ToList()
                    blankInsurerList = (From entry As InvoiceSevenSO In rowList.Cast(Of Object)() Where entry.GetHokensyaNo().Equals(String.Empty) Order By entry.GetHokensyaNo() Descending).ToList()
                    For Each entry As InvoiceSevenSO In blankInsurerList
                        insurerList.Add(entry)
                    Next
                    sortedList = insurerList
                Else
                    Me.spr_BeforeInvoiceSevenSO.Sort(Me.spr_BeforeInvoiceSevenSO.Columns(e.ColumnIndex), ComponentModel.ListSortDirection.Descending)
                End If
                ' The flag is set to True so that the next click on this column returns to
                ' ascending.
                Me.beforeSortFlag = True
            End If

            ' The blank and non-blank filters split rowList completely, so sortedList holds each
            ' row exactly once and writing it from row 0 rewrites every grid row. When the grid
            ' sorted itself, sortedList is empty and no row is touched.
            Dim nPoint As Integer = 0
            If sortedList IsNot Nothing OrElse sortedList.Count > 0 Then
                ' Each object's values, including the user reference in cell 6, go back into
                ' consecutive rows in their sorted order.
                For Each k As InvoiceSevenSO In sortedList
                    'データを行に設定する
                    Me.spr_BeforeInvoiceSevenSO.Rows(nPoint).Cells(0).Value = k.GetCheckFlg
                    Me.spr_BeforeInvoiceSevenSO.Rows(nPoint).Cells(0).Selected = True
                    Me.spr_BeforeInvoiceSevenSO.Rows(nPoint).Cells(1).Value = k.GetName
                    Me.spr_BeforeInvoiceSevenSO.Rows(nPoint).Cells(2).Value = k.GetInsuredNo
                    Me.spr_BeforeInvoiceSevenSO.Rows(nPoint).Cells(3).Value = k.GetInsuranceNo
                    Me.spr_BeforeInvoiceSevenSO.Rows(nPoint).Cells(4).Value = k.GetCareStateKaindName
                    Me.spr_BeforeInvoiceSevenSO.Rows(nPoint).Cells(5).Value = k.GetHokensyaNo
                    Me.spr_BeforeInvoiceSevenSO.Rows(nPoint).Cells(6).Value = k.GetUser
                    Me.spr_BeforeInvoiceSevenSO.Rows(nPoint).Cells(7).Value = k.GetHurigana

                    '行項目を＋１する
                    nPoint = nPoint + 1
                Next
            End If

            ' Finds the row that now holds the previously current user by reference and takes the
            ' first match; if no row matches, selectRow keeps the row index from before the sort.
            For i As Integer = 0 To Me.spr_BeforeInvoiceSevenSO.RowCount - 1
                If Object.ReferenceEquals(Me.spr_BeforeInvoiceSevenSO.Rows(i).Cells(6).Value, selectUser) Then
                    selectRow = i
                    Exit For
                End If
            Next

            'セルとスプレッドシートの色設定を戻す
            Me.spr_BeforeInvoiceSevenSO.CurrentCell = Me.spr_BeforeInvoiceSevenSO.Rows(selectRow).Cells(0)
            ' The current cell and the row selection are both moved to the found row so that
            ' SelectedRows(0) below refers to it.
            Me.spr_BeforeInvoiceSevenSO.Rows(selectRow).Selected = True
            Me.spr_BeforeInvoiceSevenSO.Rows(selectRow).Cells(0).Selected = True
            ' The grid-wide default background is reset to the empty Color, and
            ' SetSelectBackColorToBeforeInvoiceSevenSOList is then given the selected row's index.
            Me.spr_BeforeInvoiceSevenSO.DefaultCellStyle.BackColor = New Color
            SetSelectBackColorToBeforeInvoiceSevenSOList(Me.spr_BeforeInvoiceSevenSO.SelectedRows(0).Index)

            ' Every row is recoloured from its check flag because sorting may have moved check
            ' values to other rows; SetDataToBeforeUserCount receives the same RowCount on each
            ' pass.
            For rowIndex As Integer = 0 To Me.spr_BeforeInvoiceSevenSO.RowCount - 1
                Dim bColor As Color
                Dim bSelFlag As Boolean = False
                '左側にある請求書対象者数に反映する
                SetDataToBeforeUserCount(Me.spr_BeforeInvoiceSevenSO.RowCount)

                If CBool(Me.spr_BeforeInvoiceSevenSO.Rows(rowIndex).Cells(0).Value) Then
                    bSelFlag = True
                End If
                Dim deselectColor As Color = Color.FromArgb(255, 199, 60)
                ' Rows whose check cell background equals the colour (255, 199, 60), compared
                ' through GetHashCode, keep their current colours; all other rows are recoloured
                ' here.
                If Me.spr_BeforeInvoiceSevenSO.Rows(rowIndex).Cells(0).Style.BackColor.GetHashCode <> deselectColor.GetHashCode Then
                    If bSelFlag Then
                        ' Checked rows alternate by index: even rows such as 0 get (220, 230, 255)
                        ' and odd rows such as 3 get (180, 200, 255).
                        If (rowIndex Mod 2 = 0) Then
                            bColor = Color.FromArgb(220, 230, 255)
                        Else
                            bColor = Color.FromArgb(180, 200, 255)
                        End If
                        Me.spr_BeforeInvoiceSevenSO.Rows(rowIndex).DefaultCellStyle.BackColor = bColor
                    Else
                        ' Unchecked rows get the empty Color, so their background falls back to
                        ' the grid's default style.
                        Me.spr_BeforeInvoiceSevenSO.Rows(rowIndex).DefaultCellStyle.BackColor = New Color
                    End If
                End If
            Next
        End If
    End Sub
End Class
End Namespace
