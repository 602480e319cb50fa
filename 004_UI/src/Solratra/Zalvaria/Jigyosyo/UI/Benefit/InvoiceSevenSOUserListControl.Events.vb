' Event handlers for a user control where the user picks a service month, chooses service codes
' from a checkbox sheet, and then moves on to input, reference and commit steps. Each toolbar or
' button click is routed to a Do* routine elsewhere in the class. Load first puts every control
' group into its starting state. The month button validates the input and asks
' InvoiceSevenSOController for an office service before setting the month. Validation failures
' travel as InvalidDataException codes that are shown in a message box. Checkbox edits in the
' before list attach a CheckChanged handler when editing starts and detach it when editing ends.
#Region "Imports"

Imports Solratra.Zalvaria.Jigyosyo.UI.Common
Imports Solratra.Zalvaria.Jigyosyo.Util
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO
Imports Solratra.Zalvaria.Jigyosyo.Util.Resource.MessageResource
Imports Solratra.Zalvaria.Jigyosyo.UI.Info
Imports GrapeCity.Win.Editors
Imports FarPoint.Win.Spread
Imports Solratra.Zalvaria.Jigyosyo.Controller.Benefit

#End Region

Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
    Partial Public Class InvoiceSevenSOUserListControl
        Inherits System.Windows.Forms.UserControl

        ''' <summary>
        ''' 更新時、モード
        ''' True:タブ「処理対象選択」を参照中
        ''' false：タブ「入力確認」を参照中
        ''' </summary>
        ''' <remarks></remarks>
        Private tabBeforeDispMode As Boolean = True

        ''' <summary>
        ''' 更新時、処理前の明細ソート条件
        ''' </summary>
        ''' <remarks></remarks>
        Private beforeSortColumn As String = "1"

        ''' <summary>
        ''' 更新時、ソートの順方向、逆方向どちらで表示するかを表すフラグ
        ''' True：順方向で表示
        ''' false:逆方向で表示
        ''' </summary>
        ''' <remarks></remarks>
        Private beforeSortFlag As Boolean = True

        ''' <summary>
        ''' 削除した請求データを格納しておく配列
        ''' ArrayListインスタンスであることとする
        ''' 明細の行数が表の要素番号と一致する。
        ''' </summary>
        ''' <remarks>登録時にこの配列を見る</remarks>
        Private deletedList As New System.Collections.ArrayList

        Public Sub New()
            InitializeComponent()
        End Sub

        ''' <summary>
        ''' Chains to the parameterless constructor so InitializeComponent runs before the observer
        ''' is added to observable.
        ''' </summary>
        Public Sub New(ByVal observer As IUIObserver)
            Me.New()
            observable.AddObserver(observer)
        End Sub

        ''' <summary>
        ''' Runs once when the control loads, fixing the initial screen state before the user can
        ''' interact.
        ''' </summary>
        Private Sub InvoiceSevenSOUserListControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
            ' The guide and month data are set first, then each control group is set to state 0
            ' and each button to disabled. The service month field ends up holding focus.
            SetGuide()
            SetDataToServiceMonthGroup()
            SetControlToServiceMonthGroup(0)
            SetControlToConditionInvoiceSevenSOList(0)
            SetControlToSetServiceCodeBtn(False)
            SetControlToBeforeInvoiceSevenSOList(0)
            SetControlToAfterInvoiceSevenSOList(0)
            SetControlToToolbar(0)
            SetControlToInputBtn(False)
            SetControlToReferenceBtn(False)
            SetControlToCommitBtn(False)
            tab_LeftSelected(1)
            Me.ActiveControl = idt_ServiceMonth
        End Sub

        Private Sub tlb_Menu_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) _
        Handles tlb_Menu.ButtonClick
            ' Only even button indexes from 0 to 10 are mapped to actions. A click on any other
            ' index does nothing.
            Select Case tlb_Menu.Buttons.IndexOf(e.Button)
                Case 0
                    DoReturn()
                Case 2
                    DoCreation()
                Case 4
                    DoOpen()
                Case 6
                    DoDelete()
                Case 8
                    DoPrint()
                Case 10
                    DoBatchPrint()
            End Select
        End Sub

        Private Sub btn_SetServiceMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btn_SetServiceMonth.Click
            Dim controller As InvoiceSevenSOController
            Dim officeService As Solratra.Zalvaria.Jigyosyo.Business.Ledger.MOffice.TO.OfficeService
            Dim serviceMonth As String
            Try
                UIDataValidator.CheckRequire(idt_ServiceMonth)
                UIDataValidator.ChackDayOfFuture(idt_ServiceMonth)
                UIDataValidator.ChackSODayOfMinYearsFormer(idt_ServiceMonth)
                controller = New InvoiceSevenSOController()
                ' Converts the selected date to the month string that is passed to the controller.
                serviceMonth = DateUtil.ToDominicalMonth(idt_ServiceMonth.Value.Value)
                officeService = controller.checkOfficeService(serviceMonth)
                ' If the controller finds no office service for the month, code N062 is raised
                ' against the month field and the month is not set.
                If officeService Is Nothing Then
                    Throw New InvalidDataException("N062", idt_ServiceMonth)
                End If
                DoSetServiceMonth()
            Catch ex As InvalidDataException
                MessageBoxViewer.ShowDialog(ex.GetCode())
                idt_ServiceMonth.BackColor = Color.Pink
                idt_ServiceMonth.Focus()
            End Try
        End Sub

        Private Sub btn_Reset_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btn_Reset.Click
            ' Clearing ActiveControl first takes focus off any field before DoReset runs. Focus
            ' then returns to the month field and the editting flag is cleared.
            Me.ActiveControl = Nothing
            DoReset()
            idt_ServiceMonth.Focus()
            editting = False
        End Sub

        Private Sub btn_SetServiceCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btn_SetServiceCode.Click
            Dim isChecked As Boolean
            Dim dataModel As FarPoint.Win.Spread.Model.ISheetDataModel
            Dim value As Boolean
            Dim i As Integer
            Try
                dataModel = spr_ConditionInvoiceSevenSO_Sheet1.Models.Data
                isChecked = False
                ' Scans column 0 of the condition sheet and stops at the first checked row. For
                ' example, with rows False, True, False the loop exits at row 1. An empty sheet or
                ' one with no checked row leaves isChecked False.
                For i = 0 To dataModel.RowCount - 1
                    value = CBool(dataModel.GetValue(i, 0))
                    If value Then
                        isChecked = True
                        Exit For
                    End If
                Next
                If Not isChecked Then
                    ' N164 is raised without a control, so the focus step in the handler below is
                    ' skipped.
                    Throw New InvalidDataException("N164")
                End If
                DoSetServiceCode()
            Catch ex As InvalidDataException
                MessageBoxViewer.ShowDialog(ex.GetCode())
                If ex.GetControl() IsNot Nothing Then
                    ex.GetControl().Focus()
                End If
            Catch ex As Solratra.Zalvaria.Jigyosyo.Business.BusinessException
                MessageBoxViewer.ShowErrorDialog(ex)
            End Try
        End Sub

        Private Sub btn_Reference_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btn_Reference.Click
            DoReference()
        End Sub

        Private Sub btn_Input_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btn_Input.Click
            DoInput()
        End Sub

        Private Sub btn_Commit_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btn_Commit.Click
            ' Commit only starts the preprocessing routine, which takes over the rest of the save
            ' flow.
            DoPreservationPreprocessing()
        End Sub

        ''' <summary>
        ''' 加算対象アイテムチェック時のイベント（要注意）
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Private Sub spr_BeforeInvoiceSeven_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles spr_BeforeInvoiceSevenSO.EditModeOn
            Dim rowIndex As Integer
            Dim columnIndex As Integer
            ' Reads the active cell to decide whether the cell being edited is a checkbox.
            rowIndex = spr_BeforeInvoiceSevenSO.ActiveSheet.ActiveRowIndex
            columnIndex = spr_BeforeInvoiceSevenSO.ActiveSheet.ActiveColumnIndex
            ' Only checkbox cells attach the colour handler. For other cell types the
            ' EditingControl is not cast.
            If TypeOf spr_BeforeInvoiceSevenSO.ActiveSheet.GetCellType(rowIndex, columnIndex) Is CellType.CheckBoxCellType Then
                Dim checkBox As FarPoint.Win.FpCheckBox = DirectCast(spr_BeforeInvoiceSevenSO.EditingControl, FarPoint.Win.FpCheckBox)
                ' This must be paired with the RemoveHandler in EditModeOff; otherwise a new
                ' handler could be added to the editing control on every edit.
                AddHandler checkBox.CheckChanged, AddressOf SetCheckBackColorToBeforeInvoiceSevenSOList
            End If
        End Sub

        ''' <summary>
        ''' 加算対象チェックboxデタッチ時のイベント（要注意）
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Private Sub spr_BeforeInvoiceSeven_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles spr_BeforeInvoiceSevenSO.EditModeOff
            Dim rowIndex As Integer
            Dim columnIndex As Integer
            rowIndex = spr_BeforeInvoiceSevenSO.ActiveSheet.ActiveRowIndex
            columnIndex = spr_BeforeInvoiceSevenSO.ActiveSheet.ActiveColumnIndex
            ' Repeats the checkbox-cell test so that only the same kind of editing control has its
            ' handler removed.
            If TypeOf spr_BeforeInvoiceSevenSO.ActiveSheet.GetCellType(rowIndex, columnIndex) Is CellType.CheckBoxCellType Then
                Dim checkBox As FarPoint.Win.FpCheckBox = DirectCast(spr_BeforeInvoiceSevenSO.EditingControl, FarPoint.Win.FpCheckBox)
                ' Removes the same delegate added in EditModeOn, which relies on the active cell
                ' still being the checkbox cell when editing ends.
                RemoveHandler checkBox.CheckChanged, AddressOf SetCheckBackColorToBeforeInvoiceSevenSOList
            End If
        End Sub

    End Class
End Namespace
