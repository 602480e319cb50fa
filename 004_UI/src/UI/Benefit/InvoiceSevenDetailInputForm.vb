' Lets the user pick a care-state kind and a responsible care manager for one creation user, with
' the choices depending on the current offer service. ShowDialog stores the offer and user,
' enables the controls for that offer, fills both combo boxes, selects the values saved earlier,
' and then opens modally. The steps must run in that order, because selecting a saved value
' searches the items that were just added. The Set button validates the input, writes the selected
' codes back into the creation user and records it as the result. Cancel leaves the result as
' Nothing. GetReturnCreationUser exposes that result after the dialog closes.
Namespace UI.Benefit
Public Class InvoiceSevenDetailInputForm
    ''' <summary>
    ''' Fields filled by ShowDialog; the event handlers read offerService and creationUser, so they
    ''' are valid only after ShowDialog has run.
    ''' </summary>
    Private serviceMonth As String = Nothing
    Private creationUser As Business.Benefit.TO.InvoiceSevenCreationUser = Nothing
    Private offerService As Business.Benefit.TO.InvoiceSevenOfferService = Nothing
    Private returnCreationUser As Business.Benefit.TO.InvoiceSevenCreationUser = Nothing

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' 詳細入力フォームを表示します
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal owner As IWin32Window, ByVal offerService As Business.Benefit.TO.InvoiceSevenOfferService, ByVal creationUser As Business.Benefit.TO.InvoiceSevenCreationUser) As DialogResult
        ' The offer service is expected to be non-null; it is dereferenced here before anything
        ' else runs.
        serviceMonth = offerService.GetServiceMonth()
        Me.offerService = offerService
        Me.creationUser = creationUser

        '詳細入力パネルのコントロールを入力可能にする
        SetControlToDetailsInput()
        '詳細入力パネルに入力項目を設定
        SetDataToControls()
        '詳細入力パネルに前回入力した初期値を表示する
        SetDataToDetailInputGroup()
        ' The base ShowDialog blocks until Set or Cancel closes the form.
        Return MyBase.ShowDialog(owner)
    End Function

    ''' <summary>
    ''' キャンセルボタンをクリックしたときの処理
    ''' </summary>
    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        ' Closing here never assigns returnCreationUser, so GetReturnCreationUser returns Nothing
        ' after a cancel.
        Me.Close()
    End Sub

    ''' <summary>
    ''' 設定ボタンをクリックしたときの処理
    ''' </summary>
    Private Sub btn_Set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Set.Click
        Try
            ' Care-management creation requires both combos to be filled; the selected index is
            ' used to look up the stored code in SubItems.
            If offerService.GetOffer().Equals(Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.CareManagmentCreation) Then
                UIDataValidator.CheckRequire(icmb_CareStateKaind)
                UIDataValidator.CheckRequire(icmb_CareManager)
                creationUser.SetCareStateKaindCode(CStr(Me.icmb_CareStateKaind.SubItems(Me.icmb_CareStateKaind.SelectedIndex)))
                creationUser.SetChargeCareManagerNumber(CStr(Me.icmb_CareManager.SubItems(Me.icmb_CareManager.SelectedIndex)))
            ElseIf offerService.GetOffer().Equals(Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.AssistManagmentCreation) Then
                ' Assistance creation allows "none": an index of -1 (cleared with Delete) and the
                ' blank first item both produce an empty care-manager number.
                If Me.icmb_CareManager.SelectedIndex < 0 Then
                    creationUser.SetChargeCareManagerNumber(String.Empty)
                Else
                    creationUser.SetChargeCareManagerNumber(CStr(Me.icmb_CareManager.SubItems(Me.icmb_CareManager.SelectedIndex)))
                End If
            End If
            '戻り値としてデータをクラス変数に設定
            returnCreationUser = creationUser
            ' This is reached only when no check threw, so returnCreationUser is set only on a
            ' successful Set.
            Me.Close()
        Catch ex As InvalidDataException
            ' On a validation failure the message is shown, focus moves to the offending control
            ' if one is named, and the form stays open because Close was skipped.
            MessageBoxViewer.ShowDialog(ex.GetCode(), ex.GetParams())
            If Not ex.GetControl() Is Nothing Then
                ex.GetControl().Focus()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' 介護支援専門員コントロールでキーを押した時の動作
    ''' </summary>
    Private Sub icmb_CareManager_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles icmb_CareManager.KeyDown
        If offerService.GetOffer().Equals(Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.AssistManagmentCreation) Then
            ' Only under the assistance offer does Delete clear the care-manager choice, which
            ' matches the "none" handling in btn_Set_Click.
            If e.KeyCode = Keys.Delete Then
                Me.icmb_CareManager.SelectedIndex = -1
            End If
        ElseIf offerService.GetOffer().Equals(Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.CareManagmentCreation) Then
        End If
    End Sub

    ''' <summary>
    ''' 提供サービスに応じて入力項目が有効か無効かを決定する
    ''' </summary>
    Private Sub SetControlToDetailsInput()
        ' Offers other than these two leave the Enabled state as the designer set it.
        If offerService.GetOffer().Equals(Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.CareManagmentCreation) Then
            Me.icmb_CareStateKaind.Enabled = True
            Me.icmb_CareManager.Enabled = True
        ElseIf offerService.GetOffer().Equals(Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.AssistManagmentCreation) Then
            Me.icmb_CareStateKaind.Enabled = False
            Me.icmb_CareManager.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' 要介護度区分,介護支援専門員コンボボックスに入力パラメータを設定する
    ''' </summary>
    Private Sub SetDataToControls()
        Dim ledCtrl As Controller.Benefit.DataController = New Controller.Benefit.DataController()

        Me.icmb_CareStateKaind.Clear()
        Dim codeNames As IList = Nothing
        Dim careManagers As IList = Nothing
        '要介護度区分IlistはCtrlで取得する
        codeNames = ledCtrl.GetCareStateKaind2()
        For Each to_careStateKaind As Business.ControlMaster.TO.CodeName In codeNames
            ' Code names equal to this literal are left out of the care-state list.
            If Not "事業対象者".Equals(to_careStateKaind.GetName()) Then
                ' Items and SubItems share the key returned by Add, so a visible name and its code
                ' stay at the same index.
                Dim key As Integer = Me.icmb_CareStateKaind.Items.Add(to_careStateKaind.GetName())
                Me.icmb_CareStateKaind.SubItems.Add(key, to_careStateKaind.GetCode())
            End If
        Next
        '介護支援専門員Ilistを取得する
        careManagers = Business.Benefit.CareManagerInfo.GetCareManagers()

        Me.icmb_CareManager.Clear()
        ' Only the assistance offer gets a leading blank item, so under that offer the care
        ' managers start at index 1 rather than 0.
        If Me.offerService.GetOffer().Equals(Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.AssistManagmentCreation) Then
            'なし選択時サブアイテムにブランクをセット
            Dim key As Integer = Me.icmb_CareManager.Items.Add(String.Empty)
            Me.icmb_CareManager.SubItems.Add(key, String.Empty)
        End If
        For Each to_careManager As Business.Ledger.MOffice.TO.CareManager In careManagers
            ' Each entry displays the number and name joined by a full-width colon, but only the
            ' number is stored as the sub-item.
            Dim key As Integer = Me.icmb_CareManager.Items.Add(to_careManager.GetCareManagerNo() & "：" & to_careManager.GetCareManagerName())
            Me.icmb_CareManager.SubItems.Add(key, to_careManager.GetCareManagerNo())
        Next
        ' Under the care-management offer both labels are highlighted in bold; otherwise they use
        ' the plain style.
        If offerService.GetOffer().Equals(Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.CareManagmentCreation) Then
            Me.lbl_Yokaigodo.BackColor = Color.Lime
            Me.lbl_Yokaigodo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold)
            Me.lbl_CareManager.BackColor = Color.Lime
            Me.lbl_CareManager.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold)
        Else
            Me.lbl_Yokaigodo.BackColor = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.lbl_Yokaigodo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
            Me.lbl_CareManager.BackColor = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.lbl_CareManager.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        End If
    End Sub

    Private Sub SetDataToDetailInputGroup()
        If Me.offerService.GetOffer().Equals(Business.Benefit.TO.InvoiceSevenOfferService.InvoiceSevenService.CareManagmentCreation) Then
            '要介護度区分が設定されていたならば、要介護度区分コンボボックスに設定する
            For i As Integer = 0 To Me.icmb_CareStateKaind.Items.Count - 1
                ' The saved care-state code is matched against each item's code, and the first
                ' match is selected; if nothing matches, the selection is left as it was.
                If Me.icmb_CareStateKaind.SubItems(i).Equals(creationUser.GetCareStateKaindCode()) Then
                    Me.icmb_CareStateKaind.SelectedIndex = i
                    Exit For
                End If
            Next
        End If

        ' An empty saved number skips the search, so under the assistance offer the blank item is
        ' not selected, though Set still reads this as an empty number.
        If Not (creationUser.GetChargeCareManagerNumber().Equals("")) Then
            Business.Benefit.CareManagerInfo.GetCereManager(creationUser.GetChargeCareManagerNumber())
            For i As Integer = 0 To Me.icmb_CareManager.Items.Count - 1
                ' For example, if the saved number equals the sub-item at index 2, that item is
                ' selected and the loop stops.
                If Me.icmb_CareManager.SubItems(i).Equals(creationUser.GetChargeCareManagerNumber()) Then
                    Me.icmb_CareManager.SelectedIndex = i
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns the same creation user passed to ShowDialog after a successful Set, and Nothing
    ''' after a cancel.
    ''' </summary>
    Public Function GetReturnCreationUser() As Business.Benefit.TO.InvoiceSevenCreationUser
        Return returnCreationUser
    End Function

End Class
End Namespace
