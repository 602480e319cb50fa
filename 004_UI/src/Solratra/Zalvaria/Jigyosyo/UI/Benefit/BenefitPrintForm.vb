' Lets the user pick one benefit creation record for a given user, style number and service
' year-month, then either hands it back to the caller or prints it straight away, depending on the
' display mode. The caller sets the mode, user, style number and service month through the
' setters, then calls ShowDialog, which loads the history list from the controller and fills the
' labels, radio buttons and grid. Selecting or opening sets nextMode and objectCreationInfo, and
' the caller reads them through GetNextMode and GetCreationInfo after the dialog closes. The entry
' whose claim month is "999999" is kept apart from the grid and is used only when
' rdo_UnTransmission is checked.
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MUser.TO
Imports Solratra.Zalvaria.Jigyosyo.Controller.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Util

Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
    Public Class BenefitPrintForm
        Public Enum dispMode
            BenefitSelect = 0                'メンテナンス
            BenefitPrint = 1                 '帳票出力
        End Enum
        Public Enum nextDispMode
            dataOpen = 0    '開く
            dataReference = 1    '参照
            dataNothing = 2    'キャンセル
        End Enum

        '状態
        Private mode As dispMode
        ''' <summary>
        ''' Result passed back to the caller; it stays dataNothing unless a select or open
        ''' completes.
        ''' </summary>
        Private nextMode As nextDispMode
        ''' <summary>
        ''' While True, SetDataToHistoryList returns at once, so the CheckedChanged events raised by
        ''' resetting the radio buttons do not rebuild the grid.
        ''' </summary>
        Private eventCtl As Boolean = False

        '処理対象
        Private creationUser As BenefitCreationUser = Nothing
        Private styleNo As String = ""
        Private serviceYmm As String = ""

        ''' <summary>
        ''' Every creation record fetched for the user; ShowDialog fills it before any method that
        ''' walks it runs.
        ''' </summary>
        Private historyList As IList = Nothing

        Private controller As New BenefitController()

        '選択対象のオブジェクト
        Private transmissionCreationInfo As BenefitCreationInfo = Nothing
        ''' <summary>
        ''' Record chosen by the user and returned by GetCreationInfo; it is Nothing after a cancel.
        ''' </summary>
        Private objectCreationInfo As BenefitCreationInfo = Nothing

        ''' <summary>
        ''' 表示
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overloads Function ShowDialog(ByVal owner As System.Windows.Forms.IWin32Window) As System.Windows.Forms.DialogResult
            ' creationUser must be set through SetCreationUser before this call, because its
            ' insurance and insured numbers build the lookup key.
            Dim userTO As New User()
            userTO.SetInsuranceNo(creationUser.GetInsuranceNo())
            userTO.SetInsuredNo(creationUser.GetInsuredNo())

            historyList = Nothing
            ' The list is loaded before the controls are set up, because the radio-button handlers
            ' called next rebuild the grid from it.
            historyList = controller.GetCreationInfoListBenefit(userTO, styleNo, serviceYmm)

            transmissionCreationInfo = Nothing
            objectCreationInfo = Nothing

            ' Starts as cancelled, so closing the window any other way reports dataNothing.
            nextMode = nextDispMode.dataNothing

            SetDataToControls()
            SetDataToSelectedInfomartion()
            SetDataToRadioButton()
            SetControlHistoryList()

            ' Runs last and scans the same list for the "999999" entry that the grid leaves out.
            GetDataToTransmissionCreationInfo()

            Return MyBase.ShowDialog(owner)
        End Function

        ''' <summary>
        ''' 作成状況一覧ダブルクリック処理
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Private Sub spr_HistoryList_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr_HistoryList.CellDoubleClick
            If spr_HistoryList_Sheet1.ActiveRowIndex < 0 Then Exit Sub '行が選択されていないなら無処理
            If Not btn_Select.Enabled Then Exit Sub 'ボタンが押せない状態なら無処理
            ' A double-click on the header row does nothing and leaves the event uncancelled.
            If e.ColumnHeader Then Return

            DoSelect()

            ' Marks the double-click as handled so the grid stops its own double-click processing.
            e.Cancel = True
        End Sub

        ''' <summary>
        ''' 「選択」ボタン押下時イベント
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Private Sub btn_Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Select.Click
            DoSelect()
        End Sub

        ''' <summary>
        ''' 「開く」ボタン押下時イベント
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Private Sub btn_Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Open.Click
            DoOepn()
        End Sub

        ''' <summary>
        ''' 選択時処理
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub DoSelect()
            nextMode = nextDispMode.dataReference
            DoSelectOepnCommon()
        End Sub

        ''' <summary>
        ''' 開く時処理
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub DoOepn()
            nextMode = nextDispMode.dataOpen
            DoSelectOepnCommon()
        End Sub

        ''' <summary>
        ''' Shared by select and open: nextMode is already set by the caller, this picks the record,
        ''' prints it in print mode, and closes.
        ''' </summary>
        Private Sub DoSelectOepnCommon()
            '選択時オブジェクトセット
            If rdo_UnTransmission.Checked = True Then
                'ラジオボタンの対象が送信済の場合
                objectCreationInfo = transmissionCreationInfo
            Else
                'ラジオボタンの対象が、メンテナンス/印刷対象の場合
                Dim index As Integer = spr_HistoryList_Sheet1.ActiveRowIndex
                ' With no valid row, nextMode goes back to dataNothing and the form stays open.
                If index < 0 OrElse index >= spr_HistoryList_Sheet1.RowCount Then
                    '選択可能な行がない場合は無処理
                    nextMode = nextDispMode.dataNothing
                    Exit Sub
                End If
                ' Column 2 holds the record object that SetDataToHistoryList stored beside the
                ' displayed text.
                objectCreationInfo = DirectCast(spr_HistoryList_Sheet1.Cells(index, 2).Value, BenefitCreationInfo)

            End If

            ' In print mode the chosen record is printed here as a single-item list, and the
            ' dialog then closes like a normal selection.
            If mode = dispMode.BenefitPrint Then
                Dim dataController As New Solratra.Zalvaria.Jigyosyo.Controller.Benefit.DataController

                ' The user is fetched again by insured and insurance number, and that object is
                ' passed with the record to ReferenceStyleBenefit.
                Dim user As User = dataController.GetUser(creationUser.GetInsuredNo, creationUser.GetInsuranceNo)
                Dim benefitList As IList = New ArrayList
                benefitList.Add(controller.ReferenceStyleBenefit(objectCreationInfo, user))

                Dim print As Print.BenefitReportPrint = New Print.BenefitReportPrint(Me)
                print.Print(benefitList, True)
            End If

            Me.Close()
        End Sub
        ''' <summary>
        ''' 「キャンセル」ボタン押下時イベント
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
            nextMode = nextDispMode.dataNothing
            Me.Close()
        End Sub

        ''' <summary>
        ''' 送信済のラジオボタンクリックイベント
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Private Sub rdo_UnTransmission_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdo_UnTransmission.CheckedChanged
            SetControlHistoryList()
        End Sub

        ''' <summary>
        ''' 送信待オフラインのラジオボタンクリックイベント
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Private Sub rdo_Transmission_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdo_Transmission.CheckedChanged
        End Sub

#Region "画面表示更新関連メソッド"

        ''' <summary>
        ''' 画面表示項目にデータを設定する
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub SetDataToControls()
            Dim tmpStr As String
            Dim titleStr As String

            titleStr = "選択"
            tmpStr = "参照"

            ' Print mode uses the same label for the title and the button, e.g. "印刷" and "印刷対象"
            ' for the group box.
            If mode = dispMode.BenefitPrint Then
                titleStr = "印刷"
                tmpStr = titleStr
            End If

            Me.Text = titleStr
            Me.grp_Taisyo.Text = titleStr & "対象"

            Me.btn_Select.Text = tmpStr

            ' Clearing Checked fires the radio handlers; with the flag set, the grid rebuild they
            ' start returns early.
            eventCtl = True 'event更新制御
            '対象ラジオボタンをクリア
            rdo_UnTransmission.Checked = False
            rdo_UnTransmission.Enabled = False
            rdo_Transmission.Checked = False
            rdo_Transmission.Enabled = False
            eventCtl = False    'event更新制御解除

        End Sub

        ''' <summary>
        ''' 選択中項目を設定
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub SetDataToSelectedInfomartion()
            '選択中を設定
            lbl_Nengetsu.Text = DateUtil.ToJapaneseMonth(serviceYmm)
            lbl_HHNum.Text = creationUser.GetInsuredNo()
            lbl_Name.Text = creationUser.GetName()
        End Sub

        ''' <summary>
        ''' ラジオボタンの状態をセットする
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub SetDataToRadioButton()
            Dim untransmission As Boolean = False   '未送信
            Dim transmission As Boolean = False     '送信済
            ' Each button is checked and enabled only if the user has data of that kind; a button
            ' whose flag is False stays disabled and unchecked.
            untransmission = creationUser.GetUntransmittedDataBenefit()  '未送信
            transmission = creationUser.GetTransmittedDataBenefit()     '送信済

            If transmission = True Then
                rdo_Transmission.Checked = True
                rdo_Transmission.Enabled = True
            End If

            If untransmission = True Then
                ' rdo_UnTransmission is set last, and its CheckedChanged handler switches the grid
                ' to the mode for that choice.
                rdo_UnTransmission.Checked = True
                rdo_UnTransmission.Enabled = True
            End If
        End Sub

        ''' <summary>
        ''' 送信済情報の取得
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub GetDataToTransmissionCreationInfo()

            ' If several entries match, the last one in list order is kept; if none match, the
            ' field stays Nothing.
            For i As Integer = 0 To (historyList.Count - 1) Step 1
                Dim cinfo As BenefitCreationInfo = DirectCast(historyList.Item(i), BenefitCreationInfo)
                If cinfo.GetClaimYmm().Equals("999999") Then
                    transmissionCreationInfo = cinfo
                End If
            Next

        End Sub

        ''' <summary>
        ''' 作成状況一覧にデータをセットする
        ''' ※SetControlを起動させて入る処理のため作成状況一覧以外のコントロールの値には、
        ''' 　変更が入らない点に注意して下さい
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub SetDataToHistoryList()

            ' Skipped while eventCtl is set, so the grid is filled only after SetDataToControls
            ' finishes.
            If eventCtl Then Return

            ' Writes into the data model, so the row count grows by one for each record that is
            ' shown.
            With spr_HistoryList_Sheet1.Models.Data
                .RowCount = 0  '行クリア

                Dim index As Integer = 0 '行インデックス
                For i As Integer = 0 To (historyList.Count - 1) Step 1
                    Dim cinfo As BenefitCreationInfo = DirectCast(historyList.Item(i), BenefitCreationInfo)

                    ' Entries with claim month "999999" are left out, and the row index moves only
                    ' for shown rows: with entries A, B("999999"), C, the grid holds A in row 0
                    ' and C in row 1.
                    If cinfo.GetClaimYmm().Equals("999999") Then Continue For
                    .RowCount += 1
                    .SetValue(index, 0, DateUtil.ToJapaneseMonth(cinfo.GetClaimYmm()))
                    .SetValue(index, 1, cinfo.GetMakingDivisionName())
                    .SetValue(index, 2, cinfo)
                    index = index + 1
                Next
            End With

            ' Makes the first row active so that select works without a click.
            SetSheetViewAddSelection(spr_HistoryList_Sheet1, 0)
        End Sub

        ''' <summary>
        ''' 作成状況一覧/帳票発行ボタンを制御する
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub SetControlHistoryList()

            ' The radio choice decides the grid content: with rdo_UnTransmission checked the grid
            ' is emptied, because the "999999" record is used instead of a grid row.
            If rdo_UnTransmission.Checked = True Then
                '送信前の場合
                '作成状況一覧を初期化
                With spr_HistoryList_Sheet1.Models.Data
                    .RowCount = 0  '行クリア
                End With

                '印刷モードであれば「開く」は表示しない
                If GetMode() = BenefitPrintForm.dispMode.BenefitPrint Then
                    btn_Open.Visible = False
                Else
                    btn_Open.Visible = True
                End If

            Else
                '送信済の場合
                '作成状況一覧に設定
                SetDataToHistoryList()

                ' Rows from the grid can only be selected and never opened, so the open button is
                ' hidden in this branch.
                btn_Open.Visible = False

            End If

        End Sub

        ''' <summary>
        ''' Sets the active row and adds a one-cell selection at column 0; an empty sheet is left
        ''' unchanged.
        ''' </summary>
        Private Sub SetSheetViewAddSelection(ByVal spread As FarPoint.Win.Spread.SheetView, ByVal row As Integer)
            If spread.RowCount = 0 Then '１件でもあれば
                Exit Sub
            End If

            spread.ActiveRowIndex = row '対象行をセット
            spread.AddSelection(row, 0, 1, 1)   '行選択を行う

        End Sub
#End Region

#Region "Getter/Setter"
        Public Function GetMode() As dispMode
            Return Me.mode
        End Function
        ''' <summary>
        ''' Read by the caller after ShowDialog returns to decide what to do with GetCreationInfo.
        ''' </summary>
        Public Function GetNextMode() As nextDispMode
            Return Me.nextMode
        End Function

        Public Function GetCreationUser() As BenefitCreationUser
            Return Me.creationUser
        End Function

        ''' <summary>
        ''' Returns Nothing when the dialog was cancelled or no valid row was chosen.
        ''' </summary>
        Public Function GetCreationInfo() As BenefitCreationInfo
            Return Me.objectCreationInfo
        End Function

        ''' <summary>
        ''' Must be called before ShowDialog, because the titles, button labels and print step are
        ''' fixed by the mode at that point.
        ''' </summary>
        Public Sub SetMode(ByVal mode As dispMode)
            Me.mode = mode
        End Sub
        Public Sub SetCreationUser(ByVal creationUser As BenefitCreationUser)
            Me.creationUser = creationUser
        End Sub
        ''' <summary>
        ''' Used with the service month as a filter when ShowDialog loads the history list.
        ''' </summary>
        Public Sub SetStyleNo(ByVal styleNo As String)
            Me.styleNo = styleNo
        End Sub
        Public Sub SetServiceYmm(ByVal serviceYmm As String)
            Me.serviceYmm = serviceYmm
        End Sub
#End Region

    End Class
End Namespace
