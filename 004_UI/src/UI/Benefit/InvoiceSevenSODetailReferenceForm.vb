' Shows one service month's detail rows for a single insured person in a grid. In Open mode the
' user can edit each row's count and public-expense count, and Commit rebuilds and saves the
' invoice style from the grid. ShowDialog stores a clone of the passed result, fills the grid and
' the header totals through SetDataToUserAndServiceGroup, then sets the Commit button and column
' editability from the display mode. While the form is open, the CellValueChanged handler checks
' each edit and adjusts the running totals in basicInfo and the header boxes by difference. Commit
' runs DoPreservation, which reads both the grid and those header boxes. The caller then reads
' GetCommitResult and GetInvoiceSevenBasicInfo.
Imports System.Windows.Forms.DataGridView
Imports Business.Benefit.TO
Imports Business.Benefit
Imports System.Collections.Generic
Imports Util

Namespace UI.Benefit
Public Class InvoiceSevenSODetailReferenceForm

    ''' <summary>
    ''' Working copy of the caller's result. It is filled further during loading and adjusted on
    ''' every accepted edit and on a successful save, and GetInvoiceSevenBasicInfo hands it back.
    ''' </summary>
    Private basicInfo As Business.Benefit.TO.InvoiceSevenSOResult

    ' 画面遷移元画面定数
    Enum DispMode
        ''' <summary>
        ''' 起動画面
        ''' </summary>
        ''' <remarks></remarks>
        Open
        ''' <summary>
        ''' 参照
        ''' </summary>
        ''' <remarks></remarks>
        Reference
    End Enum

    ''' <summary>
    ''' Set in ShowDialog before the grid is filled, so the change handler already knows whether
    ''' edits are allowed while rows are being added.
    ''' </summary>
    Private screenDispMode As DispMode
    ''' <summary>
    ''' Becomes True only after SaveStyle finishes inside DoPreservation, so the caller can tell a
    ''' saved close from a cancel.
    ''' </summary>
    Private CommitResult As Boolean = False
    ''' <summary>
    ''' Row of the last clicked or rejected cell. Loading resets it to 0.
    ''' </summary>
    Private beforeInvoiceSevenActiveRow As Integer = -1

    ''' <summary>
    ''' ダイアログ表示処理
    ''' </summary>
    ''' <param name="owner">親フォーム</param>
    ''' <param name="basic">退避エリアの内容</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Function ShowDialog(ByVal owner As IWin32Window, ByVal basic As InvoiceSevenSOResult, ByVal dispMode As DispMode) As DialogResult
        ' The form keeps the object returned by basic.Clone, and GetInvoiceSevenBasicInfo returns
        ' that object, not the argument.
        basicInfo = New InvoiceSevenSOResult
        'basicInfoをコピー
        basicInfo = CType(basic.Clone, InvoiceSevenSOResult)

        ' The mode must be stored before SetDataToUserAndServiceGroup, because filling the grid
        ' raises CellValueChanged, and the handler reads the mode.
        screenDispMode = dispMode
        ' Loading comes first because it also computes the header totals, which later edits adjust
        ' incrementally.
        SetDataToUserAndServiceGroup()
        SetControlToCommitBtn(dispMode)
        SetControlToTekiyo(dispMode)
        Return MyBase.ShowDialog(owner)
    End Function

    ''' <summary>
    ''' キャンセル処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        ' Closes without saving, so CommitResult stays False.
        Me.Close()
    End Sub

    Private Sub btn_Commit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Commit.Click

        Try
            ' Wraps the save so that a validation failure keeps the dialog open.
            Dim _business As New Controller.Benefit.InvoiceSevenSOController

            '明細部のデータを書き込む（TO）
            DoPreservation(Me.spr_ReferenceInvoiceSevenSO)

            ' Reached only when DoPreservation returns normally, so the form closes only after a
            ' successful save.
            Me.Close()
        Catch e2 As InvalidDataException
            ' An InvalidDataException thrown by DoPreservation carries a message code and
            ' parameters. Close is skipped, so the user can correct the grid and try again.
            MessageBoxViewer.ShowDialog(e2.GetCode, e2.GetParams)
            ' When the exception names a control, focus moves there so the user lands on the
            ' offending input.
            If e2.GetControl IsNot Nothing Then
                e2.GetControl.Focus()
            End If
        End Try

    End Sub

    Private Sub spr_ReferenceInvoiceSevenSO_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_ReferenceInvoiceSevenSO.CellClick
        ' RowIndex is -1 for a header click, which is ignored.
        If e.RowIndex <> -1 Then
            Me.spr_ReferenceInvoiceSevenSO.Rows(e.RowIndex).Cells(e.ColumnIndex).Selected = True
            ' Remembers the row the user last acted on.
            beforeInvoiceSevenActiveRow = e.RowIndex
        End If
    End Sub

    ''' <summary>
    ''' Columns 3 (count), 5 (public-expense count) and 8 (memo) are the only ones switched here.
    ''' Their editability follows the mode: Open allows edits and Reference locks them.
    ''' </summary>
    Private Sub SetControlToTekiyo(ByVal mode As DispMode)
        '処理概要：起動モードの列の編集可否を切り替える

        '起動モードはメニューから制御する
        Select Case mode
            ' Open mode makes the three input columns editable. These are the same columns that
            ' the key filter and the change handler act on.
            Case DispMode.Open
                '遷移時編集可
                Me.spr_ReferenceInvoiceSevenSO.Columns(8).ReadOnly = False
                '遷移時編集可
                Me.spr_ReferenceInvoiceSevenSO.Columns(5).ReadOnly = False
                Me.spr_ReferenceInvoiceSevenSO.Columns(3).ReadOnly = False

            ' Reference mode locks the same three columns, which together with the hidden Commit
            ' button makes the dialog view-only.
            Case DispMode.Reference

                '遷移時編集不可
                Me.spr_ReferenceInvoiceSevenSO.Columns(8).ReadOnly = True
                '遷移時編集不可
                Me.spr_ReferenceInvoiceSevenSO.Columns(5).ReadOnly = True
                Me.spr_ReferenceInvoiceSevenSO.Columns(3).ReadOnly = True
        End Select

    End Sub

    ''' <summary>
    ''' フォーム起動モードの値により
    ''' コミットボタンの使用制御を行う
    ''' </summary>
    ''' <param name="mode">起動モード</param>
    ''' <remarks>
    ''' 作成日 2009/12/07
    ''' </remarks>
    Private Sub SetControlToCommitBtn(ByVal mode As DispMode)

        '起動モードはメニューから制御する
        Select Case mode
            ' In Open mode Commit is shown and enabled. It is the only path to DoPreservation.
            Case DispMode.Open

                'buttonの入り状態にする
                Me.btn_Commit.Enabled = True
                Me.btn_Commit.Visible = True

            ' The button is both disabled and hidden, so a Reference-mode dialog can only be
            ' closed.
            Case DispMode.Reference

                'buttonの切り状態にする
                Me.btn_Commit.Enabled = False
                Me.btn_Commit.Visible = False
        End Select

    End Sub

    ''' <summary>
    ''' 年月取り崩しの為の値の抽出
    ''' </summary>
    ''' <param name="dataModel"></param>
    ''' <remarks></remarks>
    Private Sub DoPreservation(ByVal dataModel As System.Windows.Forms.DataGridView)

        ' Row 0 is read directly, so at least one grid row must exist. The service month and the
        ' user keys all come from that first row's stored consult object.
        Dim yyyymm As String = DirectCast(dataModel.Rows(0).Cells(9).Value, InvoiceSevenSOConsult).GetServiceMonth
        ' DataController supplies user and service-master lookups, and InvoiceSevenSOController
        ' builds and saves the style.
        Dim dataBusiness As New Controller.Benefit.DataController
        Dim updateBusiness As New Controller.Benefit.InvoiceSevenSOController

        With dataModel
            Dim warn As Object
            warn = New ArrayList()
            ''ワーニングメッセージにパラメータを付与
            Dim parameter(0) As String
            ' A BusinessException is rethrown unchanged. InvalidDataException raised here goes to
            ' btn_Commit_Click.
            Try
                ' The user is fetched with the insured and insurance numbers from row 0's consult
                ' object.
                Dim user As Business.Ledger.MUser.TO.User
                '利用者取得
                user = dataBusiness.GetUser(DirectCast(dataModel.Rows(0).Cells(9).Value, InvoiceSevenSOConsult).GetInsuredNo, DirectCast(dataModel.Rows(0).Cells(9).Value, InvoiceSevenSOConsult).GetInsuranceNo)

                'Style取得 明細Business は一旦全件削除後全件追加の仕様
                '作成者関連情報取得
                Dim userData As InvoiceSevenSOCreationUser = getCreationUser(user, yyyymm)
                'ヘッダ情報生成
                Dim invoiceSevenSOStyle As IStyleInvoiceSevenSO = updateBusiness.CreateStyleInvoiceSevenSO(yyyymm, "28", userData, user)
                ' The header object is edited below and written back with SetBasicInfo before any
                ' detail rows are added.
                Dim invoiceSevenSOBasicInfoSOConsult As Business.Invoice.TO.BasicInfo = invoiceSevenSOStyle.GetBasicInfo

                '負担率など値登録

                '前回保険給付額(定率額負担分)
                invoiceSevenSOBasicInfoSOConsult.SetInsureBenefitRate(0)

                ' Public-expense entries always total three. With any user entries present, one
                ' matching or blank entry is followed by two blanks. With none, three blanks are
                ' added.
                Dim listPublicExpense As IList
                listPublicExpense = invoiceSevenSOStyle.GetUserPublicExpenseList
                '受給者の公費情報が１件の場合のみ公費情報をセットする
                If listPublicExpense.Count > 0 Then
                    ' The match needs the defrayer number, beneficiary number, law number and
                    ' benefit rate all equal to basicInfo, which loading may have filled from the
                    ' first list entry. Every condition is evaluated because And does not
                    ' short-circuit, and FirstOrDefault yields Nothing when nothing matches.
                    Dim userPublicExpense As Business.Ledger.MUser.TO.UserPublicExpense
                    '受給者の公費情報を、公費受給者番号・給付割合で検索する
                    userPublicExpense = DirectCast(listPublicExpense.Cast(Of Object)().Where(Function(obj As Object) DirectCast(obj, Business.Ledger.MUser.TO.UserPublicExpense).GetDefrayerNo.Equals(basicInfo.GetDefrayerNo1) _
                                                                                                And DirectCast(obj, Business.Ledger.MUser.TO.UserPublicExpense).GetBeneficiaryNo.Equals(basicInfo.GetBeneficiaryNo1) _
                                                                                                And DirectCast(obj, Business.Ledger.MUser.TO.UserPublicExpense).GetPublicExpense.GetLawNo.Equals(basicInfo.GetLawNo) _
                                                                                                And DirectCast(obj, Business.Ledger.MUser.TO.UserPublicExpense).GetBenefitRate = basicInfo.GetBenefitRate).FirstOrDefault(), Business.Ledger.MUser.TO.UserPublicExpense)
                    '公費情報を作成する
                    If userPublicExpense IsNot Nothing Then
                        ' Copies law number, defrayer, beneficiary, benefit rate and own-burden
                        ' amount from the matched user entry.
                        Dim publicExpense As New Business.Invoice.TO.BasicPublicExpense(userPublicExpense.GetPublicExpense.GetLawNo, userPublicExpense.GetDefrayerNo, userPublicExpense.GetBeneficiaryNo, userPublicExpense.GetBenefitRate, userPublicExpense.GetOwnBurdenAmount)
                        invoiceSevenSOBasicInfoSOConsult.AddBasicPublicExpense(publicExpense)
                    Else
                        ' With no match a blank entry still fills the first slot, so later code
                        ' that reads index 1 still finds an entry.
                        invoiceSevenSOBasicInfoSOConsult.AddBasicPublicExpense(New Business.Invoice.TO.BasicPublicExpense("", "", "", 0, 0))
                    End If
                    '連続帳票入力用のダミーデータを作成する
                    For i As Integer = 0 To 1
                        Dim publicExpense2 As New Business.Invoice.TO.BasicPublicExpense("", "", "", 0, 0)
                        invoiceSevenSOBasicInfoSOConsult.AddBasicPublicExpense(publicExpense2)
                    Next
                Else
                    '連続帳票入力用のダミーデータを作成する
                    For i As Integer = 0 To 2
                        Dim publicExpense As New Business.Invoice.TO.BasicPublicExpense("", "", "", 0, 0)
                        invoiceSevenSOBasicInfoSOConsult.AddBasicPublicExpense(publicExpense)
                    Next
                End If
                ' Saves the modified header back into the style before the detail rows are added.
                invoiceSevenSOStyle.SetBasicInfo(invoiceSevenSOBasicInfoSOConsult)

                '２段目以降の取り込み
                For i As Integer = 0 To dataModel.RowCount - 1
                    Dim consultDetailData As InvoiceSevenSOConsult
                    consultDetailData = DirectCast(dataModel.Rows(i).Cells(9).Value, InvoiceSevenSOConsult)
                    Dim enterPrise As New Business.Master.TO.EnterpriseService
                    ' A row's own insurer number is used unless it is empty or "000000". In that
                    ' case the creation user's insurance number is used instead.
                    If consultDetailData.GetHokensyaNo.Equals("") = False And consultDetailData.GetHokensyaNo.Equals("000000") = False Then
                        enterPrise = dataBusiness.GetEnterpriseService(consultDetailData.GetServiceKindCode, consultDetailData.GetServiceItemCode, yyyymm, consultDetailData.GetHokensyaNo)
                    Else
                        enterPrise = dataBusiness.GetEnterpriseService(consultDetailData.GetServiceKindCode, consultDetailData.GetServiceItemCode, yyyymm, userData.GetInsuranceNo())
                    End If
                    '独自サービス情報が取得出来ない場合、標準サービス情報を取得する
                    If enterPrise Is Nothing Then
                        ' If the first lookup returns Nothing, the lookup is retried with the
                        ' "000000" key, which the code treats as the standard service table.
                        enterPrise = dataBusiness.GetEnterpriseService(consultDetailData.GetServiceKindCode, consultDetailData.GetServiceItemCode, yyyymm, "000000")
                    End If

                    ' If both lookups fail, the service code is reported as "kind-item", for
                    ' example "11-2211", with message WKW095.
                    If enterPrise Is Nothing = True Then
                        '請求書（6）個別入力 ：当該サービスは標準サービスに登録されていないため　コード「XXX」　警告 
                        parameter(0) = consultDetailData.GetServiceKindCode & "-" & consultDetailData.GetServiceItemCode
                        Throw New InvalidDataException("WKW095", parameter)
                    End If
                    ' Counts and unit figures come from the consult object, which the change
                    ' handler keeps in step with edited cells. Only the memo and insurer columns
                    ' are read from the grid cells themselves.
                    Dim newData As New InvoiceSevenDetailInfoSOConsult
                    newData.SetCareService(enterPrise)
                    newData.SetServiceKindCode(consultDetailData.GetServiceKindCode)
                    newData.SetServiceItemCode(consultDetailData.GetServiceItemCode)
                    newData.SetUnitage(consultDetailData.GetUnitage)
                    newData.SetUnitPrice(consultDetailData.GetUnitagePrice)
                    newData.SetServiceCount(CType(consultDetailData.GetTimes, Short))
                    ' The public-expense figures are written to index 1, the same index the
                    ' life-insurance check and the total section use.
                    newData.SetPublicExpenseCount(CType(consultDetailData.GetPubTimes, Short), 1)
                    newData.SetServiceUnitage(consultDetailData.GetServiceUnitage)
                    newData.SetPublicExpenseServiceUnitage(consultDetailData.GetPubUnitage, 1)

                    ' The memo cell becomes the recapitulation, and an empty string is used when
                    ' the cell holds Nothing.
                    newData.SetRecapitulation(IIf(IsNothing(dataModel.Rows(i).Cells(8).Value), String.Empty, dataModel.Rows(i).Cells(8).Value).ToString)

                    ' Column 7 shows a blank for the "000000" insurer, so a blank or missing cell
                    ' is turned back into "000000".
                    If IsNothing(dataModel.Rows(i).Cells(7).Value) = False Then
                        Dim strHokenNo As String = dataModel.Rows(i).Cells(7).Value.ToString
                        If strHokenNo.Equals("") Or strHokenNo.Equals("000000") Then
                            newData.SetUserAddress("000000")
                        Else
                            newData.SetUserAddress(strHokenNo)
                        End If
                    Else
                        newData.SetUserAddress("000000")
                    End If

                    ' The same memo is also copied onto the consult object, so the grid row's
                    ' stored object carries the latest memo.
                    consultDetailData.SetMemo(IIf(IsNothing(dataModel.Rows(i).Cells(8).Value), String.Empty, dataModel.Rows(i).Cells(8).Value).ToString)

                    '生保給付保険の場合　利用者負担段階別　のチェック
                    If user.IsLifeInsurance And invoiceSevenSOBasicInfoSOConsult.GetLawNo(1).Equals("12") = True Then
                        If newData.GetServiceCount() <> newData.GetPublicExpenseCount(1) Then
                            '請求書（7の②）歯科　：原則、公費回数と同数を登録する旨を通知する　警告
                            Throw New InvalidDataException("WKN049")
                        End If
                    End If

                    ' Each accepted row is appended in grid order.
                    invoiceSevenSOStyle.AddDetailInfo(newData)

                Next

                Dim listService As IList
                ' Totals are computed from the detail rows just added, and the first entry of the
                ' returned list is the one adjusted below.
                listService = invoiceSevenSOStyle.CreateTotalInfo()
                'ヘッダ制限管理単位数
                Dim serviceUnit As Long
                Dim object1 As Business.Invoice.TO.TotalInfo = DirectCast(listService(0), Business.Invoice.TO.TotalInfo)
                ' The unit total is taken from the header text boxes, not recomputed: the
                ' business-unit box plus the public box, with an empty box counted as 0. For
                ' example, 300 and 100 give 400.
                If ied_jigyo_serviceUnitCount.Text.Equals(String.Empty) = False Then
                    serviceUnit = CType(ied_jigyo_serviceUnitCount.Text, Integer)
                Else
                    serviceUnit = 0
                End If
                '公費分を加算
                If Not ied_public_serviceUnitCount.Text.Equals(String.Empty) Then
                    serviceUnit += CType(ied_public_serviceUnitCount.Text, Integer)
                End If
                ' The limit-management and total units are first set on the same first entry. Both
                ' are then set again below: the limit to 0 and the total to the same sum.
                object1.SetUnitsLimitAmountManagement(serviceUnit)
                object1.SetTotalUnitage(serviceUnit)
                ' The totals block runs only if the list has entries.
                If listService.Count > 0 Then
                    Dim object2 As Business.Invoice.TO.TotalInfo = DirectCast(listService(0), Business.Invoice.TO.TotalInfo)
                    object2.SetUnitsLimitAmountManagement(0)
                    object2.SetUnitsLimitAmountManagementOff(0)

                    'ヘッダー情報
                    object2.SetTotalUnitage(serviceUnit)
                    '金額 ＝ 単位数ｘ単価－－＞受領委任の場合
                    Dim unit As Double = 0.01
                    ' Amount = floor(units × unit price × 0.01). For example, 400 units at a
                    ' stored price of 1000 gives 4000.
                    object2.SetInsuranceAmountClaimed(mathFloor(serviceUnit * object2.GetUnitPrice() * unit))


                    '公費分
                    object2.SetPublicExpenseUnitPrice(emptyToZero(ied_public_serviceUnitCount.Text), 1)
                    object2.SetPublicExpenseTotalAmount(mathFloor(emptyToZero(ied_public_serviceUnitCount.Text) * object2.GetUnitPrice * unit), 1)
                    object2.SetPublicExpenseAmountClaimed(emptyToZero(ied_public_request.Text), 1)
                    ' The limit benefit rate is the rate shown in the header minus the insurance
                    ' benefit rate, which was set to 0 above. An empty box counts as 0.
                    object2.SetPublicExpenseLimitBenefitRate(CType((emptyToZero(ied_public_benefitRate.Text) - invoiceSevenSOBasicInfoSOConsult.GetInsureBenefitRate), Short), 1)   '上限給付率 - 負担率
                    object2.SetPublicExpenseUserWeightedAmount(invoiceSevenSOBasicInfoSOConsult.GetOwnBurdenAmount(1), 1)    '自己負担
                    Controller.Benefit.InvoiceSevenSOController.SetSyukeiToZero(object2)
                    ' Runs after SetSyukeiToZero and subtracts the public total from the insurance
                    ' claim. With the figures above, 4000 - 1000 leaves 3000.
                    object2.SetInsuranceAmountClaimed(object2.GetInsuranceAmountClaimed() - object2.GetPublicExpenseTotalAmount(1))

                    '随意別様式保存部（明細部）の
                    invoiceSevenSOStyle.UpdateNewSOTotal(DirectCast(listService(0), Business.Invoice.TO.TotalInfo), listService)

                End If
                ' Persists the style. Everything before this point only builds objects, so a
                ' failure earlier saves nothing.
                invoiceSevenSOStyle.SaveStyle()
                CommitResult = True
                ' Returns the header unit total to the caller through basicInfo.
                basicInfo.SetUnitage(CType(serviceUnit.ToString, Integer))

            Catch ex As Business.BusinessException
                Throw
            End Try

        End With
    End Sub

    ''' <summary>
    ''' Wraps the user in a creation-user object. It sets the insurer code to "000000" when the user
    ''' has no record for the service month or that record's code equals the user's own insurer.
    ''' Otherwise it uses the record's code.
    ''' </summary>
    Private Function getCreationUser(ByVal user As Business.Ledger.MUser.TO.User, ByVal serviceDate As String) As InvoiceSevenSOCreationUser

        '利用者情報に対し作成者関連情報を追加
        Dim userData As New InvoiceSevenSOCreationUser(user)
        '利用者住所地特例
        'Style保険者番号（下６桁）=当時利用者住所地特例則ち保険者番号　（「09７１１１」→　なし)（保険者番号）
        Dim jusyo As Business.Ledger.MUser.TO.UserJusyochi
        ' The record is looked up for the given service month, so the result depends on that
        ' month.
        jusyo = user.GetUserJusyochiInfo(serviceDate)
        '認定結果（保険者番号）以外はブランクを表示します。
        If jusyo Is Nothing OrElse IIf(user.GetInsuranceNo.Length = 8, user.GetInsuranceNo.Substring(2), user.GetInsuranceNo).Equals(jusyo.GetSSHokensyaCD) Then
            userData.SetHokensyaNo("000000")
        Else
            userData.SetHokensyaNo(jusyo.GetSSHokensyaCD)
        End If
        ' The care-state code and the certification period come from basicInfo, not from the user
        ' object.
        userData.SetCareStateCode(basicInfo.GetUserInsuranceStartYmd, basicInfo.GetUserInsuranceEndYmd, basicInfo.GetCareStateCode)
        Return userData
    End Function

    ''' <summary>
    ''' Drops the fraction toward zero: 12.7 becomes 12 and -12.7 becomes -12, so negative amounts
    ''' are not pushed one unit lower.
    ''' </summary>
    Private Function mathFloor(ByVal value As Double) As Long
        If value > 0 Then
            Return CLng(Math.Floor(value))
        End If
        Return CLng(Math.Ceiling(value))
    End Function

    ''' <summary>
    ''' An empty box counts as 0, and any other text is converted with CType. For example, "90"
    ''' becomes 90.
    ''' </summary>
    Private Function emptyToZero(ByVal value As String) As Integer
        If String.Empty.Equals(value) Then
            Return 0
        Else
            Return CType(value, Integer)
        End If
    End Function

    ''' <summary>
    ''' 利用者及びサービスデータを縮小したもの
    ''' を保存しておくためのHashtableに
    ''' データをセットする処理を集約する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetDataToUserAndServiceGroup()

        ' Loads the month's detail rows for basicInfo. It then fills the header labels, one grid
        ' row per detail, and the header totals that the change handler later adjusts.
        Dim sevenSOBusiness As New Controller.Benefit.InvoiceSevenSOController
        Dim dataBusiness As New Controller.Benefit.DataController
        Dim list As IList
        list = sevenSOBusiness.GetInvoiceSevenSOConsult(basicInfo)


        ' 一覧表の各セルへ入力値を出力
        With spr_ReferenceInvoiceSevenSO

            ' ws is the loop index over the loaded list, matching the grid row added in each pass.
            Dim consult As InvoiceSevenSOConsult = Nothing
            Dim val As Integer = 0
            Dim ws As Integer 'wsは一覧表の行を表す

            ''被保険者情報
            ''被保険者番号	結果.被保険者
            ied_HihokensyaNo.Text = basicInfo.GetInsuredNo
            ''氏名	結果.氏名
            ied_HihokensyaName.Text = basicInfo.GetName
            ''保険者番号	結果.保険者
            ied_HokensyaNo.Text = basicInfo.GetInsuranceNo.Substring(2)
            ''公費負担者番号	結果.公費負担者番号
            ''公費受給者番号	結果.公費受給者番号

            Dim invoiceSevenSOStyle As IStyleInvoiceSevenSO = GetAFStyle()
            '画面表示用の公費負担者番号、公費受給者番号、要介護状態区分コード上限給付割合　を取得する
            '負担者番号がブランクの場合
            If String.Empty.Equals(basicInfo.GetDefrayerNo1) Then
                Dim listPublicExpense As IList
                listPublicExpense = invoiceSevenSOStyle.GetUserPublicExpenseList
                '受給者の公費情報が１件の場合のみ公費情報をセットする
                If listPublicExpense.Count > 0 Then
                    Dim userPublicExpense As Business.Ledger.MUser.TO.UserPublicExpense
                    userPublicExpense = DirectCast(listPublicExpense(0), Business.Ledger.MUser.TO.UserPublicExpense)
                    ied_FutansyaNo.Text = userPublicExpense.GetDefrayerNo
                    basicInfo.SetDefrayerNo1(userPublicExpense.GetDefrayerNo)
                    ied_JukyushaNo.Text = userPublicExpense.GetBeneficiaryNo
                    basicInfo.SetBeneficiaryNo1(userPublicExpense.GetBeneficiaryNo)
                    basicInfo.SetBenefitRate(CType(userPublicExpense.GetBenefitRate, Integer))
                    basicInfo.SetLawNo(userPublicExpense.GetPublicExpense.GetLawNo)
                End If
            Else
                'ブランクでない場合は値をそのままセットする
                '負担者番号
                ied_FutansyaNo.Text = basicInfo.GetDefrayerNo1
                '受給者番号
                ied_JukyushaNo.Text = basicInfo.GetBeneficiaryNo1
            End If

            ''被保険者情報
            ''要介護状態	結果.要介護状態
            ied_Yokaigodo.Text = basicInfo.GetCareStateName
            ''認定有効期間 From	結果.被保険者有効期間
            ied_NinteiYukoKikanFrom.Text = DateUtil.ToJapaneseDate(basicInfo.GetUserInsuranceStartYmd)
            ''認定有効期間 To	結果.被保険者有効期間
            ied_NinteiYukoKikanTo.Text = DateUtil.ToJapaneseDate(basicInfo.GetUserInsuranceEndYmd)

            ' Running totals built over all rows: business units net of public units, public
            ' units, and business amount grouped by unit price.
            Dim jigyoServiceUnitCountTotal As Integer = 0
            Dim jigyoBikouUnitCount As Integer = 0
            Dim jigyoRequestTotal As Integer = 0
            Dim PublicServiceUnitCountTotal As Integer = 0
            Dim PublicBikouUnitCount As Integer = 0
            Dim jigyoUnitPrice As Integer = 0
            Dim PublicRequestTotal As Integer = 0
            Dim hashRequest As New Hashtable
            Dim hashRequestValue As Integer = 0

            '一覧表の行数をセット
            For ws = 0 To list.Count - 1
                ' Columns 0–10 are filled in order. Column 9 holds the consult object and comes
                ' after columns 3 and 5, so the change events raised for those columns find no
                ' object yet and change nothing during loading.
                consult = DirectCast(list(ws), InvoiceSevenSOConsult)

                .RowCount = .RowCount + 1 '行数を増やす
                ''サービスコード	サービスコード
                .Rows(.RowCount - 1).Cells(0).Value = consult.GetServiceCode

                ''サービス名称	結果.サービス名称
                Try
                    Dim enterPriseService As New Business.Master.TO.EnterpriseService
                    If consult.GetHokensyaNo.Equals("000000") Then
                        enterPriseService = dataBusiness.GetEnterpriseService(consult.GetServiceKindCode, consult.GetServiceItemCode, consult.GetServiceMonth, consult.GetInsuranceNo)
                    Else
                        enterPriseService = dataBusiness.GetEnterpriseService(consult.GetServiceKindCode, consult.GetServiceItemCode, consult.GetServiceMonth, consult.GetHokensyaNo)
                    End If
                    If enterPriseService Is Nothing Then
                        enterPriseService = dataBusiness.GetEnterpriseService(consult.GetServiceKindCode, consult.GetServiceItemCode, consult.GetServiceMonth, "000000")
                    End If
                    ' If every lookup fails, the Nothing result raises an exception here, and the
                    ' catch sets the limit to 0 and a blank name. With a limit of 0, any positive
                    ' count typed into column 3 is rejected by the change handler.
                    consult.SetLimitCount(enterPriseService.GetLimitCount)

                    .Rows(.RowCount - 1).Cells(1).Value = enterPriseService.GetServiceName
                Catch ex As Exception
                    consult.SetLimitCount(0)
                    .Rows(.RowCount - 1).Cells(1).Value = String.Empty
                End Try

                ''単位数	結果.単位数
                .Rows(.RowCount - 1).Cells(2).Value = StringConverter.ToCommaEditZeroToZero(consult.GetUnitage)
                ''回数	結果.回数
                .Rows(.RowCount - 1).Cells(3).Value = consult.GetTimes
                ''サービス単位数	結果.サービス単位数
                .Rows(.RowCount - 1).Cells(4).Value = StringConverter.ToCommaEditZeroToZero(consult.GetServiceUnitage)

                ''	公費負担者
                ''	↓
                ''	結果.公費負担者
                .Rows(.RowCount - 1).Cells(5).Value = consult.GetPubTimes
                .Rows(.RowCount - 1).Cells(6).Value = consult.GetPubUnitage

                ''	事業所の所在する保険者(「市町村コード」も含む)
                If consult.GetHokensyaNo.Equals("000000") Then
                    .Rows(.RowCount - 1).Cells(7).Value = String.Empty
                Else
                    .Rows(.RowCount - 1).Cells(7).Value = consult.GetHokensyaNo
                End If
                ''摘要	結果.摘要
                .Rows(.RowCount - 1).Cells(8).Value = consult.GetMemo

                ''サービスコード情報
                .Rows(.RowCount - 1).Cells(9).Value = consult

                ' 制限回数化の為の処理
                .Rows(.RowCount - 1).Cells(10).Value = consult.GetLimitCount

                '事業分単位数
                jigyoBikouUnitCount = consult.GetServiceUnitage - consult.GetPubUnitage
                '事業分単位数の合計
                jigyoServiceUnitCountTotal += jigyoBikouUnitCount
                '公費分単位数
                PublicBikouUnitCount = consult.GetPubUnitage
                '公費分単位数の合計
                PublicServiceUnitCountTotal += PublicBikouUnitCount
                '単位単価
                jigyoUnitPrice = consult.GetUnitagePrice

                '事業費請求額
                If hashRequest.ContainsKey(consult.GetUnitagePrice) = False Then
                    hashRequestValue = (consult.GetUnitage * consult.GetTimes) - consult.GetPubUnitage
                    hashRequest.Add(consult.GetUnitagePrice, hashRequestValue)
                Else
                    hashRequestValue = CType(hashRequest.Item(consult.GetUnitagePrice), Integer) + ((consult.GetUnitage * consult.GetTimes) - consult.GetPubUnitage)
                    hashRequest.Remove(consult.GetUnitagePrice)
                    hashRequest.Add(consult.GetUnitagePrice, hashRequestValue)
                End If
            Next
            'イテレータによりKeyに該当するvalueを合算する
            Dim entry As DictionaryEntry
            ' Each price group adds units × price, so 300 units at 1000 gives 300000, and
            ' different prices are summed.
            Dim de As IDictionaryEnumerator = hashRequest.GetEnumerator
            While de.MoveNext
                entry = DirectCast(de.Current, DictionaryEntry)
                Dim unitPrice As Integer = CInt(entry.Key)
                jigyoRequestTotal = CType(hashRequest.Item(unitPrice), Integer) * unitPrice + jigyoRequestTotal
            End While

            '帳票Totalデータヘッダに単位数合計を設定
            basicInfo.SetJigyoServiceUnitCount(jigyoServiceUnitCountTotal)
            ' A zero total is shown as a blank box, which DoPreservation and emptyToZero read back
            ' as 0.
            If jigyoServiceUnitCountTotal = 0 Then
                ied_jigyo_serviceUnitCount.Text = ""
            Else
                ied_jigyo_serviceUnitCount.Text = StringConverter.ToCommaEditZeroToZero(basicInfo.GetJigyoServiceUnitCount)
            End If

            '帳票Totalデータヘッダに単位単価を設定
            basicInfo.SetJigyoUnitPrice(jigyoUnitPrice)
            If jigyoUnitPrice = 0 Then
                ied_jigyo_unitPrice.Text = ""
            Else
                ' The stored price is displayed at 0.01 scale, so 1000 shows as "10".
                ied_jigyo_unitPrice.Text = CStr(basicInfo.GetJigyoUnitPrice * 0.01)
            End If

            '帳票Totalデータヘッダに給付率を設定
            ied_jigyo_benefitRate.Text = "－"

            '事業分請求額を列ごと単価*単位数で計算後加算を行う
            basicInfo.SetJigyoRequest(jigyoRequestTotal)
            '事業分請求額合計を計算後設定
            '帳票Totalデータヘッダに事業分請求額合計を設定
            If jigyoRequestTotal = 0 Then
                ied_jigyo_request.Text = ""
            ElseIf jigyoRequestTotal > 0 Then
                ied_jigyo_request.Text = StringConverter.ToCommaEditZeroToZero(CLng(Math.Floor(basicInfo.GetJigyoRequest * 0.01)))
            Else
                ied_jigyo_request.Text = StringConverter.ToCommaEditZeroToZero(CLng(Math.Ceiling(basicInfo.GetJigyoRequest * 0.01)))
            End If

            '帳票Totalデータヘッダに公費分単位数を設定
            basicInfo.SetPublicServiceUnitCount(PublicServiceUnitCountTotal)
            If PublicServiceUnitCountTotal = 0 Then
                ied_public_serviceUnitCount.Text = ""
            Else
                ied_public_serviceUnitCount.Text = StringConverter.ToCommaEditZeroToZero(basicInfo.GetPublicServiceUnitCount)
            End If

            '帳票Totalデータヘッダに単価を設定
            ied_public_unitPrice.Text = "－"

            '上限給付率を設定
            If basicInfo.GetBenefitRate <> 0 Then
                ied_public_benefitRate.Text = StringConverter.ToCommaEditZeroToZero(basicInfo.GetBenefitRate)
            Else
                ied_public_benefitRate.Text = ""
            End If

            '公費分請求額を計算
            PublicRequestTotal = PublicServiceUnitCountTotal * jigyoUnitPrice * basicInfo.GetBenefitRate
            basicInfo.SetPublicRequest(PublicRequestTotal)
            '帳票Totalデータヘッダに公費分請求額を設定
            If PublicRequestTotal = 0 Then
                ied_public_request.Text = ""
            ElseIf PublicRequestTotal > 0 Then
                ied_public_request.Text = StringConverter.ToCommaEditZeroToZero(CLng(Math.Floor(basicInfo.GetPublicRequest * 0.0001)))
            Else
                ied_public_request.Text = StringConverter.ToCommaEditZeroToZero(CLng(Math.Ceiling(basicInfo.GetPublicRequest * 0.0001)))
            End If

        End With
        ' Resets the remembered row after loading.
        beforeInvoiceSevenActiveRow = 0
    End Sub

    Public Function GetCommitResult() As Boolean
        Return CommitResult
    End Function

    Function GetInvoiceSevenBasicInfo() As InvoiceSevenSOResult
        Return Me.basicInfo
    End Function

    ''' <summary>
    ''' In Open mode, an edit to column 3 (count) or 5 (public-expense count) is checked. The row's
    ''' cells, its consult object and the header totals are then updated by the difference from the
    ''' old values.
    ''' </summary>
    Private Sub spr_ReferenceInvoiceSevenSO_Change(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_ReferenceInvoiceSevenSO.CellValueChanged
        '処理概要：各セルの値が変更された時に生じる処理(計算式実行)
        'e.ColumnIndex：0から始まるカラム番号
        'e.RowIndex：0から始まる行数
        If Me.spr_ReferenceInvoiceSevenSO.RowCount > 0 Then
            If e.RowIndex >= 0 Then
                '変更されたセルの値を取得
                '利用者とサービスの組み合わせが特定できるもの
                If (e.ColumnIndex = 3 Or e.ColumnIndex = 5) And screenDispMode = DispMode.Open Then
                    Dim dataGridView As DataGridView = spr_ReferenceInvoiceSevenSO
                    Dim tmpTimes As Integer = 1 'デフォルト値
                    Dim tmpPubTimes As Integer = 0 'デフォルト値
                    'Consultの値を上書き
                    Dim consult As InvoiceSevenSOConsult = DirectCast(dataGridView.Rows(e.RowIndex).Cells(9).Value, InvoiceSevenSOConsult)
                    ' The consult object is absent while rows are being loaded, which keeps
                    ' loading from running this logic.
                    If Not consult Is Nothing Then

                        ' The handler detaches itself because it writes back to grid cells. Every
                        ' exit below re-attaches it, and those are the only paths out once it is
                        ' detached.
                        RemoveHandler spr_ReferenceInvoiceSevenSO.CellValueChanged, AddressOf Me.spr_ReferenceInvoiceSevenSO_Change
                        '数値以外はBuisiness層にて０＝＞Nullとする
                        Dim bfUnitage As Integer = CInt(dataGridView.Rows(e.RowIndex).Cells(4).Value) '変更前単位数
                        Dim unitCountLimit As Integer = CInt(dataGridView.Rows(e.RowIndex).Cells(10).Value) '制限回数
                        tmpTimes = CInt(dataGridView.Rows(e.RowIndex).Cells(3).Value) '変更後回数

                        ' A count of 0 is rejected silently by restoring the stored count.
                        If tmpTimes = 0 Then
                            dataGridView.Rows(e.RowIndex).Cells(3).Value = consult.GetTimes
                            AddHandler spr_ReferenceInvoiceSevenSO.CellValueChanged, AddressOf Me.spr_ReferenceInvoiceSevenSO_Change
                            Exit Sub
                        End If

                        ' A count above the column-10 limit is rejected: the cell is reselected
                        ' and restored, then WKN042 is shown. The handler is re-attached before
                        ' the modal message.
                        If tmpTimes > unitCountLimit Then
                            '回数が制限回数より大きい場合
                            spr_ReferenceInvoiceSevenSO.Rows(e.RowIndex).Cells(3).Selected = True
                            beforeInvoiceSevenActiveRow = e.RowIndex
                            dataGridView.Rows(e.RowIndex).Cells(3).Value = consult.GetTimes
                            AddHandler spr_ReferenceInvoiceSevenSO.CellValueChanged, AddressOf Me.spr_ReferenceInvoiceSevenSO_Change
                            MessageBoxViewer.ShowDialog("WKN042")
                            Exit Sub
                        End If
                        tmpPubTimes = CInt(dataGridView.Rows(e.RowIndex).Cells(5).Value)  '変更後回数
                        ' A zero public-expense count is written back as 0, for example turning an
                        ' empty cell into 0. The handler is detached, so this write does not
                        ' re-enter.
                        If tmpPubTimes = 0 Then
                            dataGridView.Rows(e.RowIndex).Cells(5).Value = tmpPubTimes
                        End If
                        '公費回数が回数より大きい場合
                        If tmpTimes < tmpPubTimes Then
                            spr_ReferenceInvoiceSevenSO.Rows(e.RowIndex).Cells(5).Selected = True
                            beforeInvoiceSevenActiveRow = e.RowIndex
                            dataGridView.Rows(e.RowIndex).Cells(5).Value = consult.GetPubTimes
                            AddHandler spr_ReferenceInvoiceSevenSO.CellValueChanged, AddressOf Me.spr_ReferenceInvoiceSevenSO_Change
                            MessageBoxViewer.ShowDialog("WKN048")
                            Exit Sub
                        End If

                        Dim unitage As Integer = consult.GetUnitage()
                        Dim unitagePrice As Integer = consult.GetUnitagePrice()
                        Dim bfTimes As Integer = consult.GetTimes()
                        Dim bfPubTimes2 As Integer = consult.GetPubTimes()
                        Dim bfServiceUnit As Integer = consult.GetServiceUnitage()
                        Dim bfPubUnit As Integer = consult.GetPubUnitage()
                        ' The business unit total has the row's old net units replaced by the new
                        ' ones. For example, unitage 100 with old 300/100 and new count 2 and
                        ' public count 1 changes the total by -200 + 100 = -100.
                        Dim afJigyoServiceUnitCount As Integer = basicInfo.GetJigyoServiceUnitCount - (bfServiceUnit - bfPubUnit) + (unitage * tmpTimes - unitage * tmpPubTimes)
                        basicInfo.SetJigyoServiceUnitCount(afJigyoServiceUnitCount)
                        If basicInfo.GetJigyoServiceUnitCount() = 0 Then
                            ied_jigyo_serviceUnitCount.Text = ""
                        Else
                            ied_jigyo_serviceUnitCount.Text = StringConverter.ToCommaEditZeroToZero(basicInfo.GetJigyoServiceUnitCount)
                        End If

                        ' 事業分請求額
                        Dim afJigyoRequest As Integer = basicInfo.GetJigyoRequest() + ((unitage * (tmpTimes - tmpPubTimes) - (unitage * bfTimes - bfPubUnit)) * unitagePrice)
                        basicInfo.SetJigyoRequest(afJigyoRequest)
                        If afJigyoRequest = 0 Then
                            ied_jigyo_request.Text = ""
                        ElseIf afJigyoRequest > 0 Then
                            ied_jigyo_request.Text = StringConverter.ToCommaEditZeroToZero(CLng(Math.Floor(basicInfo.GetJigyoRequest * 0.01)))
                        Else
                            ied_jigyo_request.Text = StringConverter.ToCommaEditZeroToZero(CLng(Math.Ceiling(basicInfo.GetJigyoRequest * 0.01)))
                        End If

                        ' Public units: the old public units are removed and new public count ×
                        ' unitage is added.
                        Dim afPublicServiceUnitCount As Integer = basicInfo.GetPublicServiceUnitCount - bfPubUnit + (tmpPubTimes * unitage)
                        basicInfo.SetPublicServiceUnitCount(afPublicServiceUnitCount)
                        If basicInfo.GetPublicServiceUnitCount() = 0 Then
                            ied_public_serviceUnitCount.Text = ""
                        Else
                            ied_public_serviceUnitCount.Text = StringConverter.ToCommaEditZeroToZero(basicInfo.GetPublicServiceUnitCount)
                        End If

                        ' 公費分請求額
                        basicInfo.SetPublicRequest(basicInfo.GetPublicServiceUnitCount * basicInfo.GetJigyoUnitPrice * basicInfo.GetBenefitRate)
                        If basicInfo.GetPublicRequest() = 0 Then
                            ied_public_request.Text = ""
                        ElseIf basicInfo.GetPublicRequest() > 0 Then
                            ied_public_request.Text = StringConverter.ToCommaEditZeroToZero(CLng(Math.Floor(basicInfo.GetPublicRequest * 0.0001)))
                        Else
                            ied_public_request.Text = StringConverter.ToCommaEditZeroToZero(CLng(Math.Ceiling(basicInfo.GetPublicRequest * 0.0001)))
                        End If

                        ' The row's service-unit and public-unit cells are recomputed from count ×
                        ' unitage.
                        Dim sumService As Integer = 0
                        sumService = tmpTimes * unitage
                        dataGridView.Rows(e.RowIndex).Cells(4).Value = StringConverter.ToCommaEditZeroToZero(sumService)

                        Dim pubUnit As Integer = 0
                        pubUnit = tmpPubTimes * unitage
                        dataGridView.Rows(e.RowIndex).Cells(6).Value = StringConverter.ToCommaEditZeroToZero(pubUnit)

                        ' The consult object is updated last, so its old values were still
                        ' available for the difference calculations above.
                        consult.SetTimes(tmpTimes)
                        consult.SetPubTimes(tmpPubTimes)
                        consult.SetServiceUnitage(sumService)
                        consult.SetPubUnitage(pubUnit)
                        dataGridView.Rows(e.RowIndex).Cells(9).Value = consult

                        AddHandler spr_ReferenceInvoiceSevenSO.CellValueChanged, AddressOf Me.spr_ReferenceInvoiceSevenSO_Change

                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds a fresh style for basicInfo's own service month and user. Loading uses it only for
    ''' the user's public-expense list.
    ''' </summary>
    Private Function GetAFStyle() As IStyleInvoiceSevenSO

        Dim yyyymm As String = Me.basicInfo.GetServiceMonth
        Dim dataBusiness As New Controller.Benefit.DataController
        Dim invoiceSevenSoBusiness As New Controller.Benefit.InvoiceSevenSOController
        Dim user As Business.Ledger.MUser.TO.User
        '利用者取得
        user = dataBusiness.GetUser(basicInfo.GetInsuredNo, basicInfo.GetInsuranceNo)

        '作成者関連情報取得
        Dim userData As InvoiceSevenSOCreationUser = getCreationUser(user, yyyymm)
        'ヘッダ情報生成
        Return invoiceSevenSoBusiness.CreateStyleInvoiceSevenSO(yyyymm, "28", userData, user)

    End Function

    ''' <summary>
    ''' Keypress処理(オートセル変更を行う場合は,親コントロールでKeypressイベントが起動するので
    ''' 各文字種入力チェックは親コントロールに対して行う必要がある)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub spr_ReferenceInvoiceSevenSO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        'e.column:0から始まるカラム番号
        Dim column As Integer = spr_ReferenceInvoiceSevenSO.CurrentCell.ColumnIndex
        Select Case column
            Case 3, 5
                If e.KeyChar Like "[0-9]" OrElse e.KeyChar = ControlChars.Back OrElse e.KeyChar = ChrW(3) Then
                    e.Handled = False
                Else
                    e.Handled = True
                End If
            Case 8
                If e.KeyChar Like "[a-zA-Z,.0-9]" OrElse e.KeyChar = ControlChars.Back OrElse e.KeyChar = ChrW(3) Then
                    e.Handled = False
                Else
                    e.Handled = True
                End If
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Keypress処理追加
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub spr_Kinkyu_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles spr_ReferenceInvoiceSevenSO.EditingControlShowing
        '入力チェック行う列のみ処理加算
        Dim column As Integer = spr_ReferenceInvoiceSevenSO.CurrentCell.ColumnIndex
        If column = 3 OrElse column = 5 OrElse column = 8 Then
            Dim edit As System.Windows.Forms.DataGridViewTextBoxEditingControl
            edit = DirectCast(e.Control, System.Windows.Forms.DataGridViewTextBoxEditingControl)

            ' The grid reuses its editing control, so the handler is removed before being added to
            ' avoid attaching it more than once.
            RemoveHandler edit.KeyPress, AddressOf spr_ReferenceInvoiceSevenSO_KeyPress
            AddHandler edit.KeyPress, AddressOf spr_ReferenceInvoiceSevenSO_KeyPress
        End If
    End Sub

    Private Sub spr_ReferenceInvoiceSevenSO_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles spr_ReferenceInvoiceSevenSO.CellDoubleClick
        ' A double-click selects the cell under the pointer, ignoring header clicks.
        If e.RowIndex <> -1 Then
            Me.spr_ReferenceInvoiceSevenSO.Rows(e.RowIndex).Cells(e.ColumnIndex).Selected = True
        End If
    End Sub

End Class
End Namespace
