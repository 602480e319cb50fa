' Sorts the insured-person grid spr_BeforeInvoiceSeven when a column header is clicked, switching
' between ascending and descending on repeated clicks of the same column. The handler copies every
' row into an InvoiceSeven object, orders them with LINQ for columns 1, 4, 5 and 6, placing empty
' keys last, or lets the grid sort itself for any other column. It then writes the ordered values
' back into the existing rows. The form fields beforeSortColumn and beforeSortFlag carry the last
' sorted column and direction between clicks, and afterwards the previously current user is found
' again by reference and row background colors are recomputed from each row's check box.
Namespace UI.Benefit
Partial Public Class InvoiceSevenUserListControl
    Inherits System.Windows.Forms.Form

#Region "列ヘッダークリックイベント"
    ''' <summary>
    ''' 一覧のヘッダークリックイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub spr_BeforeInvoiceSeven_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) _
        Handles spr_BeforeInvoiceSeven.ColumnHeaderMouseClick

        '被保険者一覧データが0件の場合処理終了
        If (spr_BeforeInvoiceSeven.RowCount = 0) Then
            Return
        End If

        'GCMを除く
        If (e.ColumnIndex = 0) Then
            Return
        End If

        ' sortList stays an empty list when the grid's own Sort handles the column, so the
        ' write-back loop further down then writes nothing.
        Dim sortList As IList = New ArrayList
        Dim afterSortList As IList = New ArrayList
        ' The pre-sort row index is kept as the fallback position if the current user cannot be
        ' found again after sorting.
        Dim currentCelled As Integer = 0

        '一覧のデータをコピー
        currentCelled = CInt(spr_BeforeInvoiceSeven.CurrentRow.Index)
        ' Cell 7 holds the user object itself; it is kept by reference so the same row can be
        ' located after the reorder, whichever sort path runs.
        Dim currentUser As Object = spr_BeforeInvoiceSeven.CurrentRow.Cells(7).Value

        Dim nameListEn As IList = New ArrayList
        Dim nameListJp As IList = New ArrayList

        Dim careListEn As IList = New ArrayList
        Dim careListJp As IList = New ArrayList

        Dim codeListEn As IList = New ArrayList
        Dim codeListJp As IList = New ArrayList

        Dim dayListEn As IList = New ArrayList
        Dim dayListJp As IList = New ArrayList

        ' Each row becomes a new InvoiceSeven; cells 1, 2, 3, 5, 6 and 8 are read with ToString
        ' and no null check, so those cells must hold values, while cell 4 alone may be Nothing
        ' and is then not set.
        For i As Integer = 0 To spr_BeforeInvoiceSeven.RowCount - 1

            Dim obj As New Business.Benefit.TO.InvoiceSeven
            ' CBool turns an unset check cell (Nothing) into False.
            obj.SetCheckFlg(CBool(spr_BeforeInvoiceSeven.Rows(i).Cells(0).Value))
            obj.SetName(spr_BeforeInvoiceSeven.Rows(i).Cells(1).Value.ToString)
            obj.SetInsuredNo(spr_BeforeInvoiceSeven.Rows(i).Cells(2).Value.ToString)
            obj.SetInsuranceNo(spr_BeforeInvoiceSeven.Rows(i).Cells(3).Value.ToString)
            If (spr_BeforeInvoiceSeven.Rows(i).Cells(4).Value IsNot Nothing) Then
                obj.SetCareStateKaindName(spr_BeforeInvoiceSeven.Rows(i).Cells(4).Value.ToString)
            End If
            obj.SetChargeCareManagerNumber(spr_BeforeInvoiceSeven.Rows(i).Cells(5).Value.ToString)
            obj.SetContractDate(spr_BeforeInvoiceSeven.Rows(i).Cells(6).Value.ToString)
            ' The user is cast rather than turned into text, so the write-back restores the same
            ' reference that the selection search below compares against.
            obj.SetUser(CType(spr_BeforeInvoiceSeven.Rows(i).Cells(7).Value, Business.Benefit.TO.InvoiceSevenCreationUser))
            obj.SetHurigana(spr_BeforeInvoiceSeven.Rows(i).Cells(8).Value.ToString)
            afterSortList.Add(obj)

        Next

        ' A new column always sorts ascending and clears beforeSortFlag; a repeat click on the
        ' same column goes descending when the flag is False and ascending when it is True, then
        ' flips it. Example: clicking column 4 three times gives ascending, descending, ascending,
        ' with the flag False, True, False.
        If (Not beforeSortColumn.Equals(e.ColumnIndex.ToString)) Then

            ' Column 1 is ordered by the reading held in cell 8 (GetHurigana), not by the name
            ' text shown in cell 1.
            If (e.ColumnIndex = 1) Then
                nameListEn = (From obj As Business.Benefit.TO.InvoiceSeven _
                            In afterSortList Where (Not obj.GetHurigana.Equals(String.Empty)) _
                            Order By obj.GetHurigana Select obj).ToList

                ' Rows with an empty key are collected separately and appended after the non-empty
                ' ones, so blanks stay at the bottom in both directions. Example: keys B, "", A
                ' become A, B, "" ascending and B, A, "" descending. Order By is stable, so blank
                ' rows keep their current grid order among themselves.
                nameListJp = (From obj As Business.Benefit.TO.InvoiceSeven _
                            In afterSortList Where (obj.GetHurigana.Equals(String.Empty)) _
                            Order By obj.GetHurigana Select obj).ToList

                For Each resultSortList As Business.Benefit.TO.InvoiceSeven In nameListJp
                    nameListEn.Add(resultSortList)
                Next resultSortList

                sortList = nameListEn

            ElseIf (e.ColumnIndex = 4) Then

                careListEn = (From obj As Business.Benefit.TO.InvoiceSeven _
                            In afterSortList Where (Not obj.GetCareStateKaindName.Equals(String.Empty)) _
                            Order By obj.GetCareStateKaindName Select obj).ToList

                careListJp = (From obj As Business.Benefit.TO.InvoiceSeven _
                            In afterSortList Where (obj.GetCareStateKaindName.Equals(String.Empty)) _
                            Order By obj.GetCareStateKaindName Select obj).ToList

                For Each resultSortList As Business.Benefit.TO.InvoiceSeven In careListJp
                    careListEn.Add(resultSortList)
                Next resultSortList
                sortList = careListEn
            ElseIf (e.ColumnIndex = 5) Then

                codeListEn = (From obj As Business.Benefit.TO.InvoiceSeven _
                            In afterSortList Where (Not obj.GetChargeCareManagerNumber.Equals(String.Empty)) _
                            Order By obj.GetChargeCareManagerNumber Select obj).ToList

                codeListJp = (From obj As Business.Benefit.TO.InvoiceSeven _
                            In afterSortList Where (obj.GetChargeCareManagerNumber.Equals(String.Empty)) _
                            Order By obj.GetChargeCareManagerNumber Select obj).ToList

                For Each resultSortList As Business.Benefit.TO.InvoiceSeven In codeListJp
                    codeListEn.Add(resultSortList)
                Next resultSortList
                sortList = codeListEn
            ElseIf (e.ColumnIndex = 6) Then

                ' Contract dates are compared as strings, so the order follows character order
                ' rather than a parsed date value.
                dayListEn = (From obj As Business.Benefit.TO.InvoiceSeven _
                            In afterSortList Where (Not obj.GetContractDate.Equals(String.Empty)) _
                            Order By obj.GetContractDate Select obj).ToList

                dayListJp = (From obj As Business.Benefit.TO.InvoiceSeven _
                            In afterSortList Where (obj.GetContractDate.Equals(String.Empty)) _
                            Order By obj.GetContractDate Select obj).ToList

                For Each resultSortList As Business.Benefit.TO.InvoiceSeven In dayListJp
                    dayListEn.Add(resultSortList)
                Next resultSortList
                sortList = dayListEn
            Else
                ' Any other column uses the DataGridView's built-in Sort, which moves the rows
                ' themselves; sortList stays empty here.
                spr_BeforeInvoiceSeven.Sort(spr_BeforeInvoiceSeven.Columns(e.ColumnIndex), System.ComponentModel.ListSortDirection.Ascending)
            End If
            ' The column is stored as text and compared with e.ColumnIndex.ToString on the next
            ' click.
            beforeSortColumn = e.ColumnIndex.ToString
            beforeSortFlag = False

        Else
            ' A True flag means the last sort of this column was descending, so this click sorts
            ' ascending and resets the flag.
            If (beforeSortFlag = True) Then
                If (e.ColumnIndex = 1) Then

                    nameListEn = (From obj As Business.Benefit.TO.InvoiceSeven _
                                In afterSortList Where (Not obj.GetHurigana.Equals(String.Empty)) _
                                Order By obj.GetHurigana Select obj).ToList

                    nameListJp = (From obj As Business.Benefit.TO.InvoiceSeven _
                                In afterSortList Where (obj.GetHurigana.Equals(String.Empty)) _
                                Order By obj.GetHurigana Select obj).ToList

                    For Each resultSortList As Business.Benefit.TO.InvoiceSeven In nameListJp
                        nameListEn.Add(resultSortList)
                    Next resultSortList

                    sortList = nameListEn

                ElseIf (e.ColumnIndex = 4) Then

                    careListEn = (From obj As Business.Benefit.TO.InvoiceSeven _
                                In afterSortList Where (Not obj.GetCareStateKaindName.Equals(String.Empty)) _
                                Order By obj.GetCareStateKaindName Select obj).ToList

                    careListJp = (From obj As Business.Benefit.TO.InvoiceSeven _
                                In afterSortList Where (obj.GetCareStateKaindName.Equals(String.Empty)) _
                                Order By obj.GetCareStateKaindName Select obj).ToList

                    For Each resultSortList As Business.Benefit.TO.InvoiceSeven In careListJp
                        careListEn.Add(resultSortList)
                    Next resultSortList
                    sortList = careListEn
                ElseIf (e.ColumnIndex = 5) Then

                    codeListEn = (From obj As Business.Benefit.TO.InvoiceSeven _
                                In afterSortList Where (Not obj.GetChargeCareManagerNumber.Equals(String.Empty)) _
                                Order By obj.GetChargeCareManagerNumber Select obj).ToList

                    codeListJp = (From obj As Business.Benefit.TO.InvoiceSeven _
                                In afterSortList Where (obj.GetChargeCareManagerNumber.Equals(String.Empty)) _
                                Order By obj.GetChargeCareManagerNumber Select obj).ToList

                    For Each resultSortList As Business.Benefit.TO.InvoiceSeven In codeListJp
                        codeListEn.Add(resultSortList)
                    Next resultSortList
                    sortList = codeListEn
                ElseIf (e.ColumnIndex = 6) Then

                    dayListEn = (From obj As Business.Benefit.TO.InvoiceSeven _
                                In afterSortList Where (Not obj.GetContractDate.Equals(String.Empty)) _
                                Order By obj.GetContractDate Select obj).ToList

                    dayListJp = (From obj As Business.Benefit.TO.InvoiceSeven _
                                In afterSortList Where (obj.GetContractDate.Equals(String.Empty)) _
                                Order By obj.GetContractDate Select obj).ToList

                    For Each resultSortList As Business.Benefit.TO.InvoiceSeven In dayListJp
                        dayListEn.Add(resultSortList)
                    Next resultSortList
                    sortList = dayListEn
                Else
                    spr_BeforeInvoiceSeven.Sort(spr_BeforeInvoiceSeven.Columns(e.ColumnIndex), System.ComponentModel.ListSortDirection.Ascending)
                End If
                beforeSortFlag = False
            Else
                If (beforeSortFlag = False) Then
                    If (e.ColumnIndex = 1) Then

                        ' The same split as the ascending case, but both parts use Descending; the
                        ' blank-key part is still appended last.
                        nameListEn = (From obj As Business.Benefit.TO.InvoiceSeven _
                                    In afterSortList Where (Not obj.GetHurigana.Equals(String.Empty)) _
                                    Order By obj.GetHurigana Descending Select obj).ToList

                        nameListJp = (From obj As Business.Benefit.TO.InvoiceSeven _
                                    In afterSortList Where (obj.GetHurigana.Equals(String.Empty)) _
                                    Order By obj.GetHurigana Descending Select obj).ToList

                        For Each resultSortList As Business.Benefit.TO.InvoiceSeven In nameListJp
                            nameListEn.Add(resultSortList)
                        Next resultSortList

                        sortList = nameListEn

                    ElseIf (e.ColumnIndex = 4) Then

                        careListEn = (From obj As Business.Benefit.TO.InvoiceSeven _
                                    In afterSortList Where (Not obj.GetCareStateKaindName.Equals(String.Empty)) _
                                    Order By obj.GetCareStateKaindName Descending Select obj).ToList

                        careListJp = (From obj As Business.Benefit.TO.InvoiceSeven _
                                    In afterSortList Where (obj.GetCareStateKaindName.Equals(String.Empty)) _
                                    Order By obj.GetCareStateKaindName Descending Select obj).ToList

                        For Each resultSortList As Business.Benefit.TO.InvoiceSeven In careListJp
                            careListEn.Add(resultSortList)
                        Next resultSortList
                        sortList = careListEn
                    ElseIf (e.ColumnIndex = 5) Then

                        codeListEn = (From obj As Business.Benefit.TO.InvoiceSeven _
                                    In afterSortList Where (Not obj.GetChargeCareManagerNumber.Equals(String.Empty)) _
                                    Order By obj.GetChargeCareManagerNumber Descending Select obj).ToList

                        codeListJp = (From obj As Business.Benefit.TO.InvoiceSeven _
                                    In afterSortList Where (obj.GetChargeCareManagerNumber.Equals(String.Empty)) _
                                    Order By obj.GetChargeCareManagerNumber Descending Select obj).ToList

                        For Each resultSortList As Business.Benefit.TO.InvoiceSeven In codeListJp
                            codeListEn.Add(resultSortList)
                        Next resultSortList
                        sortList = codeListEn
                    ElseIf (e.ColumnIndex = 6) Then

                        dayListEn = (From obj As Business.Benefit.TO.InvoiceSeven _
                                    In afterSortList Where (Not obj.GetContractDate.Equals(String.Empty)) _
                                    Order By obj.GetContractDate Descending Select obj).ToList

                        dayListJp = (From obj As Business.Benefit.TO.InvoiceSeven _
                                    In afterSortList Where (obj.GetContractDate.Equals(String.Empty)) _
                                    Order By obj.GetContractDate Descending Select obj).ToList

                        For Each resultSortList As Business.Benefit.TO.InvoiceSeven In dayListJp
                            dayListEn.Add(resultSortList)
                        Next resultSortList
                        sortList = dayListEn
                    Else
                        spr_BeforeInvoiceSeven.Sort(spr_BeforeInvoiceSeven.Columns(e.ColumnIndex), System.ComponentModel.ListSortDirection.Descending)
                    End If
                    beforeSortFlag = True
                End If
            End If
        End If

        Dim rowIndex As Integer = 0
        If (sortList IsNot Nothing _
            OrElse sortList.Count > 0) Then
            '被保険者一覧
            For Each invoiceData As Business.Benefit.TO.InvoiceSeven In sortList

                ' Values go back into the existing rows in list order, so row n receives the n-th
                ' element. The empty and non-empty partitions together hold each row once, so the
                ' list fills every row.
                spr_BeforeInvoiceSeven.Rows(rowIndex).Cells(0).Value = invoiceData.GetCheckFlg
                spr_BeforeInvoiceSeven.Rows(rowIndex).Cells(0).Selected = True
                spr_BeforeInvoiceSeven.Rows(rowIndex).Cells(1).Value = invoiceData.GetName
                spr_BeforeInvoiceSeven.Rows(rowIndex).Cells(2).Value = invoiceData.GetInsuredNo
                spr_BeforeInvoiceSeven.Rows(rowIndex).Cells(3).Value = invoiceData.GetInsuranceNo
                spr_BeforeInvoiceSeven.Rows(rowIndex).Cells(4).Value = invoiceData.GetCareStateKaindName
                spr_BeforeInvoiceSeven.Rows(rowIndex).Cells(5).Value = invoiceData.GetChargeCareManagerNumber
                spr_BeforeInvoiceSeven.Rows(rowIndex).Cells(6).Value = invoiceData.GetContractDate
                spr_BeforeInvoiceSeven.Rows(rowIndex).Cells(7).Value = invoiceData.GetUser
                spr_BeforeInvoiceSeven.Rows(rowIndex).Cells(8).Value = invoiceData.GetHurigana

                rowIndex += 1

            Next invoiceData
        End If
        ' This restores the selection to the row that now holds the user selected before sorting.
        For i As Integer = 0 To spr_BeforeInvoiceSeven.RowCount - 1
            ' If no row holds the captured user, currentCelled keeps the pre-sort index, so the
            ' selection lands on the same position instead.
            If (Object.ReferenceEquals(spr_BeforeInvoiceSeven.Rows(i).Cells(7).Value, currentUser)) Then
                currentCelled = i
                Exit For
            End If
        Next
        ' Column 0 becomes the current cell, and the row and its first cell are marked selected so
        ' SelectedRows(0) below can read an index.
        spr_BeforeInvoiceSeven.CurrentCell = spr_BeforeInvoiceSeven.Rows(currentCelled).Cells(0)
        spr_BeforeInvoiceSeven.Rows(currentCelled).Selected = True
        spr_BeforeInvoiceSeven.Rows(currentCelled).Cells(0).Selected = True
        ' Assigning Nothing to a Color gives Color.Empty, clearing any grid-wide background before
        ' the per-row colors are set below.
        spr_BeforeInvoiceSeven.DefaultCellStyle.BackColor = Nothing

        ' SelectedRows(0) needs at least one selected row, which the selection lines just above
        ' provide.
        SetSelectBackColorToBeforeInvoiceSevenList(CInt(spr_BeforeInvoiceSeven.SelectedRows(0).Index))

        Dim maxCol As Integer = spr_BeforeInvoiceSeven.ColumnCount - 1
        Dim maxRow As Integer = spr_BeforeInvoiceSeven.RowCount - 1

        ' 行カウント
        For iRow As Integer = 0 To maxRow Step 1

            Dim colorMe As Drawing.Color
            Dim checkFlg As Boolean = False

            ' This receives the total row count, which is the same value on every pass of the
            ' loop.
            SetDataToBeforeUserCount(spr_BeforeInvoiceSeven.RowCount)

            If CBool(spr_BeforeInvoiceSeven.Rows(iRow).Cells(0).Value) = True Then
                checkFlg = True
            End If

            ' Rows whose first cell already has the orange background 255,199,60 keep their
            ' colors. The test compares the GetHashCode results of the two Color values rather
            ' than their ARGB numbers.
            If spr_BeforeInvoiceSeven.Rows(iRow).Cells(0).Style.BackColor.GetHashCode <>
                Drawing.Color.FromArgb(255, 199, 60).GetHashCode Then
                If checkFlg Then
                    ' Checked rows alternate by index: even rows (0, 2, …) get the lighter blue
                    ' 220,230,255 and odd rows the darker 180,200,255. Unchecked rows get
                    ' Color.Empty and show the grid's default background.
                    If iRow Mod 2 = 0 Then
                        colorMe = Color.FromArgb(220, 230, 255)
                    Else
                        colorMe = Color.FromArgb(180, 200, 255)
                    End If
                    spr_BeforeInvoiceSeven.Rows(iRow).DefaultCellStyle.BackColor = colorMe
                Else
                    spr_BeforeInvoiceSeven.Rows(iRow).DefaultCellStyle.BackColor = Nothing
                End If
            End If

        Next iRow

    End Sub
#End Region

End Class
End Namespace
