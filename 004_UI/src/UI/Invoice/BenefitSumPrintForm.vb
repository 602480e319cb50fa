' Lets the user choose a print order for benefit processing slip data and then prints every
' matching slip in one batch. The caller uses the setters to store the service month and the sort
' code before the form is shown. On Load, SetDisplay labels the three order radio buttons from a
' code list and checks the one that matches the stored sort code. Clicking print fetches the
' untransmitted styles for the stored service month and orders them by the checked button. It then
' passes the list to BenefitReportPrint and closes the form.
Imports Business.Benefit
Imports Controller.Benefit

Namespace UI.Invoice
''' <summary>
''' 給付処理票データ 一括印刷 フォーム
''' </summary>
Partial Public Class BenefitSumPrintForm

#Region "定数"

#End Region

#Region "列挙体"

#End Region

#Region "プロパティ"

    ''' <summary>
    ''' 印刷データ作成情報
    ''' </summary>
    ''' <remarks></remarks>
    Private creationInfo As Business.Invoice.TO.CreationInfo = Nothing

    '保険者番号
    Private styleNo As String = ""

    '印刷ソート順
    Private sortItem As String = ""

    'サービス年月（YYYYMM)
    Private serviceYmm As String = ""

#End Region

#Region "コンストラクタ"

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

#End Region

#Region "セットメソッド"

    ''' <summary>
    ''' Only stores the value on the form. Nothing in this form reads it afterwards.
    ''' </summary>
    Public Sub SetStyleNo(ByVal styleNo As String)
        Me.styleNo = styleNo
    End Sub

    ''' <summary>
    ''' Call this before the print button is clicked. The value is passed unchanged to
    ''' GetBenefitUntransmissionStyles, and the field comment expects YYYYMM.
    ''' </summary>
    Public Sub SetServiceYmm(ByVal serviceYmm As String)
        Me.serviceYmm = serviceYmm
    End Sub

    ''' <summary>
    ''' Must be set before the form loads, because SetDisplay reads it during Load. "1", "2" and "3"
    ''' select the kana, insured-number and insurer-number buttons; any other value leaves the
    ''' designer's checked state as it is.
    ''' </summary>
    Public Sub SetSortItem(ByVal sortItem As String)
        Me.sortItem = sortItem
    End Sub

#End Region

#Region "イベントハンドラ"

    ''' <summary>
    ''' 画面（フォーム）Load時の処理
    ''' </summary>
    ''' <param name="ByVal">sender オブジェクト</param>
    ''' <param name="ByVal">e    イベント</param>
    ''' <remarks>初期処理を行う</remarks>
    Private Sub PrintForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '初期表示処理
        SetDisplay()

    End Sub

    ''' <summary>
    ''' キャンセルボタン押下時処理
    ''' </summary>
    ''' <param name="ByVal">sender オブジェクト</param>
    ''' <param name="ByVal">e    イベント</param>
    ''' <remarks>閉じる処理を行う</remarks>
    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click

        '画面を閉じる
        Me.Close()

    End Sub

    ''' <summary>
    ''' 印刷モードボタン押下時処理
    ''' </summary>
    ''' <param name="ByVal">sender オブジェクト</param>
    ''' <param name="ByVal">e    イベント</param>
    ''' <remarks>選択された印刷モードに応じた処理を行う</remarks>
    Public Sub btn_Print_Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Print.Click

        '画面（フォーム）
        Dim benefitController As New Controller.Benefit.BenefitController
        ' These starting ArrayLists are replaced by query results. If no radio button is checked,
        ' styleList stays empty and the printer receives an empty list.
        Dim styleSorteList As IList = New ArrayList
        Dim styleList As IList = New ArrayList
        Dim lastResultList As IList = New ArrayList

        styleSorteList = benefitController.GetBenefitUntransmissionStyles(serviceYmm)

        '印刷順にソート
        If rdo_Kana.Checked = True Then

            ' Kana order takes only users whose furigana is non-empty. Users with blank furigana
            ' are sorted separately and appended afterwards, so they always print last. For
            ' example, A (month 202401, "あ"), B (202401, blank) and C (202402, "い") print as A, C,
            ' B.
            styleList = (From obj In styleSorteList.Cast(Of IStyleBenefit) _
                          Where Not obj.GetBasicInfo.GetUser.GetHurigana.Equals(String.Empty) _
                          Order By obj.GetBasicInfo.GetServiceMonth, _
                                   obj.GetBasicInfo.GetUser.GetHurigana, _
                                   obj.GetBasicInfo.GetUser.GetInsuredNo, _
                                   obj.GetBasicInfo.GetUser.GetInsuranceNo, _
                                   obj.GetBasicInfo.GetInvoiceYmmSeqNo).ToList

            lastResultList = (From obj In styleSorteList.Cast(Of IStyleBenefit) _
                          Where obj.GetBasicInfo.GetUser.GetHurigana.Equals(String.Empty) _
                          Order By obj.GetBasicInfo.GetServiceMonth, _
                                   obj.GetBasicInfo.GetUser.GetHurigana, _
                                   obj.GetBasicInfo.GetUser.GetInsuredNo, _
                                   obj.GetBasicInfo.GetUser.GetInsuranceNo, _
                                   obj.GetBasicInfo.GetInvoiceYmmSeqNo).ToList

            ' ToList returns a List(Of IStyleBenefit), which implements IList. That is why Add can
            ' append the blank-furigana records to it.
            For Each sortObj As Business.Benefit.IStyleBenefit In lastResultList

                styleList.Add(sortObj)

            Next
        ElseIf rdo_HiHokensyaNo.Checked Then

            ' Within each service month, this orders by insured number first and insurer number
            ' second.
            styleList = (From obj In styleSorteList.Cast(Of IStyleBenefit) _
                          Order By obj.GetBasicInfo.GetServiceMonth, _
                                   obj.GetBasicInfo.GetUser.GetInsuredNo, _
                                   obj.GetBasicInfo.GetUser.GetInsuranceNo, _
                                   obj.GetBasicInfo.GetInvoiceYmmSeqNo).ToList

        ElseIf rdo_SyokisaiHokensyaNo.Checked Then

            ' Same keys as the insured-number order, but the insurer number comes before the
            ' insured number.
            styleList = (From obj In styleSorteList.Cast(Of IStyleBenefit) _
                          Order By obj.GetBasicInfo.GetServiceMonth, _
                                   obj.GetBasicInfo.GetUser.GetInsuranceNo, _
                                   obj.GetBasicInfo.GetUser.GetInsuredNo, _
                                   obj.GetBasicInfo.GetInvoiceYmmSeqNo).ToList

        End If

        '印刷処理
        Dim printer As New Print.BenefitReportPrint(Me)
        ' The form passes itself to the printer, so printing finishes before Me.Close runs.
        printer.Print(styleList, False)

        '画面（フォーム）を閉じる
        Me.Close()

    End Sub

#End Region

#Region "ファンクション"

    ''' <summary>
    ''' 初期表示処理
    ''' </summary>
    ''' <remarks>初期表示を行う</remarks>
    Public Sub SetDisplay()

        '画面（フォーム）
        Dim dataController As New Controller.Benefit.DataController
        ' The entries are matched to radio buttons by position: 0 is kana, 1 is insured number, 2
        ' is insurer number. Entries past the third are ignored. If there are fewer than three,
        ' the remaining buttons keep their designer text.
        Dim userListSort As IList = dataController.GetUserListSorts()
        Dim radioInfo As String = "で印刷"

        For i As Integer = 0 To userListSort.Count - 1
            Dim codeName As Business.ControlMaster.TO.CodeName = userListSort(i)

            Select Case i
                Case 0
                    rdo_Kana.Text = codeName.GetName & radioInfo
                Case 1
                    rdo_HiHokensyaNo.Text = codeName.GetName & radioInfo
                Case 2
                    rdo_SyokisaiHokensyaNo.Text = codeName.GetName & radioInfo
            End Select
        Next


        '初期状態（印刷順）を設定
        If sortItem = "1" Then
            rdo_Kana.Checked = True
            ' Focus goes to the preselected button, so arrow keys start from the current choice.
            rdo_Kana.Focus()
        ElseIf sortItem = "2" Then
            rdo_HiHokensyaNo.Checked = True
            rdo_HiHokensyaNo.Focus()
        ElseIf sortItem = "3" Then
            rdo_SyokisaiHokensyaNo.Checked = True
            rdo_SyokisaiHokensyaNo.Focus()

        End If
    End Sub

#End Region


End Class
End Namespace
