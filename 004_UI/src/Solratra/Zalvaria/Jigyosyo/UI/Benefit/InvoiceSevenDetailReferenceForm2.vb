' Shows one claim's insured-person details, service lines and billing totals in a modal dialog,
' and in Open mode lets the user edit each line's count and summary text before saving. ShowDialog
' clones the given basic info, fills the labels and the spr_Kinkyu grid through a style object
' from InvoiceSevenController, then sets the commit button and column cell types for the mode.
' Each grid row keeps its InvoiceSevenBasicInfo2 object in column 7. The Change handler and the
' commit button both read and write that object, so row order and column indexes must stay in
' step. The Change handler keeps the cloned basic info's unit total and claimed amount current,
' and GetCommitResult tells the caller whether the lines were saved.
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Business.Master.IMaster
Imports Solratra.Zalvaria.Jigyosyo.Controller.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Business.Master.TO

Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
Public Class InvoiceSevenDetailReferenceForm2

    ''' <summary>
    ''' Holds the clone made in ShowDialog, not the caller's object; the Change handler updates its
    ''' totals and GetInvoiceSevenBasicInfo returns it.
    ''' </summary>
    Private basicInfo As Business.Benefit.TO.InvoiceSevenBasicInfo2
    Private offerService As Business.Benefit.TO.InvoiceSevenOfferService = Nothing
    Private screenDispMode As DispMode
    ''' <summary>
    ''' Set to True only after every row has been saved by the commit button.
    ''' </summary>
    Private CommitResult As Boolean = False
    ''' <summary>
    ''' Row currently painted as selected; -1 means no row has been highlighted yet.
    ''' </summary>
    Private beforeInvoiceSevenActiveRow As Integer = -1

    ''' <summary>
    ''' Open makes the count and summary columns editable and shows the commit button; Reference
    ''' makes both columns read-only and hides the button.
    ''' </summary>
    Public Enum DispMode
        Open
        Reference
    End Enum

    ''' <summary>
    ''' The grid is filled before the button and cell types are set, and rows are appended after any
    ''' rows the sheet already holds.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal owner As IWin32Window, ByVal basic As Business.Benefit.TO.InvoiceSevenBasicInfo2, ByVal offerService As Business.Benefit.TO.InvoiceSevenOfferService, ByVal dispMode As DispMode) As DialogResult

        Me.basicInfo = basic.Clone()
        Me.screenDispMode = dispMode
        Me.offerService = offerService

        SetDataToUserAndServiceGroup()
        SetControlToCommitBtn(dispMode)
        SetControlToTekiyo(dispMode)

        Return MyBase.ShowDialog(owner)
    End Function

    Private Sub btn_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies each row's summary text from column 6 into the row object in column 7, with an empty
    ''' cell becoming an empty string, and saves each object in turn. If InvalidDataException is
    ''' thrown, the message is shown, the named control is focused if there is one, and the dialog
    ''' stays open. Rows before the failing one have already been saved by then.
    ''' </summary>
    Private Sub btn_Commit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Commit.Click
        Try
            Dim controller As InvoiceSevenController = New InvoiceSevenController()
            Dim index As Integer = 0
            Dim model As FarPoint.Win.Spread.Model.ISheetDataModel = spr_Kinkyu_Sheet1.Models.Data
            Dim bs2 As Business.Benefit.TO.InvoiceSevenBasicInfo2 = Nothing

            Dim style2 As Business.Benefit.IStyleInvoiceSeven2 = controller.GetStyleInvoiceSeven2(basicInfo)
            For index = 0 To model.RowCount - 1
                bs2 = model.GetValue(index, 7)
                bs2.SetRecapitulation(IIf(model.GetValue(index, 6) Is Nothing, String.Empty, model.GetValue(index, 6)).ToString)
                style2.SaveStyle(bs2)
            Next
            CommitResult = True
            Me.Close()
        Catch ex As InvalidDataException
            MessageBoxViewer.ShowDialog(ex.GetCode, ex.GetParams)
            If Not ex.GetControl Is Nothing Then ex.GetControl.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Header clicks are ignored; any other click highlights the row and records it as the previous
    ''' row for the next repaint.
    ''' </summary>
    Private Sub spr_Kinkyu_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr_Kinkyu.CellClick
        If e.ColumnHeader Then
            Exit Sub
        End If
        SetSelectBackColorToBeforeInvoiceSevenList(e.Row)
        beforeInvoiceSevenActiveRow = e.Row
    End Sub

    ''' <summary>
    ''' Column 6 (summary) gets a text cell limited to 20 characters, and column 4 (count) gets a
    ''' whole-number cell accepting 1 to 99. Both columns are editable in Open mode and read-only in
    ''' Reference mode.
    ''' </summary>
    Private Sub SetControlToTekiyo(ByVal mode As DispMode)
        Dim tanka As New FarPoint.Win.Spread.CellType.TextCellType
        Dim times As FarPoint.Win.Spread.CellType.NumberCellType

        tanka.MaxLength = 20
        tanka.CharacterSet = CType(2, FarPoint.Win.Spread.CellType.CharacterSet)

        times = New FarPoint.Win.Spread.CellType.NumberCellType
        times.MinimumValue = 1
        times.MaximumValue = 99
        times.FixedPoint = False
        times.DecimalPlaces = 0

        Select Case mode
            Case DispMode.Open
                tanka.ReadOnly = False
                times.ReadOnly = False
                spr_Kinkyu_Sheet1.Columns(6).CellType = tanka
                spr_Kinkyu_Sheet1.Columns(4).CellType = times
            Case DispMode.Reference
                tanka.ReadOnly = True
                times.ReadOnly = True
                spr_Kinkyu_Sheet1.Columns(6).CellType = tanka
                spr_Kinkyu_Sheet1.Columns(4).CellType = times
        End Select
    End Sub

    Private Sub SetControlToCommitBtn(ByVal mode As DispMode)
        Select Case mode
            Case DispMode.Open
                btn_Commit.Enabled = True
                btn_Commit.Visible = True
            Case DispMode.Reference
                btn_Commit.Enabled = False
                btn_Commit.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Header labels come from the style's basic info, but the care manager comes from the first
    ''' entry of the info list, so the list must hold at least one item or infoList(0) fails.
    ''' </summary>
    Private Sub SetDataToUserAndServiceGroup()
        Dim controller As InvoiceSevenController = New InvoiceSevenController()
        Dim dataController As DataController = New DataController()
        Dim style As Business.Benefit.IStyleInvoiceSeven2 = controller.GetStyleInvoiceSeven2(Me.basicInfo)
        Dim infoList As IList = style.GetInvoiceSevenInfoList()
        Dim basisInfo As Business.Benefit.TO.InvoiceSevenBasicInfo2 = style.GetInvoiceSevenBasicInfo()

        Dim model As FarPoint.Win.Spread.Model.ISheetDataModel = spr_Kinkyu_Sheet1.Models.Data
        Dim bs2 As Business.Benefit.TO.InvoiceSevenBasicInfo2 = Nothing
        Dim index As Integer = 0

        '---------------------------------------------------------------------
        '被保険者情報設定
        '---------------------------------------------------------------------
        Me.ied_HihokensyaNo.Text = basisInfo.GetInsuredNo
        Me.ied_HihokensyaName.Text = basisInfo.GetName
        ' Drops the first two characters, so an insurance number shorter than two characters
        ' throws ArgumentOutOfRangeException.
        Me.ied_HokensyaNo.Text = basisInfo.GetInsuranceNo.Substring(2)
        Me.ied_FutansyaNo.Text = basisInfo.GetDefrayerNo
        Me.ied_JukyushaNo.Text = basisInfo.GetBeneficiaryNo
        Me.ied_Yokaigodo.Text = basisInfo.GetCareStateName
        Me.ied_NinteiYukoKikanFrom.Text = Util.DateUtil.ToJapaneseDate(basisInfo.GetUserInsuranceStartYmd)
        Me.ied_NinteiYukoKikanTo.Text = Util.DateUtil.ToJapaneseDate(basisInfo.GetUserInsuranceEndYmd)
        Me.ied_SakuseiIraiTodokedeDate.Text = Util.DateUtil.ToJapaneseDate(basisInfo.GetCreationDate)
        Me.ied_CareManagerNo.Text = CType(infoList(0), Business.Benefit.TO.InvoiceSevenBasicInfo2).GetChargeCareManagerNumber

        ' If several care managers match the charge number, the last one's name is kept; if none
        ' match, the name label is left unchanged.
        For Each careMan As Business.Ledger.MOffice.TO.CareManager In CType(infoList(0), Business.Benefit.TO.InvoiceSevenBasicInfo2).GetOffice().GetCareManagers
            If careMan.GetCareManagerNo.Equals(CType(infoList(0), Business.Benefit.TO.InvoiceSevenBasicInfo2).GetChargeCareManagerNumber) Then
                Me.ied_CareManagerName.Text = careMan.GetCareManagerName
            End If
        Next

        '---------------------------------------------------------------------
        'サービス表設定
        '---------------------------------------------------------------------
        For index = 0 To infoList.Count - 1
            ' Row layout: 0 hyphenated service code, 1 service name spanning columns 1-2, 3
            ' unitage, 4 count, 5 service unitage, 6 summary, 7 the item object itself, 8 limit
            ' count. Columns 3 and 5 hold comma-formatted text, while column 4 holds the raw
            ' count.
            bs2 = infoList(index)
            model.RowCount += 1
            model.SetValue(model.RowCount - 1, 0, bs2.GetServiceCodeHyphen)
            Try
                ' Any failure looking up the service leaves the name blank instead of stopping the
                ' load.
                Dim service As CareService = dataController.GetCareService(bs2.GetServiceKindCode, bs2.GetServiceItemCode, bs2.GetServiceMonth)
                model.SetValue(model.RowCount - 1, 1, CType(service, Service).GetServiceName())
            Catch ex As Exception
                model.SetValue(model.RowCount - 1, 1, String.Empty)
            End Try
            spr_Kinkyu_Sheet1.Cells(model.RowCount - 1, 1).ColumnSpan = 2
            model.SetValue(model.RowCount - 1, 3, Util.StringConverter.ToCommaEditZeroToZero(bs2.GetUnitage))
            model.SetValue(model.RowCount - 1, 4, bs2.GetTimes)
            model.SetValue(model.RowCount - 1, 5, Util.StringConverter.ToCommaEditZeroToZero(bs2.GetServiceUnitage))
            model.SetValue(model.RowCount - 1, 6, bs2.GetRecapitulation)
            model.SetValue(model.RowCount - 1, 7, bs2)
            model.SetValue(model.RowCount - 1, 8, bs2.GetLimitCount)
        Next

        '---------------------------------------------------------------------
        '請求計算設定
        '---------------------------------------------------------------------
        Me.ied_Tannisuu.Text = Util.StringConverter.ToCommaEditZeroToZero(basisInfo.GetServiceUnitageTotal)
        Me.ied_TanisuuTanka.Text = basisInfo.GetUnitPricePoint
        Me.ied_SeikyuuGaku.Text = Util.StringConverter.ToCommaEditZeroToZero(basisInfo.GetAmountClaimed)

        ' Because beforeInvoiceSevenActiveRow is still -1, row 0 is painted and no earlier row is
        ' cleared; recording 0 lets the next click unpaint it.
        SetSelectBackColorToBeforeInvoiceSevenList(0)
        beforeInvoiceSevenActiveRow = 0
    End Sub

    Public Function GetCommitResult() As Boolean
        Return CommitResult
    End Function

    ''' <summary>
    ''' Returns the clone with any totals recalculated by the Change handler, even when the user
    ''' cancelled.
    ''' </summary>
    Public Function GetInvoiceSevenBasicInfo() As Business.Benefit.TO.InvoiceSevenBasicInfo2
        Return Me.basicInfo
    End Function

    ''' <summary>
    ''' Paints the given row across all columns in the highlight color, then resets the previous
    ''' row's color. Nothing happens on an empty sheet. The previous row is left alone when it is
    ''' the same row, is -1, or lies beyond the last row. Callers update beforeInvoiceSevenActiveRow
    ''' themselves afterwards.
    ''' </summary>
    Private Sub SetSelectBackColorToBeforeInvoiceSevenList(ByVal row As Integer)
        Dim firstColumnIndex As Integer = 0
        Dim lastColumnIndex As Integer = spr_Kinkyu_Sheet1.ColumnCount - 1
        Dim selectBackColor As Color
        Dim isMinus As Boolean = False

        If spr_Kinkyu_Sheet1.RowCount <= 0 Then
            Exit Sub
        End If

        selectBackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(60, Byte), Integer))
        spr_Kinkyu_Sheet1.Cells(row, firstColumnIndex, row, lastColumnIndex).BackColor = selectBackColor

        If beforeInvoiceSevenActiveRow = row Then
            Exit Sub
        End If

        If beforeInvoiceSevenActiveRow > spr_Kinkyu_Sheet1.RowCount - 1 Then
            Exit Sub
        End If

        ' A Color set to Nothing is the empty Color structure.
        Dim defaultBackColor As Color = Nothing
        If beforeInvoiceSevenActiveRow >= 0 Then
            spr_Kinkyu_Sheet1.Cells(beforeInvoiceSevenActiveRow, firstColumnIndex, beforeInvoiceSevenActiveRow, lastColumnIndex).BackColor = defaultBackColor
        End If
    End Sub

    ''' <summary>
    ''' Cancels the sub-editor for number cells, so none opens on the count column.
    ''' </summary>
    Private Sub spr_Kinkyu_SubEditorOpening(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SubEditorOpeningEventArgs) Handles spr_Kinkyu.SubEditorOpening
        Try
            Dim celltype As FarPoint.Win.Spread.CellType.ICellType = spr_Kinkyu_Sheet1.GetCellType(e.Row, e.Column)
            If TypeOf celltype Is FarPoint.Win.Spread.CellType.NumberCellType Then
                e.Cancel = True
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Acts only on edits to the count column in Open mode; every other edit is ignored.
    ''' </summary>
    Private Sub spr_Kinkyu_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr_Kinkyu.Change
        Dim index As Integer = 0
        Dim model As FarPoint.Win.Spread.Model.ISheetDataModel = spr_Kinkyu_Sheet1.Models.Data
        Dim bs2 As Business.Benefit.TO.InvoiceSevenBasicInfo2
        Dim beforeServiceUnitage As Integer = Nothing
        Dim limitCount As Integer = Nothing
        Dim afterTimes As Integer = 1
        Dim afterServiceUnitage As Integer = 0

        If (e.Column = 4) And (Me.screenDispMode = DispMode.Open) Then
            bs2 = model.GetValue(e.Row, 7)
            beforeServiceUnitage = model.GetValue(e.Row, 5)
            limitCount = model.GetValue(e.Row, 8)
            afterTimes = model.GetValue(e.Row, e.Column)

            ' A count of 0 is replaced by the row object's stored count and nothing else changes.
            If afterTimes = 0 Then
                model.SetValue(e.Row, e.Column, bs2.GetTimes)
                Exit Sub
            End If

            ' A count above the row's limit is reverted, the row reselected and message N042
            ' shown, unless the calculation period code is "07". For example, with a limit of 4
            ' and period "01", typing 5 restores the old count.
            If afterTimes > limitCount Then
                If Not "07".Equals(bs2.GetCalcPriod) Then
                    model.SetValue(e.Row, e.Column, bs2.GetTimes)
                    SetSelectBackColorToBeforeInvoiceSevenList(e.Row)
                    spr_Kinkyu_Sheet1.SetActiveCell(e.Row, 4)
                    beforeInvoiceSevenActiveRow = e.Row
                    MessageBoxViewer.ShowDialog("N042")
                    Exit Sub
                End If
            End If

            ' Example: unitage 250, old service unitage 500, new count 3 gives 750. A total of
            ' 2,000 becomes 2,000 − 500 + 750 = 2,250. With GetUnitPrice 1,045, the claimed amount
            ' is Floor(2,250 × 1,045 / 100) = Floor(23,512.5) = 23,512.
            afterServiceUnitage = afterTimes * bs2.GetUnitage
            Me.basicInfo.SetServiceUnitageTotal(Me.basicInfo.GetServiceUnitageTotal - beforeServiceUnitage + afterServiceUnitage)
            Me.basicInfo.SetAmountClaimed(CLng(Math.Floor(Me.basicInfo.GetServiceUnitageTotal * Me.basicInfo.GetUnitPrice / 100)))
            model.SetValue(e.Row, 5, Util.StringConverter.ToCommaEditZeroToZero(afterServiceUnitage))

            bs2.SetTimes(afterTimes)
            bs2.SetServiceUnitage(afterServiceUnitage)
            model.SetValue(e.Row, 7, bs2)

            ied_Tannisuu.Text = Util.StringConverter.ToCommaEditZeroToZero(basicInfo.GetServiceUnitageTotal)
            ied_TanisuuTanka.Text = basicInfo.GetUnitPricePoint
            ied_SeikyuuGaku.Text = Util.StringConverter.ToCommaEditZeroToZero(basicInfo.GetAmountClaimed)

            ' Rows whose service number is "99" are given the new unit total and claimed amount,
            ' so the commit saves them with the updated figures.
            For index = 0 To model.RowCount - 1
                bs2 = model.GetValue(index, 7)
                If bs2.GetServiceNo.Equals("99") Then
                    bs2.SetAmountClaimed(Me.basicInfo.GetAmountClaimed)
                    bs2.SetServiceUnitageTotal(Me.basicInfo.GetServiceUnitageTotal)
                    model.SetValue(index, 7, bs2)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' VB's And binds tighter than Or, so the test reads (not column 4 and not column 6) or
    ''' Reference mode; double-clicks pass only on the count or summary column in Open mode.
    ''' </summary>
    Private Sub spr_Kinkyu_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr_Kinkyu.CellDoubleClick
        If Not (e.Column = 4) And Not (e.Column = 6) Or (Me.screenDispMode = DispMode.Reference) Then
            e.Cancel = True
        End If
    End Sub
End Class
End Namespace
