' Lets the user pick a care state and an insurer number for one creation user in a given service
' month, then writes the picks back onto that user. ShowDialog stores the user and month, fills
' both combos, reselects values the user already holds, and only then opens the form. Set checks
' that an area price master exists for the picks before changing the user. Cancel stores nothing,
' so GetReturnCreationUser stays Nothing until Set succeeds.
Imports Solratra.Zalvaria.Jigyosyo.Controller
Imports Solratra.Zalvaria.Jigyosyo.Controller.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Business
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Master.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MUser.TO
Imports Solratra.Zalvaria.Jigyosyo.Common.Util
Imports Solratra.Zalvaria.Jigyosyo.Common.UI
Imports Solratra.Zalvaria.Jigyosyo.Logic.MasterDataLogic

Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
Public Class InvoiceSevenSODetailInputForm

    Private serviceMonth As String = Nothing

    Private creationUser As InvoiceSevenSOCreationUser = Nothing
    ''' <summary>
    ''' Assigned only on a successful Set, which lets callers tell Set from Cancel.
    ''' </summary>
    Private returnCreationUser As InvoiceSevenSOCreationUser = Nothing

    Public Sub New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Both fields must be set before the fill steps, which read them. Fill must come before
    ''' reselect, since reselection only finds items already added.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal owner As IWin32Window, ByVal creationUser As InvoiceSevenSOCreationUser, ByVal serviceMonth As String) As DialogResult


        '対象の事業者情報を保持
        Me.creationUser = creationUser
        Me.serviceMonth = serviceMonth

        'コンボボックスを選択可能な状態にする
        SetDataToControls()

        '仮入力されている保険者があった場合には、表示する
        SetDataToDetailInputGroup()

        Return MyBase.ShowDialog(owner)

    End Function

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click

        Me.Close()

    End Sub

    '「設定」ボタン押下
    Private Sub btn_Set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Set.Click

        Try
            ' Runs first so an empty care state stops here, before the lookup or any change to
            ' creationUser.
            UIDataValidator.CheckRequire(icmb_CareStateKaind)

            Dim areaPriceMaster As AreaPriceMaster
            Dim controller As New InvoiceSevenSOController
            areaPriceMaster = New AreaPriceMaster
            ' With no insurer selected, whether the list was empty or cleared with Delete, an
            ' empty string is checked here and later stored on the user.
            If icmb_HokensyaNo.SelectedIndex < 0 Then
                areaPriceMaster = controller.checkAreaPriceMaster(creationUser.GetInsuranceNo(), "", "AF", serviceMonth)
            Else
                areaPriceMaster = controller.checkAreaPriceMaster(creationUser.GetInsuranceNo(), CType(icmb_HokensyaNo.SelectedItem.SubItems(1).Value, String), "AF", serviceMonth)
            End If

            ' The user is updated only after this passes, so a failed lookup leaves creationUser
            ' unchanged and keeps the dialog open with message N175.
            If areaPriceMaster Is Nothing Then
                Throw New InvalidDataException("N175")
            End If

            ' SubItems(1) holds the UserCareState added during fill, so its dates and code are
            ' copied together.
            Dim userCareState As UserCareState = CType(icmb_CareStateKaind.SelectedItem.SubItems(1).Value, UserCareState)
            creationUser.SetCareStateCode(userCareState.GetStartDate(), userCareState.GetEndDate(), userCareState.GetCareStateCode())

            If icmb_HokensyaNo.SelectedIndex < 0 Then
                creationUser.SetHokensyaNo("")
            Else
                creationUser.SetHokensyaNo(CType(icmb_HokensyaNo.SelectedItem.SubItems(1).Value, String))
            End If

            returnCreationUser = creationUser

            Me.Close()

        Catch ex As InvalidDataException
            MessageBoxViewer.ShowDialog(ex.GetCode, ex.GetParams)
            If (ex.GetControl IsNot Nothing) Then
                ex.GetControl.Focus()
            End If
            Return
        End Try

    End Sub

    Private Sub icmb_CareStateKaind_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles icmb_CareStateKaind.KeyDown

        If (e.KeyCode = Keys.Delete) Then

            icmb_CareStateKaind.SelectedIndex = -1

        End If

    End Sub

    Private Sub icmb_HokensyaNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles icmb_HokensyaNo.KeyDown

        ' Delete clears the selection, which Set then treats as no insurer.
        If (e.KeyCode = Keys.Delete) Then

            icmb_HokensyaNo.SelectedIndex = -1

        End If

    End Sub

    Private Sub SetDataToControls()

        Dim controller As New DataController

        Dim displayList As IList

        '要支援状態区分
        Me.icmb_CareStateKaind.Items.Clear()

        displayList = Nothing

        displayList = creationUser.GetUser.GetUserCareStates(serviceMonth)

        ' Only care state codes 12 and 13 are offered, sorted by code; other states for the month
        ' are dropped.
        Dim careStateDisplayList As IList = (From obj As UserCareState In displayList
                                             Where obj.GetCareStateCode = "12" Or obj.GetCareStateCode = "13"
                                             Order By obj.GetCareStateCode).ToList

        Dim footVariable As Integer
        For Each obj As UserCareState In careStateDisplayList

            footVariable = Me.icmb_CareStateKaind.Items.Add(obj.GetCareStateName())
            Me.icmb_CareStateKaind.Items(footVariable).SubItems.Add(obj)
        Next
        ' A single candidate is preselected; with two, the user must choose unless reselection
        ' finds a match.
        If careStateDisplayList.Count = 1 Then
            Me.icmb_CareStateKaind.SelectedIndex = 0
        End If
        displayList = Nothing

        '施設所在保険者番号
        Me.icmb_HokensyaNo.Items.Clear()
        displayList = Nothing

        'ユーザー住所テーブルから情報を取得し、保険者名を取得する

        displayList = creationUser.GetUser.GetUserJusyochiInfos()

        ' Keeps address records whose start and end, read as integers, enclose the service month,
        ' and whose insurer code differs from the user's insurance number minus its first two
        ' characters. So serviceMonth must be numeric in the same form as those dates.
        Dim insuraceNoDispList As IList = (From obj As UserJusyochi In displayList
                                           Where CInt(obj.GetNinteiStart2Date) <= CInt(serviceMonth) And CInt(obj.GetNinteiEnd2Date) >= CInt(serviceMonth) And obj.GetSSHokensyaCD <> creationUser.GetUser.GetInsuranceNo.Substring(2)
                                           ).ToList

        ' With no candidates, the insurer combo stays empty and unselected.
        If insuraceNoDispList.Count = 0 Then

            Return

        End If

        Dim defaultIndex As Integer = 0
        Dim dateTarget As Integer = 0

        For footInsuraceNoList As Integer = 0 To insuraceNoDispList.Count - 1

            Dim userJusyochi As UserJusyochi = CType(insuraceNoDispList(footInsuraceNoList), UserJusyochi)
            Dim dispStr As String = userJusyochi.GetSSHokensyaCD() & "：" & userJusyochi.GetHokensyaName()
            Me.icmb_HokensyaNo.Items.Add(dispStr)
            Me.icmb_HokensyaNo.Items(footInsuraceNoList).SubItems.Add(userJusyochi.GetSSHokensyaCD)

            ' Makes the default the record with the latest start: for starts 100 and 250, the
            ' second wins. On equal starts the earlier row stays, because the test is strictly
            ' greater.
            If (CInt(userJusyochi.GetNinteiStart2Date) > dateTarget) Then
                dateTarget = CInt(userJusyochi.GetNinteiStart2Date)
                defaultIndex = footInsuraceNoList

            End If

        Next

        Me.icmb_HokensyaNo.SelectedIndex = defaultIndex

    End Sub

    Private Sub SetDataToDetailInputGroup()
        Dim forIndex As Integer = 0
        Dim careManager As Business.Ledger.MOffice.TO.CareManager

        ' With no match, any automatic single-item selection stands.
        For forIndex = 0 To Me.icmb_CareStateKaind.Items.Count - 1
            If DirectCast(icmb_CareStateKaind.Items(forIndex).SubItems(1).Value, UserCareState).GetCareStateCode.Equals(creationUser.GetCareStateKaindCode) Then
                Me.icmb_CareStateKaind.SelectedIndex = forIndex
                Exit For
            End If
        Next forIndex

        ' An empty stored insurer keeps the latest-start default.
        If creationUser.GetHokensyaNo.Equals("") Then
            Return
        End If
        'ケアマネージャー情報は以前のケアマネージャー情報ではない。ユーザー所在地テーブルから検索を行う
        careManager = CareManagerInfo.GetCereManager(creationUser.GetHokensyaNo)

        '保険者情報を再表示
        For forIndex = 0 To Me.icmb_HokensyaNo.Items.Count - 1

            ' If the stored code is not among the current candidates, the default stays selected.
            If Me.icmb_HokensyaNo.Items(forIndex).SubItems(1).Value.Equals(creationUser.GetHokensyaNo) Then
                Me.icmb_HokensyaNo.SelectedIndex = forIndex
                Exit For
            End If
        Next
    End Sub

    Public Function GetReturnCreationUser() As InvoiceSevenSOCreationUser

        Return returnCreationUser

    End Function

End Class
End Namespace
