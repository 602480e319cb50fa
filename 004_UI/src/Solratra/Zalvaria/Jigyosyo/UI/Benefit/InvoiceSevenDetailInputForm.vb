' A modal dialog for editing the care level and the responsible care manager on an
' InvoiceSevenCreationUser, with the editable fields chosen by the service kind from
' InvoiceSevenOfferService. ShowDialog stores its arguments and then runs three setup steps in
' order: enable the controls, fill both combo boxes, then preselect the values the user entity
' already holds. The Set button validates the input, writes the selected codes back into that same
' entity object and publishes it through GetReturnCreationUser. Each combo item shows text and
' keeps its code in SubItems(1), which every lookup and write-back reads.
Option Strict On
Option Explicit On
Option Infer Off

Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO

Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
''' <summary>
''' Callers open it through the ShowDialog overload below, not the base one, because that overload
''' fills the fields the other methods read.
''' </summary>
Public Class InvoiceSevenDetailInputForm

    'サービス年月
    Private serviceMonth As String = Nothing
    'データエンティティ
    Private creationUser As InvoiceSevenCreationUser = Nothing
    ''' <summary>
    ''' Stored by ShowDialog. Its GetOffer value decides whether the dialog runs the home-care rules
    ''' or the facility rules.
    ''' </summary>
    Private offerService As InvoiceSevenOfferService = Nothing
    ''' <summary>
    ''' Stays Nothing until the Set button succeeds, so Cancel or closing the window leaves
    ''' GetReturnCreationUser returning Nothing after the first display.
    ''' </summary>
    Private returnCreationUser As InvoiceSevenCreationUser = Nothing

    ''' <summary>
    ''' モーダルで表示します
    ''' </summary>
    ''' <param name="owner"></param>
    ''' <param name="offerService"></param>
    ''' <param name="creationUser"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Function ShowDialog(ByVal owner As IWin32Window, ByVal offerService As InvoiceSevenOfferService, ByVal creationUser As InvoiceSevenCreationUser) As DialogResult

        ' The service month must be a numeric string, because SetDataToControls converts it with
        ' CInt to choose the care level list.
        serviceMonth = offerService.GetServiceMonth()
        Me.offerService = offerService

        Me.creationUser = creationUser

        ' Order matters: the combos have to be filled before SetDataToDetailInputGroup searches
        ' their items for the stored codes.
        SetControlToDetailsInput()
        SetDataToControls()
        SetDataToDetailInputGroup()

        Return MyBase.ShowDialog(owner)
    End Function

    ''' <summary>
    ''' キャンセルボタンをクリックした時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' 設定ボタンをクリックした時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_Set_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Set.Click
        Try
            ' These four service kinds make up the home-care group and need both a care level and
            ' a care manager. When a check fails, the InvalidDataException handler below shows the
            ' message and leaves the dialog open.
            If offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.NewHokenServiceArtKyotakuIryou Or offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.NewHokenServiceArtKyotakuKaigo Or _
                offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.KyufuHokenKyotakuIryou Or offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.KyufuHokenKyotakuKaigo Then

                UIDataValidator.CheckRequire(Me.icmb_CareStateKaind)
                UIDataValidator.CheckRequire(Me.icmb_CareManager)

                ' The selected item's SubItems(1) holds the code added in SetDataToControls. The
                ' code is written into the caller's own object, not into a copy.
                creationUser.SetCareStateKaindCode(CStr(Me.icmb_CareStateKaind.SelectedItem.SubItems(1).Value))
                creationUser.SetChargeCareManagerNumber(CStr(Me.icmb_CareManager.SelectedItem.SubItems(1).Value))

            ElseIf offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.NewHokenServiceArtShisetsu Or offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.NewHokenServiceKanno Or _
                offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.KyufuHokenRyoyo Or offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.KyufuHokenShisetsu Then

                ' In the facility group the care manager is optional, and no selection is stored
                ' as String.Empty. SetDataToDetailInputGroup reads that same empty value as
                ' meaning no preselection.
                If Me.icmb_CareManager.SelectedIndex < 0 Then
                    creationUser.SetChargeCareManagerNumber(String.Empty)
                Else
                    creationUser.SetChargeCareManagerNumber(CStr(Me.icmb_CareManager.SelectedItem.SubItems(1).Value))
                End If


            End If
            ' Service kinds outside both groups reach this line without any setter call, so the
            ' entity is returned as it came in.
            returnCreationUser = creationUser

            Me.Close()
        Catch ex As InvalidDataException
            MessageBoxViewer.ShowDialog(ex.GetCode, ex.GetParams)
            ' The exception can name the control that failed so focus goes back to it. When it
            ' names none, only the message is shown.
            If Not ex.GetControl Is Nothing Then ex.GetControl.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' 担当居宅介護専門員コンボボックスでのkeydownイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub icmb_CareManager_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles icmb_CareManager.KeyDown
        If e.KeyCode = Keys.Delete Then

            ' Pressing Delete clears the selection, which is how a user returns a facility-group
            ' entry to the empty care manager.
            icmb_CareManager.SelectedIndex = -1

        End If
    End Sub

    ''' <summary>
    ''' サービス種類に対しての状態に設定します
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetControlToDetailsInput()
        If offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.NewHokenServiceArtKyotakuIryou Or offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.NewHokenServiceArtKyotakuKaigo Or _
           offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.KyufuHokenKyotakuIryou Or offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.KyufuHokenKyotakuKaigo Then
            '保険給付・在宅介護の場合
            icmb_CareStateKaind.Enabled = True
            icmb_CareManager.Enabled = True
        ElseIf offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.NewHokenServiceArtShisetsu Or offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.NewHokenServiceKanno Or _
                offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.KyufuHokenRyoyo Or offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.KyufuHokenShisetsu Then
            '保険給付・在宅介護を除いた場合
            icmb_CareStateKaind.Enabled = False
            ' In the facility group only the care manager can be edited. For kinds in neither
            ' group, both combos keep their designer state.
            icmb_CareManager.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' コントロールにデータを設定する
    ''' データはコンボボックスアイテムに設定するとき使う
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetDataToControls()

        Dim controller As New Solratra.Zalvaria.Jigyosyo.Controller.Benefit.DataController()

        '要介護度区分の読み込み
        icmb_CareStateKaind.Items.Clear()

        Dim yokaigodoList As IList = Nothing
        ' The month is compared numerically with the constant: a value one above it uses
        ' GetCareStateKaind2, and the constant itself still uses GetCareStateKaind.
        If CInt(serviceMonth) > CInt(200903) Then
            yokaigodoList = controller.GetCareStateKaind2()
        Else
            yokaigodoList = controller.GetCareStateKaind()
        End If

        For Each codeName As Solratra.Zalvaria.Jigyosyo.Business.ControlMaster.TO.CodeName In yokaigodoList
            '事業対象者を要介護度区分から除外
            If "事業対象者".Equals(codeName.GetName) Then
                Continue For
            End If

            Dim index As Integer = icmb_CareStateKaind.Items.Add(codeName.GetName())

            icmb_CareStateKaind.Items(index).SubItems.Add(codeName.GetCode())
        Next

        Dim careManagers As IList = Solratra.Zalvaria.Jigyosyo.Business.Benefit.CareManagerInfo.GetCareManagers()

        '介護支援専門員の読み込み
        icmb_CareManager.Items.Clear()

        For Each careManager As Solratra.Zalvaria.Jigyosyo.Business.Ledger.MOffice.TO.CareManager In careManagers
            ' The display text joins number and name with a full-width colon. Only the bare number
            ' goes into SubItems(1) for matching.
            Dim index As Integer = icmb_CareManager.Items.Add(careManager.GetCareManagerNo & "：" & careManager.GetCareManagerName)

            icmb_CareManager.Items(index).SubItems.Add(careManager.GetCareManagerNo)
        Next
    End Sub

    ''' <summary>
    ''' 既存データがある場合に詳細設定内容を設定します
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetDataToDetailInputGroup()

        Dim careManager As Solratra.Zalvaria.Jigyosyo.Business.Ledger.MOffice.TO.CareManager

        If offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.NewHokenServiceArtKyotakuIryou Or offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.NewHokenServiceArtKyotakuKaigo Or _
        offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.KyufuHokenKyotakuIryou Or offerService.GetOffer = InvoiceSevenOfferService.InvoiceSevenService.KyufuHokenKyotakuKaigo Then
            ' A linear search on the code. If no item matches, no selection is made.
            For index As Integer = 0 To icmb_CareStateKaind.Items.Count - 1 Step 1
                If icmb_CareStateKaind.Items(index).SubItems(1).Value.Equals(creationUser.GetCareStateKaindCode) Then
                    icmb_CareStateKaind.SelectedIndex = index
                    Exit For
                End If
            Next
        End If

        ' An empty care manager number means none was assigned, so the care manager search is
        ' skipped.
        If creationUser.GetChargeCareManagerNumber.Equals(String.Empty) Then Exit Sub

        careManager = Solratra.Zalvaria.Jigyosyo.Business.Benefit.CareManagerInfo.GetCereManager(creationUser.GetChargeCareManagerNumber)

        For index As Integer = 0 To icmb_CareManager.Items.Count - 1 Step 1
            ' Selects the first item whose stored number equals the entity's number.
            If icmb_CareManager.Items(index).SubItems(1).Value.Equals(creationUser.GetChargeCareManagerNumber) Then
                icmb_CareManager.SelectedIndex = index
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' 一覧で行を選択状態にする
    ''' </summary>
    ''' <param name="spread"></param>
    ''' <param name="row"></param>
    ''' <remarks></remarks>
    Private Sub SetSheetViewAddSelection(ByVal spread As FarPoint.Win.Spread.SheetView, ByVal row As Integer)
        ' Does nothing on an empty sheet. Otherwise it makes the row active and adds a one-cell
        ' selection at column 0 of that row.
        If spread.RowCount = 0 Then Return
        'アクティブ状態の行をセット
        spread.ActiveRowIndex = row
        '再選択された行をセットする
        spread.AddSelection(row, 0, 1, 1)
    End Sub

    ''' <summary>
    ''' OKButton押下時に詳細設定内容を設定する為のメソッド
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetReturnCreationUser() As InvoiceSevenCreationUser
        ' Call this after the dialog closes: it returns the edited entity after a successful Set,
        ' and Nothing otherwise.
        Return returnCreationUser
    End Function

End Class
End Namespace
