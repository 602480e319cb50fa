' Lays out and controls a benefit entry form that shows either the "様式第七" layout, when
' serviceKindCode is "43", or the "様式第七の二" layout for any other code. The service month in
' idt_ServiceMonth decides which rows are shown and where they sit, and how the discharge checkbox
' state is encoded. Selection handlers push values into the special-region and small-office combos
' depending on the form currently offered by offerService. Two nested helper classes turn those
' combos into codes for a care-service lookup. SetSyoguKiazenKasanGroup fills icmd_Syogukaizen
' first; SetSyoguKaizenKasanListSelect then picks fixed indexes in it, so it depends on that fill
' order.
Imports CustomControl
Imports Business.Benefit.TO
Imports Business.Benefit
Imports System.Drawing
Imports Business.ControlMaster
Imports Business.ControlMaster.TO
Imports Business.Ledger.MOffice.TO
Imports Business.Master
Imports Business.Master.TO
Imports System.Collections.Generic
Imports UI.Hlp
Imports UI.Common
Imports Business.Common
Imports Util

Namespace UI.Benefit
Partial Public Class InvoiceSevenUserListControl
    Inherits System.Windows.Forms.Form
    Implements IMenuClosingHandler

    Private Sub InvoiceSevenUserListControl_Shown(sender As Object, e As EventArgs) _
                                     Handles Me.Shown

        ' Raises the form above other windows before the service-month check runs, so anything
        ' that check shows appears over this form.
        Me.BringToFront()

        ServiceMonth_check()
    End Sub
#Region "InvoiceSevenUserListControl_FormClosing"

    Private Sub InvoiceSevenUserListControl_FormClosing(sender As System.Object,
                                                        e As FormClosingEventArgs) _
                                                        Handles Me.FormClosing

        'メニューに通知
        Me.observable.NotifyMenu()
        ' The menu is notified before the form is disposed, and ReferenceModeClose runs last,
        ' after disposal.
        Me.Dispose()
        ReferenceModeClose()
    End Sub

#End Region

#Region "spr_AfterInvoiceSeven_CellClick"

    ''' <summary>
    ''' Clicking any cell moves the selection to the first cell of that row.
    ''' </summary>
    Private Sub spr_AfterInvoiceSeven_CellClick(ByVal sender As System.Object,
                                                ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                                                Handles spr_AfterInvoiceSeven.CellClick

        'マイナス行の場合、何もしな
        If (e.RowIndex <> -1) Then

            '選択セルの行を選択
            spr_AfterInvoiceSeven.Rows(e.RowIndex).Cells(0).Selected = True
        End If
    End Sub

#End Region

    ''' <summary>
    ''' マニュアルを開く前
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub ToolStripMenuItem_DropDownOpening(ByVal sender As Object,
                                                  ByVal e As EventArgs) _
                                                  Handles ToolStripMenuItem.DropDownOpening
        ' Rebuilds the manual sub-items each time the menu opens, so the list reflects the form's
        ' state at that moment rather than at load time.
        SetFormHelp.SetSubItem(mnu_Manual)

    End Sub

    ''' <summary>
    ''' setTaiinKasanType
    ''' </summary>
    ''' <param name="mode"></param>
    ''' <remarks></remarks>
    Private Sub SetTaiinKasanType(ByVal mode As Short)
        ' Mode 0 only disables the controls and keeps their values. Modes 1 and 2 reset the
        ' values, and mode 3 also clears the combo selection. Any other mode changes nothing here,
        ' but the back color below is still reapplied.
        Select Case mode
            Case 0 '画面初期値設定
                Me.icmb_TaiinKasan.Enabled = False
                check_TaiinKasan1.Enabled = False
                check_TaiinKasan2.Enabled = False
                check_TaiinKasan3.Enabled = False
                check_TaiinKasan4.Enabled = False
                check_TaiinKasan5.Enabled = False
            Case 1 '階段利用可の場合
                Me.icmb_TaiinKasan.Enabled = True
                ' Selecting index 0 on an empty combo would throw, so the first item is chosen
                ' only when items exist.
                If Me.icmb_TaiinKasan.Items.Count > 0 Then
                    Me.icmb_TaiinKasan.SelectedIndex = 0
                End If
                check_TaiinKasan1.Enabled = True
                check_TaiinKasan2.Enabled = True
                check_TaiinKasan3.Enabled = True
                check_TaiinKasan4.Enabled = True
                check_TaiinKasan5.Enabled = True
                check_TaiinKasan1.Checked = False
                check_TaiinKasan2.Checked = False
                check_TaiinKasan3.Checked = False
                check_TaiinKasan4.Checked = False
                check_TaiinKasan5.Checked = False
            Case 2 '機能訓練種類ＣＤ条件により算定不可
                ' Same reset as mode 1, but everything stays disabled, so the first combo item is
                ' kept as a fixed value that the user cannot change.
                Me.icmb_TaiinKasan.Enabled = False
                If Me.icmb_TaiinKasan.Items.Count > 0 Then
                    Me.icmb_TaiinKasan.SelectedIndex = 0
                End If
                check_TaiinKasan1.Enabled = False
                check_TaiinKasan2.Enabled = False
                check_TaiinKasan3.Enabled = False
                check_TaiinKasan4.Enabled = False
                check_TaiinKasan5.Enabled = False
                check_TaiinKasan1.Checked = False
                check_TaiinKasan2.Checked = False
                check_TaiinKasan3.Checked = False
                check_TaiinKasan4.Checked = False
                check_TaiinKasan5.Checked = False
                '★2020/04/06　増加対応
            Case 3 '　機能訓練種類ＣＤ条件により算定不可（７の二）（未選択）
                ' Setting -1 leaves the combo with no selection. GetTaiinKasanSelectedValue then
                ' returns "" for months on or before its cutoff.
                Me.icmb_TaiinKasan.SelectedIndex = -1
                Me.icmb_TaiinKasan.Enabled = False
                check_TaiinKasan1.Enabled = False
                check_TaiinKasan2.Enabled = False
                check_TaiinKasan3.Enabled = False
                check_TaiinKasan4.Enabled = False
                check_TaiinKasan5.Enabled = False
                check_TaiinKasan1.Checked = False
                check_TaiinKasan2.Checked = False
                check_TaiinKasan3.Checked = False
                check_TaiinKasan4.Checked = False
                check_TaiinKasan5.Checked = False
        End Select
        '色付け
        SetComboBoxBackColor(Color.White, Me.icmb_TaiinKasan)
    End Sub


    ''' <summary>
    ''' getTaiinKasan
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetTaiinKasanSelectedValue() As String
        ' The result has two shapes. Up to the cutoff month it is the sub-item stored for the
        ' selected combo index. After it, it is five '0'/'1' characters, one per checkbox in order
        ' 1 to 5.
        Dim ret As String = String.Empty

        '2018/03　までの場合
        If idt_ServiceMonth.DominicalDate <= "201803" Then
            If Me.icmb_TaiinKasan.SelectedItem Is Nothing Then
                ' No selection gives an empty string, not a five-character flag string, so callers
                ' must handle both lengths.
                Return ""
            Else
                ' The sub-item is looked up by the selected index, so SubItems must have been
                ' filled in the same order as Items.
                ret = Me.icmb_TaiinKasan.SubItems(Me.icmb_TaiinKasan.SelectedIndex)
            End If
        Else
            ' Example: with boxes 1 and 3 checked and the rest cleared, the appends produce "1",
            ' "10", "101", "1010", "10100".
            If check_TaiinKasan1.Checked = True Then
                ret &= "1"
            Else
                ret &= "0"
            End If
            If check_TaiinKasan2.Checked = True Then
                ret &= "1"
            Else
                ret &= "0"
            End If
            If check_TaiinKasan3.Checked = True Then
                ret &= "1"
            Else
                ret &= "0"
            End If
            If check_TaiinKasan4.Checked = True Then
                ret &= "1"
            Else
                ret &= "0"
            End If
            If check_TaiinKasan5.Checked = True Then
                ret &= "1"
            Else
                ret &= "0"
            End If
        End If
        Return ret
    End Function


    ''' <summary>
    ''' ComboBoxのBackColor設定
    ''' </summary>
    ''' <param name="color"></param>
    ''' <param name="ComboBox"></param>
    ''' <remarks></remarks>
    Private Sub SetComboBoxBackColor(ByVal color As Color,
                                     ByVal ComboBox As CustomComboBox)

        ' Only an enabled combo gets the requested color; a disabled one always shows the system
        ' control color. Example: after SetTaiinKasanType(1) the combo turns white, and after mode
        ' 0 it turns gray.
        If ComboBox.Enabled = True Then
            ComboBox.BackColor = color
        Else
            ComboBox.BackColor = System.Drawing.SystemColors.Control
        End If
    End Sub

    ''' <summary>
    ''' Shows whether the service month can still be edited: lime with a bold font while
    ''' idt_ServiceMonth is enabled, otherwise light cyan (192, 255, 255) with a regular font.
    ''' </summary>
    Private Sub SetLabelColor()

        If idt_ServiceMonth.Enabled = True Then
            lbl_Teikyo.BackColor = Color.Lime
            lbl_Teikyo.Font = New System.Drawing.Font(
                                "ＭＳ ゴシック",
                                9.75!,
                                CType((System.Drawing.FontStyle.Bold),
                                    System.Drawing.FontStyle))
        Else
            lbl_Teikyo.BackColor = Color.FromArgb(CType(CType(192, Byte), Integer),
            CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))

            lbl_Teikyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        End If

    End Sub

#Region "様式第七提供時の特定事業所加算の選択で"

    ''' <summary>
    ''' 特定事業所加算１～３ｏｒなしの選択で加算区分変更
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' 2019年9月改正対応
    ''' </remarks>
    Private Sub icmb_TtjgskytType123_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
            icmb_TtjgskytType123.SelectedIndexChanged

        ' An empty result, meaning nothing selected, leaves icmb_TtjgskytType untouched.
        Dim itgValue = GetSelectedValue(icmb_TtjgskytType123)

        If Not String.IsNullOrEmpty(itgValue) Then

            '改定年月に応じて変更
            If idt_ServiceMonth.DominicalDate <= "201903" _
                OrElse "0".Equals(itgValue) Then

                '旧版の場合【３】なしの場合、「なし」をセット
                SetControlToComboBox(icmb_TtjgskytType, 3)
            Else
                ' Any non-"0" choice after the cutoff month passes 1 instead of 3 to
                ' icmb_TtjgskytType.
                SetControlToComboBox(icmb_TtjgskytType, 1)

            End If

        End If

    End Sub
#End Region

#Region "様式第七の二提供時の介護予防通所リハビリテーション関連の加算の選択で"

    ''' <summary>
    ''' 介護予防居宅サービス（介護予防訪問リハビリテーション、介護予防通所リハビリテーション、
    ''' 　介護予防居宅療養管理指導、介護予防認知症対応型共同生活介護に限る。）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' </remarks>
    Private Sub icmb_HomeNursingSupportExpense_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
            icmb_HomeNursingSupportExpense.SelectedIndexChanged
        '改正対応　2018/03　ADD　介護予防居宅サービス（介護予防通所リハビリテーション）加算の選択時に制御

        If Me.icmb_HomeNursingSupportExpense.SelectedItem Is Nothing Then
            ' Without a selection there is no index to test, so neither dependent combo is
            ' changed.
            Exit Sub
        End If

        '★2021/04/06改正対応
        If offerService.GetOffer = CType(InvoiceSevenOfferService.InvoiceSevenService.InvoiceSeven2Service, Integer) Then
            ' Only after the cutoff month do indexes 1, 2, 4 and 5 pass 3 to both dependent
            ' combos. Every other index, and every month up to the cutoff, falls through and
            ' passes 1.
            If idt_ServiceMonth.DominicalDate > "202103" Then   ' 2021年試行エラー解消
                '介護予防居宅サービス（介護予防訪問リハビリテーション、介護予防通所リハビリテーション、
                '　介護予防居宅療養管理指導、介護予防認知症対応型共同生活介護に限る。）
                If icmb_HomeNursingSupportExpense.SelectedIndex = 1 OrElse
               icmb_HomeNursingSupportExpense.SelectedIndex = 2 OrElse
               icmb_HomeNursingSupportExpense.SelectedIndex = 4 OrElse
               icmb_HomeNursingSupportExpense.SelectedIndex = 5 Then

                    '特別地域加算”なし”を設定
                    Me.SetControlToComboBox(icmb_SpecialRegionValue, 3)
                    '＊”小規模事業所加算なし”を設定
                    Me.SetControlToComboBox(icmb_SyokiboOfficeType, 3)
                    ' The early exit stops the value-1 assignments below from overwriting the 3
                    ' just set.
                    Exit Sub

                End If
            End If

            '特別地域加算”なし”を設定
            Me.SetControlToComboBox(icmb_SpecialRegionValue, 1)
            '＊”小規模事業所加算なし”を設定
            Me.SetControlToComboBox(icmb_SyokiboOfficeType, 1)

        End If

    End Sub
#End Region

    ''' <summary>
    ''' Rebuilds the visible layout for the current serviceKindCode and service month, sets the
    ''' screen name in promotion, and derives the window title from it. Rows sit 22 pixels apart, so
    ''' moving one row means shifting every row below it.
    ''' </summary>
    Private Sub setViewModel()
        Dim titleName As String


        Dim dataController As New Controller.Benefit.DataController
        '施設情報取得
        dataController.GetLoginOffice()

        ' Spaces are stripped before the text is converted to Integer; text that is still not
        ' numeric makes the conversion throw.
        Dim serviceMonth As Integer = Me.idt_ServiceMonth.DominicalDate.Replace(" ", String.Empty) ' 2020年Adhoc対応

        ' Exactly "43" gives the 様式第七 layout; any other code, including an empty one, falls to the
        ' 様式第七の二 layout.
        If serviceKindCode = "43" Then              '★20160804

            promotion.GamenName = FormName.FormName_Seven

            '20140801
            titleName = "様式第七"
            '画面タイトル設定
            lbl_Title.Text = titleName

            '2015年新加算で追加
            '要支援者に対する通所介護費又は夜間対応型、地域密着型通所介護費の注（３）及び
            'その他、特定施設の加算について廃止する為、追加なし。
            icmb_ItakuRen.Visible = False     '追加なし(2015/04)
            ' These rows are hidden whatever the month, so the month branches below only rearrange
            ' the remaining rows.
            lbl_ItakuRen.Visible = False      '追加なし(2015/04)

            '2016年新加算で追加
            '新規に介護予防居宅介護サービスを提供した場合⇒追加なし(2016/04)
            lbl_NursingPreventionSupportExpense.Visible = False
            ' This combo stays hidden in this layout, yet its SelectedIndexChanged handler still
            ' runs if its selection is changed in code.
            icmb_NursingPreventionSupportExpense.Visible = False

            '2018年09月改正
            '２．（１）介護療養型医療施設等における居宅介護支援費関連
            'その他、特定施設の加算について廃止する為、追加なし。
            '次期＊＊＊＊年まで　年内対応
            '2020年増加分作成・・・Adhoc対応
            If serviceMonth > 202103 Then

                ' Two extra office rows become visible, so the office group grows from 154 to 195
                ' pixels high and the rows below them move down.
                grp_Office.Size = New System.Drawing.Size(329, 195)
                lbl_EldabuNotadmini.Visible = True
                icmb_EldabuNotadmini.Visible = True

                lbl_WorkNotPlan.Visible = True
                icmb_WorkNotPlan.Visible = True

                '特別地域加算
                lbl_SpecialRegion.Location = New System.Drawing.Point(5, 79)
                icmb_SpecialRegionValue.Location = New System.Drawing.Point(198, 79)
                '*小規模事業所加算
                lbl_SyokiboOffice.Location = New System.Drawing.Point(5, 100)
                ' Example of the 22-pixel step: the special-region row at 79 is followed by the
                ' small-office row at 100/101 and the next row at 122/123.
                icmb_SyokiboOfficeType.Location = New System.Drawing.Point(198, 101)

                '特定事業所加算(Ⅰ、Ⅱ、Ⅲ)-->2019年09月改正対応
                lbl_TtjgskytType123.Location = New System.Drawing.Point(5, 122)
                icmb_TtjgskytType123.Location = New System.Drawing.Point(198, 123)
                '特定事業所加算(新規)-->2019年09月改正対応
                lbl_TtjgskytType.Location = New System.Drawing.Point(5, 144)
                icmb_TtjgskytType.Location = New System.Drawing.Point(198, 145)

                '事業所の値を引き継ぐ (btn_SetOffice)
                btn_SetOffice.Location = New System.Drawing.Point(188, 167)

                '%ユーザー情報
                grp_User.Location = New System.Drawing.Point(6, 251)
                ' The user group starts 40 pixels lower than in the older layout (251 vs 211)
                ' because the office group grew by 41.
                grp_User.Size = New System.Drawing.Size(329, 300)

                lbl_Smbuild.Visible = True
                icmb_Smbuild.Visible = True


                '管理栄養士配置等によるFamilyServiceType1
                lbl_ManagementStandard.Location = New System.Drawing.Point(5, 36) '14 + 22 = 36
                ' The icmb_Smbuild row now takes the top slot, so this row moves from 14 to 36 (14
                ' + 22), and each later row shifts by the same step.
                icmb_ManagementStandard.Location = New System.Drawing.Point(198, 36)

                '退院時共同指導（１日）
                lbl_FirstTime.Location = New System.Drawing.Point(5, 58)
                icmb_FirstTime.Location = New System.Drawing.Point(198, 58)

                '集中ケア加算等による集中ケア加算
                lbl_Concentration.Location = New System.Drawing.Point(5, 80)
                icmb_Concentration.Location = New System.Drawing.Point(198, 80)

                '退院日及び当該月に行った長期療養指導
                lbl_ILyouKasan.Location = New System.Drawing.Point(5, 102)
                icmb_ILyouKasan.Location = New System.Drawing.Point(198, 102)

                '初期加算
                lbl_Shyokibo.Visible = False
                ' With the initial-addition and Fukugo rows hidden, the next rows move up two
                ' slots: TuuinRen goes to 168 instead of 190.
                icmb_Shyokibo.Visible = False

                '己の施設と密接な関連を有する開所等における居宅サービスの利用
                lbl__Fukugo.Visible = False
                icmb_Fukugo.Visible = False

                '通院のための受診及び受診に係る送迎
                lbl_TuuinRen.Location = New System.Drawing.Point(5, 168)
                icmb_TuuinRen.Location = New System.Drawing.Point(198, 168)

                'ＴＥＲケアプラン加算
                lbl_Tercare.Location = New System.Drawing.Point(5, 190)
                icmb_Tercare.Location = New System.Drawing.Point(198, 190)

                '退院時共同指導加算２回以上
                lbl_TaiinKasan.Location = New System.Drawing.Point(5, 212)
                lbl_TaiinKasanHints.Location = New System.Drawing.Point(114, 213)
                check_TaiinKasan1.Location = New System.Drawing.Point(5, 238)
                check_TaiinKasan2.Location = New System.Drawing.Point(84, 238)
                check_TaiinKasan3.Location = New System.Drawing.Point(161, 239)
                check_TaiinKasan4.Location = New System.Drawing.Point(245, 239)
                ' The fifth checkbox wraps onto a second line below the first four.
                check_TaiinKasan5.Location = New System.Drawing.Point(5, 255)

                '事業所の値を引き継ぐ (btn_SetUser)
                btn_SetUser.Location = New System.Drawing.Point(188, 268)

                ' In every branch the treatment-improvement combo is disabled, so its value comes
                ' only from SetSyoguKaizenKasanListSelect and never from the user.
                icmd_Syogukaizen.Enabled = False

            Else

                ' Older-month layout: the office group keeps its base height of 154 and the two
                ' newer office rows are hidden.
                grp_Office.Size = New System.Drawing.Size(329, 154)
                lbl_EldabuNotadmini.Visible = False
                icmb_EldabuNotadmini.Visible = False

                lbl_WorkNotPlan.Visible = False
                icmb_WorkNotPlan.Visible = False

                '特別地域加算
                lbl_SpecialRegion.Location = New System.Drawing.Point(5, 36)
                icmb_SpecialRegionValue.Location = New System.Drawing.Point(198, 36)
                '*小規模事業所加算
                lbl_SyokiboOffice.Location = New System.Drawing.Point(5, 58)
                icmb_SyokiboOfficeType.Location = New System.Drawing.Point(198, 58)

                '特定事業所加算(Ⅰ、Ⅱ、Ⅲ)-->2019年09月改正対応
                lbl_TtjgskytType123.Location = New System.Drawing.Point(5, 80)
                icmb_TtjgskytType123.Location = New System.Drawing.Point(198, 80)
                '特定事業所加算(新規)-->2019年09月改正対応
                lbl_TtjgskytType.Location = New System.Drawing.Point(5, 102)
                icmb_TtjgskytType.Location = New System.Drawing.Point(198, 102)

                '事業所の値を引き継ぐ (btn_SetOffice)
                btn_SetOffice.Location = New System.Drawing.Point(188, 124)

                '%ユーザー情報
                grp_User.Location = New System.Drawing.Point(6, 211)
                ' The user group is taller here (336) because the initial-addition and Fukugo rows
                ' are visible in this layout.
                grp_User.Size = New System.Drawing.Size(329, 336)

                lbl_Smbuild.Visible = False
                icmb_Smbuild.Visible = False

                '管理栄養士配置等によるFamilyServiceType1
                lbl_ManagementStandard.Location = New System.Drawing.Point(5, 14) '14
                icmb_ManagementStandard.Location = New System.Drawing.Point(198, 14)

                '退院時共同指導（１日）
                lbl_FirstTime.Location = New System.Drawing.Point(5, 36)
                icmb_FirstTime.Location = New System.Drawing.Point(198, 36)

                '集中ケア加算等による集中ケア加算
                lbl_Concentration.Location = New System.Drawing.Point(5, 58) '36 + 22 = 58
                icmb_Concentration.Location = New System.Drawing.Point(198, 58)

                '退院日及び当該月に行った長期療養指導
                lbl_ILyouKasan.Location = New System.Drawing.Point(5, 80)
                icmb_ILyouKasan.Location = New System.Drawing.Point(198, 80)

                '初期加算
                lbl_Shyokibo.Visible = True
                icmb_Shyokibo.Visible = True

                '己の施設と密接な関連を有する開所等における居宅サービスの利用
                lbl__Fukugo.Visible = True
                icmb_Fukugo.Visible = True

                '通院のための受診及び受診に係る送迎
                lbl_TuuinRen.Location = New System.Drawing.Point(5, 190)
                icmb_TuuinRen.Location = New System.Drawing.Point(198, 190)

                'ＴＥＲケアプラン加算
                lbl_Tercare.Location = New System.Drawing.Point(5, 212)
                icmb_Tercare.Location = New System.Drawing.Point(198, 212)

                '退院時共同指導加算２回以上
                lbl_TaiinKasan.Location = New System.Drawing.Point(5, 234)
                lbl_TaiinKasanHints.Location = New System.Drawing.Point(114, 235)
                ' Unlike the later-month branch, this branch also places the discharge combo next
                ' to its label.
                icmb_TaiinKasan.Location = New System.Drawing.Point(198, 235)
                check_TaiinKasan1.Location = New System.Drawing.Point(5, 260)
                check_TaiinKasan2.Location = New System.Drawing.Point(84, 260)
                check_TaiinKasan3.Location = New System.Drawing.Point(161, 261)
                check_TaiinKasan4.Location = New System.Drawing.Point(245, 261)
                check_TaiinKasan5.Location = New System.Drawing.Point(5, 277)

                '事業所の値を引き継ぐ (btn_SetUser)
                btn_SetUser.Location = New System.Drawing.Point(188, 290)

                icmd_Syogukaizen.Enabled = False


            End If
        Else
            ' Any code other than "43" lands here, and the screen name chosen here determines the
            ' window title set at the end.
            promotion.GamenName = FormName.FormName_Seven2

            '20140801
            titleName = "様式第七の二"
            '画面タイトル設定
            lbl_Title.Text = titleName

            '事業所-->2019年09月改正対応
            grp_Office.Size = New System.Drawing.Size(329, 154)
            '介護予防居宅サービスの利用（２つ以上）
            lbl_HomeNursingSupportExpense.Visible = False
            ' Hiding this combo only affects display; its SelectedIndexChanged handler stays wired
            ' to it.
            icmb_HomeNursingSupportExpense.Visible = False

            lbl_WorkNotPlan.Location = New System.Drawing.Point(5, 58)
            icmb_WorkNotPlan.Location = New System.Drawing.Point(198, 58)

            '特別地域加算
            lbl_SpecialRegion.Location = New System.Drawing.Point(5, 80)
            icmb_SpecialRegionValue.Location = New System.Drawing.Point(198, 80)
            '*小規模事業所加算
            lbl_SyokiboOffice.Location = New System.Drawing.Point(5, 102)
            icmb_SyokiboOfficeType.Location = New System.Drawing.Point(198, 102)

            '特定事業所加算-->2019年09月改正対応
            lbl_TtjgskytType123.Visible = False
            icmb_TtjgskytType123.Visible = False
            lbl_TtjgskytType.Visible = False
            ' Both specific-office rows are hidden here, so the TtjgskytType123 handler does not
            ' apply in this layout.
            icmb_TtjgskytType.Visible = False

            '事業所の値を引き継ぐ (btn_SetOffice)
            btn_SetOffice.Location = New System.Drawing.Point(188, 124)

            '%ユーザー情報
            grp_User.Location = New System.Drawing.Point(6, 219)
            ' Only four user rows are shown, so the user group shrinks to 132 pixels and the
            ' treatment-improvement group is moved up to 360.
            grp_User.Size = New System.Drawing.Size(329, 132)

            lbl_Smbuild.Visible = False
            icmb_Smbuild.Visible = False

            '管理栄養士配置等によるFamilyServiceType1
            icmb_FirstTime.Visible = True
            icmb_FirstTime.Location = New System.Drawing.Point(198, 14) '14
            ' FirstTime takes the top slot (14), followed by Nakayama at 36, Shyokibo at 58 and
            ' ItakuRen at 80, in 22-pixel steps.
            lbl_FirstTime.Location = New System.Drawing.Point(5, 14)

            '管理栄養士による栄養管理の強化及び褥瘡管理に係る加算
            lbl_Nakayama.Visible = True '2015制度改正で追加
            icmb_Nakayama.Visible = True '2015制度改正で追加
            icmb_Nakayama.Location = New System.Drawing.Point(198, 36)
            lbl_Nakayama.Location = New System.Drawing.Point(5, 36)

            '初期加算
            icmb_Shyokibo.Visible = True
            lbl_Shyokibo.Visible = True
            icmb_Shyokibo.Location = New System.Drawing.Point(198, 58)
            lbl_Shyokibo.Location = New System.Drawing.Point(5, 58)

            '利用者
            icmb_ItakuRen.Visible = True     '追加なし(2015/04)
            icmb_ItakuRen.Location = New System.Drawing.Point(198, 80)     '追加なし(2015/04)
            lbl_ItakuRen.Visible = True ' 追加なし(2015/04)
            lbl_ItakuRen.Location = New System.Drawing.Point(5, 80)

            '事業所の値を引き継ぐ (btn_SetUser)
            btn_SetUser.Location = New System.Drawing.Point(188, 102)

            '管理栄養士配置等によるFamilyServiceType1
            lbl_ManagementStandard.Visible = False
            ' Every remaining 様式第七 user row is hidden so that only the four rows above are
            ' visible.
            icmb_ManagementStandard.Visible = False

            '集中ケア加算等による集中ケア加算
            lbl_Concentration.Visible = False
            icmb_Concentration.Visible = False

            '退院日及び当該月に行った長期療養指導
            lbl_ILyouKasan.Visible = False
            icmb_ILyouKasan.Visible = False

            '自宅等で退院日当日に訪問診療等を行った場合の在宅患者訪問診療料等の取扱い
            lbl__Zaitaku.Visible = False
            icmb_Zaitaku.Visible = False

            '己の施設と密接な関連を有する開所等における居宅サービスの利用
            lbl__Fukugo.Visible = False
            icmb_Fukugo.Visible = False

            '通院のための受診及び受診に係る送迎
            lbl_TuuinRen.Visible = False
            icmb_TuuinRen.Visible = False

            'ＴＥＲケアプラン加算
            lbl_Tercare.Visible = False
            icmb_Tercare.Visible = False

            '退院時共同指導加算２回以上
            lbl_TaiinKasan.Visible = False
            icmb_TaiinKasan.Visible = False
            lbl_TaiinKasanHints.Visible = False
            check_TaiinKasan1.Visible = False
            check_TaiinKasan2.Visible = False
            check_TaiinKasan3.Visible = False
            check_TaiinKasan4.Visible = False
            check_TaiinKasan5.Visible = False

            '処遇改善加算
            grp_Syogukaizen.Location = New System.Drawing.Point(6, 360)

            icmd_Syogukaizen.Enabled = False

        End If

        ' Runs after either branch has set promotion.GamenName, so the title matches the layout
        ' just built.
        Me.Text = Hlp.SetFormTitle.SetTitle(promotion)

    End Sub

#Region "様式第八提供時の特定事業所加算の選択で"

    ''' <summary>
    ''' 介護予防通所リハビリテーション
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' 
    ''' </remarks>
    Private Sub icmb_NursingPreventionSupportExpense_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
            icmb_NursingPreventionSupportExpense.SelectedIndexChanged
        '改正対応　2018/03　ADD　介護予防居宅サービス（介護予防通所リハビリテーション）加算の選択時に制御

        If Me.icmb_NursingPreventionSupportExpense.SelectedItem Is Nothing Then
            ' No selection means no value to test, so the dependent combos are left as they are.
            Exit Sub
        End If

        '2018/09改正対応　居宅介護支援
        If offerService.GetOffer = CType(InvoiceSevenOfferService.InvoiceSevenService.InvoiceSeven3Service, Integer) Then
            ' Only the form identified as InvoiceSeven3Service reacts; every other offer leaves
            ' the dependent combos unchanged.
            Dim value = Me.GetSelectedValue(icmb_NursingPreventionSupportExpense)
            If value = "1" Then
                '特別地域加算”なし”を設定
                Me.SetControlToComboBox(icmb_SpecialRegionValue, 3)
                '＊”小規模事業所加算なし”を設定
                Me.SetControlToComboBox(icmb_SyokiboOfficeType, 3)
                ' Value "1" passes 3 to both dependent combos and exits; any other value passes 1.
                Exit Sub
            End If
            '特別地域加算”なし”を設定
            Me.SetControlToComboBox(icmb_SpecialRegionValue, 1)
            '＊”小規模事業所加算なし”を設定
            Me.SetControlToComboBox(icmb_SyokiboOfficeType, 1)
        End If

    End Sub
#End Region

    ''' <summary>処遇改善加算の区分グループを設定処理</summary>
    ''' <param name="serviceMonth">サービス年月</param>
    ''' <remarks></remarks>
    Private Sub SetSyoguKiazenKasanGroup(serviceMonth As String)

        '処遇改善加算の区分グループ初期化
        Me.icmd_Syogukaizen.Clear()
        ' The combo is cleared and deselected first, so a month that is Nothing or before the
        ' cutoff leaves it empty with no selection.
        Me.icmd_Syogukaizen.SelectedIndex = -1

        If IsNothing(serviceMonth) = False AndAlso
           "202606" <= serviceMonth Then
            Dim dataController As New Controller.Benefit.DataController
            Dim addList As IList = dataController.GetSyoguKaizenKasanList

            For Each addTo As CodeName In addList
                ' Each display name is added to Items, and the CodeName object is stored in
                ' SubItems under the index returned by Add, which keeps the two lists aligned.
                Dim index = Me.icmd_Syogukaizen.Items.Add(addTo.GetName)
                Me.icmd_Syogukaizen.SubItems.Add(index, addTo)
            Next

            ' The first entry is selected by default; SetSyoguKaizenKasanListSelect later replaces
            ' this with a fixed index.
            Me.icmd_Syogukaizen.SelectedIndex = 0


        End If
    End Sub


    ''' <summary>処遇改善加算の区分グループを選択処理</summary>
    ''' <remarks></remarks>
    Private Sub SetSyoguKaizenKasanListSelect()
        ' Chooses the treatment-improvement entry from the office's service settings and the
        ' care-service master. The fixed indexes 1 to 6 below assume icmd_Syogukaizen was filled
        ' by SetSyoguKiazenKasanGroup in the order the data controller returns.
        Dim dataController As New Controller.Benefit.DataController
        Dim office As Office = dataController.GetLoginOffice() '施設情報を取得
        Dim serviceMonth As String = DateUtil.ToDominicalMonth(idt_ServiceMonth.JapaneseDate)
        ' Uses the office's setting for this service kind and month; that setting controls whether
        ' any selection happens at all.
        Dim offeringService As OfficeService = office.GetOfficeService(Me.serviceKindCode, serviceMonth)

        Dim syoguksnList As IList = Nothing
        If offeringService.IsSyogukaizen = True Then
            syoguksnList = ServiceMaster.GetInstance().GetCareServiceMasterForSyoguksn(serviceMonth, serviceKindCode)
            '2021/10/21 追加
            If IsNothing(syoguksnList) = True OrElse syoguksnList.Count = 0 Then
                ' An office that has the addition but no matching master rows is treated as a data
                ' error and raises "WKN158".
                Throw New InvalidDataException("WKN158")
            End If
        Else
            ' Offices without the addition leave the combo exactly as SetSyoguKiazenKasanGroup
            ' left it.
            Return
        End If
        Select Case serviceKindCode
            Case "43"
                '要介護者
                '2019年12月サービスコード見直し対応
                Dim mokteki As Boolean = False
                For Each service As CareService In syoguksnList
                    ' The search stops at the first service whose unitage type is "08"; it only
                    ' needs to know that one exists.
                    If service.GetUnitageType = "08" Then
                        mokteki = True
                        Exit For
                    End If
                Next
                If mokteki = False Then
                    Throw New InvalidDataException("WKN158")
                End If
                '2019/9以降、６月,12月の場合のみに選択可：合算
                Me.icmd_Syogukaizen.SelectedIndex = 1

            ' Only codes "43" and "46" select an entry; any other code leaves the current
            ' selection unchanged.
            Case "46"
                '要支援者

                If Me.icmb_NursingPreventionSupportExpense.SelectedIndex = 0 Then
                    ' Index 0 derives the service from the summed units of the current selections,
                    ' and the concatenated kind and item code then picks the entry.
                    Dim calCareServiceSyoguksnKasan As CareService = calSyoguKaizenKasanCode(syoguksnList)
                    If IsNothing(calCareServiceSyoguksnKasan) Then
                        Throw New InvalidDataException("WKN158")
                    End If
                    Dim flgCheck = False

                    ' Example: kind "46" with item "6208" gives "466208", which selects index 3. A
                    ' code outside the four listed leaves flgCheck False and raises "WKN158".
                    Select Case calCareServiceSyoguksnKasan.GetServiceKindCode & calCareServiceSyoguksnKasan.GetServiceItemCode
                        Case "466207"
                            Me.icmd_Syogukaizen.SelectedIndex = 2
                            flgCheck = True
                        Case "466208"
                            Me.icmd_Syogukaizen.SelectedIndex = 3
                            flgCheck = True
                        Case "466209"
                            Me.icmd_Syogukaizen.SelectedIndex = 4
                            flgCheck = True
                        Case "466210"
                            Me.icmd_Syogukaizen.SelectedIndex = 5
                            flgCheck = True
                    End Select

                    If flgCheck = False Then
                        Throw New InvalidDataException("WKN158")
                    End If

                ElseIf Me.icmb_NursingPreventionSupportExpense.SelectedIndex = 1 Then
                    '2019/9以降、６月,12月の場合のみに選択可：合算
                    Dim mokteki As Boolean = False
                    For Each service As CareService In syoguksnList
                        If service.GetUnitageType = "08" Then
                            mokteki = True
                            Exit For
                        End If
                    Next

                    If mokteki = False Then
                        Throw New InvalidDataException("WKN158")
                    End If
                    ' Index 1 needs only an "08" unitage service in the list, not a unit
                    ' calculation, and maps to index 6. Other indexes select nothing.
                    Me.icmd_Syogukaizen.SelectedIndex = 6

                End If

        End Select

    End Sub

    ''' <summary>事業所が提供すべき処遇改善加算サービスを返す処理</summary>
    ''' <param name="syoguksnList">処遇改善加算リスト</param>
    ''' <returns>処遇改善加算サービス</returns>
    ''' <remarks></remarks>
    Private Function calSyoguKaizenKasanCode(ByVal syoguksnList As IList) As CareService
        ' Sums the units of every service matched by the current combo selections and asks
        ' CalculationInvoiceSeven2 for the treatment-improvement service that total leads to.
        Dim dataCtr As New Controller.Benefit.DataController
        Dim benefitInfoList As IList = Nothing
        Dim syoguKaizenKasanService As CareService = Nothing
        Dim office As Office = dataCtr.GetLoginOffice() '施設情報を取得
        'サービス年月を西暦に変換
        Dim serviceMonth As String = DateUtil.ToDominicalMonth(idt_ServiceMonth.JapaneseDate)
        ' The office and its service setting are fetched outside the Try, so failures here
        ' propagate unchanged instead of becoming "WKW048".
        Dim offeringService As OfficeService = office.GetOfficeService(Me.serviceKindCode, serviceMonth)
        Try
            'サービス取得
            benefitInfoList = dataCtr.GetSevenInfoCareServicePrevention2(
                                    offerService.GetServiceKindCode(),
                                    offerService.GetServiceMonth(),
                                    GetSelectedValue(Me.icmb_NursingPreventionSupportExpense),
                                    SpecialRegionInfo.GetSpecialRegionCode(Me),
                                    LittleOfficeInfo.GetLittleOfficeCode(Me),
                                    GetSelectedValue(Me.icmb_Nakayama),
                                    GetSelectedValue(Me.icmb_FirstTime),
                                    GetSelectedValue(Me.icmb_Shyokibo),
                                    GetSelectedValue(Me.icmb_ItakuRen),
                                    GetSelectedValue(Me.icmb_EldabuNotadmini),
                                    GetSelectedValue(Me.icmb_WorkNotPlan))

            '単位数合算
            Dim unitage As Integer = 0
            ' Example: two matched services of 500 and 30 units give 530, which is passed on with
            ' the code "01".
            For Each benefitInfo As CareService In benefitInfoList
                unitage += benefitInfo.GetUnitage
            Next
            '処遇改善加算サービスを取得
            syoguKaizenKasanService = CalculationInvoiceSeven2.GetSyoguKaizenKasanServiceCode(unitage, syoguksnList, offeringService, "01")

        Catch e As Exception
            ' Any failure inside the Try, including an empty lookup result, is replaced by
            ' "WKW048" with "七の二" as its message argument. The original exception is not attached.
            Dim comments(0) As String
            comments(0) = "七の二"
            Throw New InvalidDataException("WKW048", comments)
        End Try

        ' May return Nothing when no service matches; SetSyoguKaizenKasanListSelect checks for
        ' this and raises "WKN158".
        Return syoguKaizenKasanService

    End Function

    ''' <summary>特別地域加算情報クラス</summary>
    ''' <remarks>
    ''' <para>
    ''' </para>
    ''' </remarks>
    Private Class SpecialRegionInfo
        ''' <summary>
        ''' Turns the special-region combo into a lookup code: index 1 gives "2", and every other
        ''' index, including -1 for no selection, gives "0".
        ''' </summary>
        Friend Shared Function GetSpecialRegionCode(ByVal controller As InvoiceSevenUserListControl) As String
            '開所コンボボックスのインデックスがあり（１）なしであれば
            If controller.icmb_SpecialRegionValue.SelectedIndex = 1 Then
                Return "2"
            Else
                Return "0"
            End If
        End Function

        ''' <summary>
        ''' Code "46" always returns -1 without reading office data. Other kinds return 1 when the
        ''' office's area type for that month is "6", otherwise 0. A serviceKindCode of Nothing
        ''' makes the Equals call throw.
        ''' </summary>
        Friend Shared Function GetSpecialRegionCodeName(ByVal serviceKindCode As String,
                                     ByVal serviceMonth As String) As Integer

            '介護予防通所リハビリテーションの場合
            If serviceKindCode.Equals("46") Then
                Return -1
            Else
                '変数宣言
                Dim dataController As New Controller.Benefit.DataController
                If dataController.GetLoginOffice.GetOfficeService(serviceKindCode, serviceMonth).GetAreaType.Equals("6") Then
                    Return 1
                Else
                    Return 0
                End If
            End If
        End Function


    End Class

    ''' <summary>小規模事業所加算</summary>
    ''' <remarks>
    ''' </remarks>
    Private Class LittleOfficeInfo

        ''' <summary>
        ''' Same mapping as GetSpecialRegionCode, applied to the small-office combo: index 1 gives
        ''' "2", anything else gives "0".
        ''' </summary>
        Friend Shared Function GetLittleOfficeCode(ByVal controller As InvoiceSevenUserListControl) As String
            '介護特別地域加算コンボボックスのインデックスがあり（２）あればであれば
            If controller.icmb_SyokiboOfficeType.SelectedIndex = 1 Then
                Return "2"
            Else
                Return "0"
            End If
        End Function

        ''' <summary>
        ''' Code "46" returns -1. Otherwise the result is 1 only when both the area status and the
        ''' scale status are "2". Because it uses And rather than AndAlso, both statuses are always
        ''' read, so a Nothing status fails even when the other check alone would decide the result.
        ''' </summary>
        Friend Shared Function GetLittleOfficeCodeName(ByVal serviceKindCode As String,
                                     ByVal serviceMonth As String) As Integer

            '介護予防通所リハビリテーションの場合
            If serviceKindCode.Equals("46") Then
                Return -1
            Else
                '変数宣言
                Dim dataController As New Controller.Benefit.DataController
                Dim offeringService As OfficeService = dataController.GetLoginOffice.GetOfficeService(serviceKindCode, serviceMonth)
                If (offeringService.GetAreaStatus.Equals("2") And offeringService.GetScaleStatus.Equals("2")) Then
                    Return 1
                Else
                    Return 0
                End If
            End If
        End Function

    End Class

End Class
End Namespace
