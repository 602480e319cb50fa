' Drives a modal dialog for choosing a user's care state and an insurer code before an invoice
' entry is created. ShowDialog stores the creation user and service month, fills both combo boxes
' from the user's records, reselects the values already held by the creation user, and then shows
' the form. The Set button validates the choices, checks them through the controller, writes them
' back into the same creation user object, and exposes it through GetReturnCreationUser.
Imports Business.Common
Imports Business.Benefit
Imports System.Linq
Imports IWin32Window = System.Windows.Forms.IWin32Window

Namespace UI.Benefit
Public Class InvoiceSevenSODetailInputForm

	Private Const ICMB_DISPLAY As String = "(選択してください)"
	Private Const HOKENSYAFUKUSU As String = "(複数あり)"
	Private serviceMonth As String = Nothing

	Private creationUser As Business.Benefit.TO.InvoiceSevenSOCreationUser = Nothing
	Private returnCreationUser As Business.Benefit.TO.InvoiceSevenSOCreationUser = Nothing

	''' <summary>
	''' The fields must be assigned before the two fill methods run, because both read them.
	''' SetDataToDetailInputGroup runs second so the creation user's stored values override the
	''' default selections made while filling.
	''' </summary>
	Public Function ShowDialog(ByVal owner As IWin32Window, ByVal creationUser As Business.Benefit.TO.InvoiceSevenSOCreationUser, ByVal serviceMonth As String) As DialogResult
		Me.creationUser = creationUser
		Me.serviceMonth = serviceMonth
		SetDataToControls()
		SetDataToDetailInputGroup()
		Return MyBase.ShowDialog(owner)
	End Function

	Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
		Me.Close()
	End Sub

	Private Sub btn_Set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Set.Click
		Try
			'要支援状態区分は必須入力チェック
			UIDataValidator.CheckRequire(icmb_CareStateKaind)

			If Not (String.IsNullOrEmpty(icmb_HokensyaNo.SelectedItem)) Then
				' The placeholder row is stored with itself as its sub-item, so picking it is
				' rejected here with the combo highlighted.
				If CStr(icmb_HokensyaNo.SubItems.Item(icmb_HokensyaNo.SelectedIndex)) = Me.ICMB_DISPLAY Then
					icmb_HokensyaNo.BackColor = Color.Pink
					Throw New InvalidDataException("WKW088")
				End If
				icmb_HokensyaNo.BackColor = Color.White
			End If
			'Return以降は詳細設定に誤りはないと判断する
			'住民マスタから事業所と保健者の選択判定を行う
			Dim ctrl As New Controller.Benefit.InvoiceSevenSOController
			Dim masterAreaPriceMaster As New Business.Master.TO.AreaPriceMaster()
			' An index below 1 (none, or row 0) is sent to the check as an empty insurer code
			' rather than as a row's sub-item.
			If icmb_HokensyaNo.SelectedIndex < 1 Then
				masterAreaPriceMaster = ctrl.checkAreaPriceMaster(Me.creationUser.GetInsuranceNo(), "", "AF", serviceMonth)
			Else
				masterAreaPriceMaster = ctrl.checkAreaPriceMaster(Me.creationUser.GetInsuranceNo(), icmb_HokensyaNo.SubItems.Item(icmb_HokensyaNo.SelectedIndex), "AF", serviceMonth)
			End If
			If masterAreaPriceMaster Is Nothing Then
				'WKN175 エラー
				Throw New InvalidDataException("WKN175")
			End If
			' Leaving the insurer blank while candidate rows exist asks for confirmation, and
			' answering No returns with the dialog still open.
			If String.IsNullOrEmpty(icmb_HokensyaNo.SelectedItem) AndAlso icmb_HokensyaNo.SubItems.Count > 1 Then
				If MessageBoxViewer.ShowDialog("QK0003") = Windows.Forms.DialogResult.No Then
					Return
				End If
			End If

			Dim selectUserCareState As Business.Ledger.MUser.TO.UserCareState = DirectCast(icmb_CareStateKaind.SubItems.Item(icmb_CareStateKaind.SelectedIndex), Business.Ledger.MUser.TO.UserCareState)
			'Return以降は住民マスタから居宅判定を行った結果を元に、介護度を設定する
			creationUser.SetCareStateCode(selectUserCareState.GetStartDate(), selectUserCareState.GetEndDate(), selectUserCareState.GetCareStateCode())

			If icmb_HokensyaNo.SelectedIndex < 1 Then
				Me.creationUser.SetHokensyaNo("")
			Else
				Me.creationUser.SetHokensyaNo(icmb_HokensyaNo.SubItems.Item(icmb_HokensyaNo.SelectedIndex))
			End If
			' returnCreationUser is assigned only on this successful path, so after Cancel or a
			' validation error GetReturnCreationUser stays Nothing.
			Me.returnCreationUser = Me.creationUser
			Me.Close()
		Catch ex As InvalidDataException
			MessageBoxViewer.ShowDialog(ex.GetCode(), ex.GetParams())
			If ex.GetControl IsNot Nothing Then
				ex.GetControl().Focus()
			End If
		End Try
	End Sub

	Private Sub icmb_HokensyaNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		If e.KeyCode = Keys.Delete Then icmb_HokensyaNo.SelectedIndex = -1
	End Sub

	Private Sub SetDataToControls()
		Dim rController As New Controller.Benefit.DataController

		'住民マスタから事業所に紐付く介護度をコンボボックスへ設定する
		icmb_CareStateKaind.Clear()

		Dim list As IList = Nothing
		list = creationUser.GetUser.GetUserCareStates(serviceMonth)

		Dim carestateData As IList = Nothing
		' This compares six-digit year-month strings, so their text order matches their time
		' order. For example, "202103" keeps only codes 06, 12 and 13, while "202104" lists every
		' care state.
		If serviceMonth <= "202103" Then
			carestateData = (From obj In list.Cast(Of Business.Ledger.MUser.TO.UserCareState)() Where obj.GetCareStateCode() = "06" Or obj.GetCareStateCode() = "12" Or obj.GetCareStateCode() = "13" Order By obj.GetCareStateCode()).ToList()
		Else
			carestateData = (From Obj In list.Cast(Of Business.Ledger.MUser.TO.UserCareState) Order By Obj.GetCareStateCode()).ToList()
		End If

		For Each userCare As Business.Ledger.MUser.TO.UserCareState In carestateData
			Dim index As Integer = icmb_CareStateKaind.Items.Add(userCare.GetCareStateName())
			icmb_CareStateKaind.SubItems.Add(index, userCare)
		Next

		' A single candidate is preselected so the required check can pass without user action.
		If carestateData.Count = 1 Then icmb_CareStateKaind.SelectedIndex = 0

		'住民マスタから事業所に紐付く施設所在保険者番号をコンボボックスへ設定する
		list = Nothing

		icmb_HokensyaNo.Clear()

		list = creationUser.GetUser.GetUserJusyochiInfos()

		'対象月より後に開始する要支援認定有効期間、または、自介護度の場合、事業所所在保険者は表示させない
		Dim jusyochiData As IList = (From obj As Business.Ledger.MUser.TO.UserJusyochi In list _
									Where CInt(obj.GetNinteiStart2Date) <= CInt(serviceMonth) And CInt(obj.GetNinteiEnd2Date) >= CInt(serviceMonth) And Not obj.GetSSHokensyaCD = creationUser.GetUser.GetInsuranceNo.Substring(2)).ToList()

		Dim firstSelectIndex As Integer = 0
		Dim blankIndex As Integer = 0
		Dim infoLatestIndex As Integer = 0
		Dim multiIndex As Integer = 0
		Dim tempIndex As Integer = 0

		' When the stored insurer is the multiple marker, the rows are: 0 is the placeholder, 1 is
		' blank, and 2 onward are entries. Otherwise 0 is blank and entries start at 1, which is
		' why tempIndex adds 2 or 1.
		If creationUser.GetHokensyaNo.Equals(HOKENSYAFUKUSU) Then
			multiIndex = icmb_HokensyaNo.Items.Add(Me.ICMB_DISPLAY)
			icmb_HokensyaNo.SubItems.Add(multiIndex, Me.ICMB_DISPLAY)
			icmb_HokensyaNo.SelectedIndex = multiIndex
			blankIndex = icmb_HokensyaNo.Items.Add("")
			icmb_HokensyaNo.SubItems.Add(blankIndex, "")
			Dim i As Integer
			For i = 0 To jusyochiData.Count - 1
				Dim jusyochiInfo As Business.Ledger.MUser.TO.UserJusyochi = DirectCast(jusyochiData.Item(i), Business.Ledger.MUser.TO.UserJusyochi)
				Dim display As String
				display = jusyochiInfo.GetSSHokensyaCD & "：" & jusyochiInfo.GetHokensyaName
				icmb_HokensyaNo.Items.Add(display)
				tempIndex = i + 2
				icmb_HokensyaNo.SubItems.Add(tempIndex, jusyochiInfo.GetSSHokensyaCD)
				' Despite its name, infoLatestIndex holds the latest start date seen so far. With
				' starts 20200101 and 20210401, firstSelectIndex ends on the second entry's row.
				If CInt(jusyochiInfo.GetNinteiStart2Date) > infoLatestIndex Then
					infoLatestIndex = CInt(jusyochiInfo.GetNinteiStart2Date)
					firstSelectIndex = tempIndex
				End If
			Next
		Else
			blankIndex = icmb_HokensyaNo.Items.Add("")
			icmb_HokensyaNo.SubItems.Add(blankIndex, "")
			Dim i As Integer
			For i = 0 To jusyochiData.Count - 1
				Dim jusyochiInfo As Business.Ledger.MUser.TO.UserJusyochi = DirectCast(jusyochiData.Item(i), Business.Ledger.MUser.TO.UserJusyochi)
				Dim display As String
				display = jusyochiInfo.GetSSHokensyaCD & "：" & jusyochiInfo.GetHokensyaName
				icmb_HokensyaNo.Items.Add(display)
				tempIndex = i + 1
				icmb_HokensyaNo.SubItems.Add(tempIndex, jusyochiInfo.GetSSHokensyaCD)
				If CInt(jusyochiInfo.GetNinteiStart2Date) > infoLatestIndex Then
					infoLatestIndex = CInt(jusyochiInfo.GetNinteiStart2Date)
					firstSelectIndex = tempIndex
				End If
			Next

		End If
		' With no entries, the blank row is selected. The multiple marker selects the placeholder,
		' forcing an explicit choice. An empty stored insurer selects blank, and otherwise the
		' entry with the latest start is selected.
		If jusyochiData.Count = 0 Then
			icmb_HokensyaNo.SelectedIndex = blankIndex
		Else
			If creationUser.GetHokensyaNo.Equals(HOKENSYAFUKUSU) Then
				icmb_HokensyaNo.SelectedIndex = multiIndex
			Else
				If creationUser.GetHokensyaNo.Equals(String.Empty) Then
					icmb_HokensyaNo.SelectedIndex = blankIndex
				Else
					icmb_HokensyaNo.SelectedIndex = firstSelectIndex
				End If
			End If
		End If
	End Sub

	Private Sub SetDataToDetailInputGroup()


		' Reselects the care state whose code matches the one already held by the creation user.
		' If none matches, the earlier default is left as it is.
		For i As Integer = 0 To icmb_CareStateKaind.Items.Count - 1
			If DirectCast(icmb_CareStateKaind.SubItems.Item(i), Business.Ledger.MUser.TO.UserCareState).GetCareStateCode().Equals(creationUser.GetCareStateKaindCode()) Then
				icmb_CareStateKaind.SelectedIndex = i
				Exit For
			End If
		Next
		If Not creationUser.GetHokensyaNo.Equals("") Then
			Dim oCareManagerInfo As Business.Benefit.CareManagerInfo = Business.Benefit.CareManagerInfo.GetCereManager(creationUser.GetHokensyaNo)
			' The scan starts at 1 because row 0 is the blank or placeholder row and is never a
			' stored insurer code.
			For i As Integer = 1 To icmb_HokensyaNo.Items.Count - 1
				If icmb_HokensyaNo.SubItems.Item(i).Equals(creationUser.GetHokensyaNo) Then
					icmb_HokensyaNo.SelectedIndex = i
					Exit For
				End If
			Next
		End If
	End Sub

	Public Function GetReturnCreationUser() As Business.Benefit.TO.InvoiceSevenSOCreationUser
		Return returnCreationUser
	End Function
	Private Sub icmb_HokensyaNo_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles icmb_HokensyaNo.KeyDown
		' Delete clears the selection to -1, which the Set handler treats like the blank row.
		If e.KeyCode = Keys.Delete Then icmb_HokensyaNo.SelectedIndex = -1
	End Sub
End Class
End Namespace
