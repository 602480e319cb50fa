' A modal dialog that lets the user choose either the untransmitted claim year or one already
' transmitted claim year for a service month, then reports the choice through public getters once
' it closes. ShowDialog loads both kinds of data through InvoiceSevenController into fields, sets
' the radio buttons from what was found, fills the history grid and only then shows the form. Each
' grid row keeps its ClaimYear object in column 2, and DoSelect reads it back from the active row.
' The select button and grid double-click set selectedInvoiceSeven to True, the cancel button sets
' it to False, and callers check it before using the other getters.
Imports Solratra.Zalvaria.Jigyosyo.Util.Common
Imports Solratra.Zalvaria.Jigyosyo.Util
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Sender.TO
Imports Solratra.Zalvaria.Jigyosyo.Controller.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Business
Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit

Public Class InvoiceSevenHistoryForm
    ''' <summary>
    ''' Result list set only by DoSelect; it stays Nothing until a selection is made.
    ''' </summary>
    Private invoiceSevenInfoList As System.Collections.IList = Nothing
    ''' <summary>
    ''' Loaded once in ShowDialog and reused by DoSelect, so choosing untransmitted data needs no
    ''' second fetch.
    ''' </summary>
    Private unTransmissonInvoiceSevenInfoList As System.Collections.IList = Nothing
    Private objectClaimYear As ClaimYear = Nothing
    Private unTransmissionClaimYear As ClaimYear = Nothing
    ''' <summary>
    ''' Transmitted ClaimYear objects; the grid rows are built from these.
    ''' </summary>
    Private transmissionClaimYears As System.Collections.IList = Nothing
    ''' <summary>
    ''' Compared numerically after CInt, so it must be a numeric year-month string: "200903" gives
    ''' 200903 &lt; 200904 and uses GetInvoiceSevenInfoList, while "200904" uses
    ''' GetInvoiceSevenInfoList2.
    ''' </summary>
    Private serviceMonth As String = String.Empty
    Private unTransmissionInvoiceSeven As Boolean = False
    Private selectedInvoiceSeven As Boolean = False

    ''' <summary>
    ''' The order matters: the radio setup reads the fields loaded just above, and DoOptionBtnSelect
    ''' branches on the radio state that setup leaves behind.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal owner As System.Windows.Forms.IWin32Window, _
                               ByVal serviceMonth As String) As System.Windows.Forms.DialogResult

        '引数をメンバー変数にセット
        Me.serviceMonth = serviceMonth

        '選択一覧オブジェクトに必要な情報を取得する
        '1．未送信データ一覧取得処理　明細書作成済
        '2．送信データ処理　過去２ヶ月分の明細書作成済すべて
        unTransmissionClaimYear = GetDataToUnTransmissionClaimYear(serviceMonth)
        transmissionClaimYears = GetDataToTransmissionClaimYears(serviceMonth)

        '１．で取得したClaimYearから明細書に必要な情報を取得する
        unTransmissonInvoiceSevenInfoList = GetDataToInvoceSevenList(unTransmissionClaimYear)

        '一覧からの選択状況を取得しそれに応じて
        'コントロールの表示を操作する
        SetControlToUnTransmissionOptionBtn()

        'サービス提供年月をセッティング
        SetDataToServiceMonth(serviceMonth)

        'オプションボタンのチェック状態をシミュレートして履歴一覧をセットする
        DoOptionBtnSelect()

        ' Blocks until DoSelect or the cancel button calls Close; the getters hold the outcome
        ' afterwards.
        Return MyBase.ShowDialog(owner)

    End Function


    Private Sub btn_Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Select.Click

        DoSelect()

    End Sub

    ''' <summary>
    ''' Acts like the select button, but only on data cells and only while that button is enabled.
    ''' </summary>
    Private Sub spr_HistoryList_CellDoubleClick(ByVal sender As System.Object, _
                                ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr_HistoryList.CellDoubleClick

        '列ヘッダーダブルクリック時は選択できなくする
        If e.ColumnHeader = True Then Exit Sub

        '選択ボタンの状態も一応調べる
        If btn_Select.Enabled = False Then Exit Sub

        '選択
        DoSelect()

        ' Stops the grid from carrying on with its own handling of the double click after the form
        ' has been closed.
        e.Cancel = True

    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click

        ' Tells the caller to ignore the getters.
        selectedInvoiceSeven = False

        '何度働かせても同じ。
        Me.Close()

    End Sub

    Private Sub rdo_UnTransmission_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdo_UnTransmission.CheckedChanged

        DoOptionBtnSelect()

    End Sub

    ''' <summary>
    ''' False always disables the button. True enables it in untransmitted mode even though that
    ''' grid is empty, and in transmitted mode only when rows exist and one is active.
    ''' </summary>
    Private Sub SetControlToSelectBtn(ByVal mode As Boolean)

        Select Case mode
            Case False
                btn_Select.Enabled = False
            Case True
                If rdo_UnTransmission.Checked Then
                    btn_Select.Enabled = True
                Else
                    If spr_HistoryList_Sheet1.ActiveRowIndex >= 0 And _
                        spr_HistoryList_Sheet1.RowCount <> 0 Then
                        btn_Select.Enabled = True
                    Else
                        btn_Select.Enabled = False
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' When both sources are available, untransmitted is checked last and ends up selected. When
    ''' neither is available, both are unchecked, DoOptionBtnSelect takes the transmitted branch,
    ''' the grid stays empty and the select button is disabled.
    ''' </summary>
    Private Sub SetControlToUnTransmissionOptionBtn()

        'チェック状態が変わった時のイベントを一時的に外し、
        'その後付け直すことで無限ループを回避した。
        RemoveHandler rdo_UnTransmission.CheckedChanged, AddressOf rdo_UnTransmission_CheckedChanged

        If transmissionClaimYears Is Nothing OrElse transmissionClaimYears.Count = 0 Then
            rdo_Transmission.Enabled = False
            rdo_Transmission.Checked = False
        Else
            rdo_Transmission.Enabled = True
            rdo_Transmission.Checked = True
        End If
        ' Untransmitted data is offered only if a claim year exists and its info list has at least
        ' one entry.
        If unTransmissionClaimYear Is Nothing Then
            rdo_UnTransmission.Enabled = False
            rdo_UnTransmission.Checked = False
        Else
            If unTransmissonInvoiceSevenInfoList Is Nothing OrElse _
                unTransmissonInvoiceSevenInfoList.Count = 0 Then
                rdo_UnTransmission.Enabled = False
                rdo_UnTransmission.Checked = False
            Else
                rdo_UnTransmission.Enabled = True
                rdo_UnTransmission.Checked = True
            End If
        End If

        '上で外したイベントを再度付ける
        AddHandler rdo_UnTransmission.CheckedChanged, AddressOf rdo_UnTransmission_CheckedChanged

    End Sub

    Private Function GetDataToUnTransmissionClaimYear(ByVal serviceMonth As String) As ClaimYear
        Dim invoiceSevenController As New InvoiceSevenController
        Return invoiceSevenController.GetUntransmissionClaimYear(serviceMonth)
    End Function

    Private Function GetDataToTransmissionClaimYears(ByVal serviceMonth As String) As System.Collections.IList
        Dim invoiceSevenController As New InvoiceSevenController
        Return invoiceSevenController.GetTransmissionClaimYears(serviceMonth)
    End Function

    Private Function GetDataToInvoceSevenList(ByVal claimYear As ClaimYear) As System.Collections.IList
        If claimYear Is Nothing Then Return Nothing
        Dim invoiceSevenController As New InvoiceSevenController
        ' The same 200904 rule decides the controller method here, in the grid build and in
        ' DoSelect.
        If CInt(serviceMonth) < 200904 Then
            Return invoiceSevenController.GetInvoiceSevenInfoList(claimYear)
        Else
            Return invoiceSevenController.GetInvoiceSevenInfoList2(claimYear)
        End If
    End Function

    Private Sub SetDataToServiceMonth(ByVal serviceMonth As String)
        lbl_ServiceMonth.Text = DateUtil.ToJapaneseMonth(serviceMonth)
    End Sub

    Private Sub SetDataToTransmissionHistoryList(ByVal serviceMonth As String)
        Dim invoiceSevenController As New InvoiceSevenController
        Dim sheetModel As FarPoint.Win.Spread.Model.ISheetDataModel = spr_HistoryList_Sheet1.Models.Data

        ' Clearing first keeps rows from building up each time the radio buttons switch the grid.
        sheetModel.RowCount = 0

        'ソート順を逆にする
        If Not transmissionClaimYears Is Nothing Then
            If transmissionClaimYears.Count = 0 Then
                Exit Sub
            End If

            'ソート済みリストにセットしなおす
            Dim sortedList As New System.Collections.SortedList(New DescendingComparer)
            Dim claimYear As ClaimYear
            For Each claimYear In transmissionClaimYears
                'まず交換情報識別番号にて保険者負担、公費負担を判定する。
                If claimYear.GetExchangeInfoIdentificationNo().Equals("7111") Then
                    Dim invoiceSevenInfoList As System.Collections.IList = Nothing

                    If CInt(Me.serviceMonth) < 200904 Then
                        invoiceSevenInfoList = invoiceSevenController.GetInvoiceSevenInfoList(claimYear)
                    Else
                        invoiceSevenInfoList = invoiceSevenController.GetInvoiceSevenInfoList2(claimYear)
                    End If

                    ' A claim year whose info list is empty gets no row, so every listed row has
                    ' data to select.
                    If invoiceSevenInfoList.Count > 0 Then
                        sortedList.Add(claimYear.GetClaimDate, claimYear)
                    End If
                End If
            Next

            'ソート順を逆にする
            Dim count As Integer
            Dim addedClaimYear As ClaimYear
            For count = 0 To sortedList.GetValueList.Count - 1
                'データがないのに行が確保されてしまう不具合をなおす
                sheetModel.RowCount += 1
                addedClaimYear = sortedList.GetValueList.Item(count)
                sheetModel.SetValue(count, 0, DateUtil.ToJapaneseMonth(addedClaimYear.GetClaimMonth))
                sheetModel.SetValue(count, 1, DateUtil.ToJapaneseTime(addedClaimYear.GetClaimDate))
                ' Column 0 shows the claim month and column 1 the claim date, while column 2 holds
                ' the ClaimYear object that DoSelect reads.
                sheetModel.SetValue(count, 2, addedClaimYear)
            Next

        End If

    End Sub

    ''' <summary>
    ''' Only empties the grid, so untransmitted mode always shows no rows.
    ''' </summary>
    Private Sub SetDataToUnTransmissionHistoryList()
        Dim invoiceSevenController As New InvoiceSevenController
        Dim sheetModel As FarPoint.Win.Spread.Model.ISheetDataModel = spr_HistoryList_Sheet1.Models.Data

        sheetModel.RowCount = 0

        '出力を行わないため。
        '明細書作成後、請求日時をセットして行一覧を表示するように
        '指定があった。が、運用統合されなかったため、削除した
        '詳しくは5/11の打ち合わせ資料を参照のこと。

    End Sub

    ''' <summary>
    ''' For untransmitted data it copies the cached fields. Otherwise it takes the ClaimYear from
    ''' the active row's column 2 and fetches that year's info list again.
    ''' </summary>
    Private Sub DoSelect()
        'ラジオボタンの状態を見て、どちらの預かりデータを取得するかを決める
        If rdo_UnTransmission.Checked = True Then
            objectClaimYear = unTransmissionClaimYear
            unTransmissionInvoiceSeven = True
            invoiceSevenInfoList = unTransmissonInvoiceSevenInfoList
        Else
            Dim invoiceSevenController As New InvoiceSevenController
            Dim claimYear As ClaimYear
            '選択された完了日時のClaimYearを選択行のセルから持ってくる
            claimYear = spr_HistoryList_Sheet1.Cells(spr_HistoryList_Sheet1.ActiveRowIndex, 2).Value

            '選択された完了日時に対するデータをひっぱってくる
            objectClaimYear = claimYear
            unTransmissionInvoiceSeven = False
            If CInt(Me.serviceMonth) < 200904 Then
                invoiceSevenInfoList = invoiceSevenController.GetInvoiceSevenInfoList(claimYear)
            Else
                invoiceSevenInfoList = invoiceSevenController.GetInvoiceSevenInfoList2(claimYear)
            End If

        End If

        ' Set before Close so the caller sees a completed selection once ShowDialog returns.
        selectedInvoiceSeven = True

        Me.Close()

    End Sub

    ''' <summary>
    ''' Called from ShowDialog and whenever the untransmitted radio changes; it rebuilds the grid,
    ''' selects row 0 and re-evaluates the select button.
    ''' </summary>
    Private Sub DoOptionBtnSelect()

        '未転送データを選択した場合、空の一覧を表示する
        If rdo_UnTransmission.Checked Then
            SetDataToUnTransmissionHistoryList()
        Else
            '完了履歴を選択した場合、完了履歴一覧を表示する
            SetDataToTransmissionHistoryList(serviceMonth)
        End If

        '表示できている履歴の先頭を選択しておく
        SetSheetViewAddSelection(spr_HistoryList_Sheet1, 0)

        '選択ボタンがおせるようにしておく
        SetControlToSelectBtn(True)

    End Sub

    Private Sub SetSheetViewAddSelection(ByVal spread As FarPoint.Win.Spread.SheetView, ByVal row As Integer)

        ' On an empty sheet nothing is selected, so ActiveRowIndex is never pointed at a row that
        ' does not exist.
        If spread.RowCount = 0 Then Exit Sub
        spread.ActiveRowIndex = row
        spread.AddSelection(row, 0, 1, 1)

    End Sub

    ''' <summary>
    ''' Meaningful only after the dialog closed with IsSelectedInvoiceSeven True.
    ''' </summary>
    Public Function GetInvoiceSevenInfoList() As System.Collections.IList

        Return invoiceSevenInfoList

    End Function

    Public Function GetObjectClaimYear() As ClaimYear

        Return objectClaimYear

    End Function

    ''' <summary>
    ''' True when the untransmitted data was chosen, False when a transmitted history row was
    ''' chosen.
    ''' </summary>
    Public Function IsUnTransmissionInvoiceSeven() As Boolean

        Return unTransmissionInvoiceSeven

    End Function

    Public Function IsSelectedInvoiceSeven() As Boolean

        Return selectedInvoiceSeven

    End Function


End Class
End Namespace
