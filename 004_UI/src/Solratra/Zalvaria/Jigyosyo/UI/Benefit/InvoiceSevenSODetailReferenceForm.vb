' Displays the detail lines of one insured person's seventh-style (第７様式) claim in a modal dialog,
' lets them be edited, and saves them as a newly created claim style. ShowDialog clones the passed
' result into basicInfo. It fills the header boxes and the spreadsheet from the controller's
' consult list, summing business and public unit totals as it goes. It then sets the column cell
' types and the save button according to the display mode. In Open mode, edits to the count
' columns adjust the totals held in basicInfo row by row and rewrite the consult object kept in
' column 10. The save button rebuilds a style object from those rows and the header boxes and
' saves it, and the caller reads GetCommitResult and GetInvoiceSevenBasicInfo after the dialog
' closes.
Imports Solratra.Zalvaria.Jigyosyo.Controller.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit
Imports Solratra.Zalvaria.Jigyosyo.UI.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Business.Ledger.MUser.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Master.TO

Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
''' <summary>
''' Grid layout used throughout: column 0 service code, 1 service name (spanning two columns), 3
''' unitage, 4 times, 5 service unitage, 6 public times, 7 public unitage, 8 facility insurer
''' number, 9 memo, 10 the row's InvoiceSevenSOConsult object, 11 its limit count.
''' </summary>
Public Class InvoiceSevenSODetailReferenceForm
    ' 実行結果（True：修正あり False：修正なし）
    Private CommitResult As Boolean = False

    '一覧上で選択された行インデックス
    Private beforeInvoiceSevenActiveRow As Integer = -1

    ''' <summary>
    ''' 楽介護請求（第７様式）最小項目
    ''' </summary>
    Private basicInfo As Business.Benefit.TO.InvoiceSevenSOResult

    ''' <summary>
    ''' 画面初期表示モード
    ''' </summary>
    Private screenDispMode As DispMode

    ''' <summary>
    ''' 画面初期表示モード（0：新規　1：参照）
    ''' </summary>
    Public Enum DispMode
        ''' <summary>
        ''' Open enables the save button and editing of columns 4, 6 and 9; Reference hides the save
        ''' button and makes those cells read-only.
        ''' </summary>
        Open
        Reference
    End Enum

    ''' <summary>
    ''' 第７様式(巻末）参照画面の初期表示ロードを実行するメソッドです
    ''' </summary>
    ''' <param name="owner"></param>
    ''' <param name="basic"></param>
    ''' <param name="dispMode"></param>
    ''' <returns></returns>
    Public Overloads Function ShowDialog(ByVal owner As IWin32Window, ByVal basic As Business.Benefit.TO.InvoiceSevenSOResult, ByVal dispMode As DispMode) As DialogResult
        '画面へ引き渡し（参照情報）を設定
        Me.basicInfo = New Business.Benefit.TO.InvoiceSevenSOResult()
        ' The clone replaces the instance created on the line above, so the caller's object is not
        ' changed by edits made in this dialog.
        Me.basicInfo = basic.Clone()

        '初期表示モード（0：新規　1：参照）
        Me.screenDispMode = dispMode

        '楽介護請求情報設定処理（第７様式）
        SetDataToUserAndServiceGroup()

        ' 保存ボタンを操作する用
        SetControlToCommitBtn(dispMode)

        ' Runs after the grid is filled, so the column cell types apply to every loaded row.
        SetControlToTekiyo(dispMode)

        ' Blocks until the form closes, either by the close button or after a successful save.
        Return MyBase.ShowDialog(owner)
    End Function

    ''' <summary>
    ''' 閉じるボタン押下時の動作
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        '画面を閉じる
        Me.Close()
    End Sub

    ''' <summary>
    ''' 保存ボタン押下時の動作
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btn_Commit_Click(sender As Object, e As EventArgs) Handles btn_Commit.Click
        ' Only InvalidDataException is handled here; a BusinessException rethrown by
        ' DoPreservation leaves this handler unhandled.
        Try
            Dim controller As InvoiceSevenSOController = New InvoiceSevenSOController
            'データモデル
            Dim dataModel As FarPoint.Win.Spread.Model.ISheetDataModel
            dataModel = spr_ReferenceInvoiceSevenSO_Sheet1.Models.Data
            ' If DoPreservation throws, the Close below is skipped and the dialog stays open for
            ' correction.
            Call DoPreservation(dataModel)
            '閉じる
            Me.Close()

        Catch ex As InvalidDataException

            ' Shows the message for the exception's code, for example W071 with the service code
            ' pair, and moves focus to the control the exception names, if any.
            Call MessageBoxViewer.ShowDialog(ex.GetCode(), ex.GetParams())
            If ex.GetControl() IsNot Nothing Then
                ex.GetControl().Focus()
            End If
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' 摂取一覧選択時の動作
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub spr_ReferenceInvoiceSevenSO_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr_ReferenceInvoiceSevenSO.CellClick, spr_ReferenceInvoiceSevenSO.CellClick
        '1行目をクリック
        If (e.ColumnHeader) Then
            Return
        End If

        ' The highlight must run before the field is updated, because the method uses the old
        ' value to clear the previously highlighted row.
        Call SetSelectBackColorToBeforeInvoiceSevenSOList(e.Row)
        beforeInvoiceSevenActiveRow = e.Row
    End Sub

    ''' <summary>
    ''' 備考コントロールの状態を操作する
    ''' </summary>
    ''' <param name="mode">隠す / 表示</param> 
    Private Sub SetControlToTekiyo(ByVal mode As DispMode)

        ' Builds a full style object only to read the user's public expense list; each call looks
        ' the user up again.
        Dim sotesut As IStyleInvoiceSevenSO = GetAFStyle()
        Dim userPublicExpenseList As IList = sotesut.GetUserPublicExpenseList()


        '摘要
        Dim tekiyo As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        ' Memo column 9 accepts at most 20 characters, with IME input allowed.
        tekiyo.MaxLength = 20
        tekiyo.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME

        'サービス単位数
        Dim sevUnit As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        ' The times column accepts whole numbers from 1 to 99, so a count of 0 cannot be entered
        ' through the cell.
        sevUnit.MinimumValue = 1
        sevUnit.MaximumValue = 99
        sevUnit.FixedPoint = False
        sevUnit.DecimalPlaces = 0

        '公費回数
        Dim publicTimes As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        ' When the user has no public expense entries, the public times column accepts only 0.
        If userPublicExpenseList.Count > 0 Then
            publicTimes.MinimumValue = 0
            publicTimes.MaximumValue = 99
            publicTimes.FixedPoint = False
            publicTimes.DecimalPlaces = 0
        Else
            publicTimes.MinimumValue = 0
            publicTimes.MaximumValue = 0
            publicTimes.FixedPoint = False
            publicTimes.DecimalPlaces = 0
        End If


        ' In Open mode publicTimes keeps its default ReadOnly setting while the other two are made
        ' editable; in Reference mode all three are made read-only.
        Select Case mode
            Case DispMode.Open
                tekiyo.ReadOnly = False
                sevUnit.ReadOnly = False
                spr_ReferenceInvoiceSevenSO_Sheet1.Columns(9).CellType = tekiyo
                spr_ReferenceInvoiceSevenSO_Sheet1.Columns(6).CellType = publicTimes
                spr_ReferenceInvoiceSevenSO_Sheet1.Columns(4).CellType = sevUnit

            Case DispMode.Reference
                tekiyo.ReadOnly = True
                sevUnit.ReadOnly = True
                publicTimes.ReadOnly = True
                spr_ReferenceInvoiceSevenSO_Sheet1.Columns(9).CellType = tekiyo
                spr_ReferenceInvoiceSevenSO_Sheet1.Columns(6).CellType = publicTimes
                spr_ReferenceInvoiceSevenSO_Sheet1.Columns(4).CellType = sevUnit


        End Select
    End Sub

    ''' <summary>
    ''' 保存ボタンの状態を操作する
    ''' </summary>
    ''' <param name="mode">隠す / 表示</param> 
    Private Sub SetControlToCommitBtn(ByVal mode As DispMode)
        ' Both Enabled and Visible are set, so in Reference mode the button can neither be seen
        ' nor triggered.
        Select Case mode
            Case DispMode.Open
                btn_Commit.Enabled = True
                btn_Commit.Visible = True

            Case DispMode.Reference
                btn_Commit.Enabled = False
                btn_Commit.Visible = False

        End Select
    End Sub

    ''' <summary>
    ''' 保存を行う
    ''' </summary>
    ''' <param name="dataModel">一覧データ</param> 
    Private Sub DoPreservation(ByVal dataModel As FarPoint.Win.Spread.Model.ISheetDataModel)
        '画面情報
        Dim serviceMonth As String = (CType(dataModel.GetValue(0, 10), InvoiceSevenSOConsult)).GetServiceMonth()


        Dim dataCtrl As DataController = New DataController
        Dim sevenSOController As InvoiceSevenSOController = New InvoiceSevenSOController
        'データモデル
        Dim model As FarPoint.Win.Spread.Model.ISheetDataModel
        model = dataModel


        Dim invoiceSevenSOList As IList = New ArrayList
        Dim codeParams(0) As String

        Dim basicInfoParam As Business.Invoice.TO.BasicInfo  '請求基本情報
        Dim creationUser As InvoiceSevenSOCreationUser '作成用ユーザー

        Dim publicExpenseList As IList ' 公費リスト
        Dim publicExpenseListAll As IList '公費リスト全部

        Try

            ' The user is looked up by the insured and insurance numbers held in row 0's consult
            ' object, not by basicInfo.
            Dim targetUser As User = dataCtrl.GetUser((CType(dataModel.GetValue(0, 10), InvoiceSevenSOConsult)).GetInsuredNo, (CType(dataModel.GetValue(0, 10), InvoiceSevenSOConsult)).GetInsuranceNo)
            '作成用ユーザーの情報を設定（第４様式）
            creationUser = getCreationUser(targetUser, serviceMonth)

            'スタイルを新規作成
            Dim invoiceSevenSO As IStyleInvoiceSevenSO
            ' Creates a fresh style for the service month, the way GetAFStyle does, but from row
            ' 0's identifiers.
            invoiceSevenSO = sevenSOController.CreateStyleInvoiceSevenSO(serviceMonth, "28", creationUser, targetUser)
            '基本情報を取得
            basicInfoParam = invoiceSevenSO.GetBasicInfo()

            '給付率
            basicInfoParam.SetInsureBenefitRate(0)

            'ログインユーザーの公費情報を追加
            publicExpenseListAll = invoiceSevenSO.GetUserPublicExpenseList()

            ' Keeps only the public expense entries that match the defrayer, beneficiary, law
            ' number and rate on basicInfo. When none match, all three slots are left blank.
            publicExpenseList = (From obj As Object In publicExpenseListAll
                            Where (CType(obj, UserPublicExpense).GetDefrayerNo.Equals(basicInfo.GetDefrayerNo1) _
                                   And CType(obj, UserPublicExpense).GetBeneficiaryNo.Equals(basicInfo.GetBeneficiaryNo1) _
                                   And CType(obj, UserPublicExpense).GetPublicExpense.GetLawNo.Equals(basicInfo.GetLawNo) _
                                   And CType(obj, UserPublicExpense).GetBenefitRate = basicInfo.GetBenefitRate)).ToList

            ' The basic info always receives exactly three public expense slots: either the first
            ' match followed by two blanks, or three blanks.
            If publicExpenseList.Count > 0 Then
                Dim tempUserPublicExpense As UserPublicExpense = CType(publicExpenseList(0), UserPublicExpense)
                Dim tempBasicPublicExpense As Business.Invoice.TO.BasicPublicExpense = New Business.Invoice.TO.BasicPublicExpense(tempUserPublicExpense.GetPublicExpense.GetLawNo, tempUserPublicExpense.GetDefrayerNo, tempUserPublicExpense.GetBeneficiaryNo, tempUserPublicExpense.GetBenefitRate, tempUserPublicExpense.GetOwnBurdenAmount)
                basicInfoParam.AddBasicPublicExpense(tempBasicPublicExpense)

                Dim tempBasicPublicExpense2 As Business.Invoice.TO.BasicPublicExpense
                ' Two blank slots follow the matched entry, giving slots 1 to 3.
                For i As Integer = 0 To 1
                    tempBasicPublicExpense2 = New Business.Invoice.TO.BasicPublicExpense("", "", "", 0, 0)
                    basicInfoParam.AddBasicPublicExpense(tempBasicPublicExpense2)
                Next

            Else
                'ログインユーザーの公費情報はない
                Dim tempBasicPublicExpense As Business.Invoice.TO.BasicPublicExpense
                ' With no matching public expense entries, all three slots are blank.
                For i As Integer = 0 To 2
                    tempBasicPublicExpense = New Business.Invoice.TO.BasicPublicExpense("", "", "", 0, 0)
                    basicInfoParam.AddBasicPublicExpense(tempBasicPublicExpense)
                Next

            End If

            invoiceSevenSO.SetBasicInfo(basicInfoParam)


            '詳細情報
            '一覧上「取消」ボタンぎりぎりまで必要だけど現在の行数までです
            Dim newDetailInfo As InvoiceSevenSOConsult
            ' Every grid row becomes one detail line, in grid order.
            For rowIndex As Integer = 0 To model.RowCount - 1
                'パラメータ設定
                newDetailInfo = CType(model.GetValue(rowIndex, 10), InvoiceSevenSOConsult)
                Dim enterpriseServiceInfo As EnterpriseService = New EnterpriseService()

                ' The facility insurer number is used for the lookup unless it is empty or
                ' "000000", in which case the user's insurance number is used instead.
                If Not creationUser.GetHokensyaNo.Equals("") And Not creationUser.GetHokensyaNo.Equals("000000") Then
                    enterpriseServiceInfo = dataCtrl.GetEnterpriseService(newDetailInfo.GetServiceKindCode, newDetailInfo.GetServiceItemCode, serviceMonth, creationUser.GetHokensyaNo)
                Else
                    enterpriseServiceInfo = dataCtrl.GetEnterpriseService(newDetailInfo.GetServiceKindCode, newDetailInfo.GetServiceItemCode, serviceMonth, creationUser.GetInsuranceNo)
                End If


                ' A second lookup under "000000" is tried; if that also fails, saving stops with
                ' W071 naming the code as kind-item, for example "A1-0001".
                If enterpriseServiceInfo Is Nothing Then
                    enterpriseServiceInfo = dataCtrl.GetEnterpriseService(newDetailInfo.GetServiceKindCode, newDetailInfo.GetServiceItemCode, serviceMonth, "000000")
                    If enterpriseServiceInfo Is Nothing Then
                        codeParams(0) = newDetailInfo.GetServiceKindCode & "-" & newDetailInfo.GetServiceItemCode
                        Throw New InvalidDataException("W071", codeParams)
                    End If

                End If

                'インスタンスを生成（第７様式明細情報）
                Dim detailInfoSOConsult As InvoiceSevenDetailInfoSOConsult = New InvoiceSevenDetailInfoSOConsult()
                'インスタンスへ値を設定：サービス名（短縮）
                detailInfoSOConsult.SetCareService(enterpriseServiceInfo)
                detailInfoSOConsult.SetServiceKindCode(newDetailInfo.GetServiceKindCode)
                detailInfoSOConsult.SetServiceItemCode(newDetailInfo.GetServiceItemCode)
                detailInfoSOConsult.SetUnitage(newDetailInfo.GetUnitage)
                detailInfoSOConsult.SetUnitPrice(newDetailInfo.GetUnitagePrice)
                ' The counts are narrowed to Short; the cell types limit them to 0–99, which is
                ' within range.
                detailInfoSOConsult.SetServiceCount(CShort(newDetailInfo.GetTimes))
                detailInfoSOConsult.SetPublicExpenseCount(CShort(newDetailInfo.GetPubTimes), 1)
                detailInfoSOConsult.SetServiceUnitage(newDetailInfo.GetServiceUnitage)
                detailInfoSOConsult.SetPublicExpenseServiceUnitage(newDetailInfo.GetPubUnitage, 1)
                ' An empty memo cell is saved as an empty string rather than Nothing.
                detailInfoSOConsult.SetRecapitulation(IIf(model.GetValue(rowIndex, 9) Is Nothing, String.Empty, model.GetValue(rowIndex, 9)).ToString)


                ' The address is read from each row. A blank or "000000" value is saved as
                ' "000000".
                Dim address As String = dataModel.GetValue(rowIndex, 8).ToString

                If address.Equals("") OrElse address.Equals("000000") Then
                    detailInfoSOConsult.SetUserAddress("000000")
                Else
                    detailInfoSOConsult.SetUserAddress(address)
                End If

                'インスタンスへ値を設定：備考
                newDetailInfo.SetMemo(IIf(dataModel.GetValue(rowIndex, 9) Is Nothing, String.Empty, dataModel.GetValue(rowIndex, 9)).ToString)

                'ユーザーは生命保険で、公費法番号が12(福祉）の場合、明細公費回数はサービス回数
                If targetUser.IsLifeInsurance() _
                And basicInfoParam.GetLawNo(1).Equals("12") _
                AndAlso detailInfoSOConsult.GetServiceCount <> detailInfoSOConsult.GetPublicExpenseCount(1) Then
                    ' Throwing here aborts the whole save, so no style is saved when any row
                    ' breaks the rule.
                    Throw New InvalidDataException("N049")
                End If


                'データを設定：詳細情報を追加します
                invoiceSevenSO.AddDetailInfo(detailInfoSOConsult)
            Next


            'データを設定：集計情報
            Dim syukeiList As IList = invoiceSevenSO.CreateTotalInfo
            ' syukei and shinkou below are the same element 0, so the values set on shinkou are
            ' the ones that remain.
            Dim syukei As Business.Invoice.TO.TotalInfo = CType(syukeiList(0), Business.Invoice.TO.TotalInfo)

            ' The combined count is the business units box plus the public units box, each treated
            ' as 0 when empty; for example 500 + 200 gives 700.
            Dim serviceCount As Long
            If Not ied_jigyo_serviceUnitCount.Text.Equals(String.Empty) Then
                serviceCount = CInt(ied_jigyo_serviceUnitCount.Text)
            Else
                serviceCount = 0
            End If
            If Not ied_public_serviceUnitCount.Text.Equals(String.Empty) Then
                serviceCount = serviceCount + CInt(ied_public_serviceUnitCount.Text)
            End If
            ' Both values are set from the combined count here; the unit-limit value is reset to 0
            ' on the same object a few lines later.
            syukei.SetUnitsLimitAmountManagement(serviceCount)
            syukei.SetTotalUnitage(serviceCount)
            Dim sinkoList As IList = syukeiList
            ' The TotalInfo list is indexed at 0 on an earlier line, so this check never sees an
            ' empty list.
            If sinkoList.Count > 0 Then
                Dim shinkou As Business.Invoice.TO.TotalInfo = CType(sinkoList(0), Business.Invoice.TO.TotalInfo)
                shinkou.SetUnitsLimitAmountManagement(0)
                shinkou.SetUnitsLimitAmountManagementOff(0)
                shinkou.SetTotalUnitage(serviceCount)
                ' tme divides by 100 to turn unit price times units into an amount; for example,
                ' 700 units × 1000 × 0.01 = 7,000.
                Dim tme As Double = 1 / 100
                ' Stores the full insurance amount first; the public share is subtracted after
                ' SetSyukeiToZero has run.
                shinkou.SetInsuranceAmountClaimed(mathFloor(serviceCount * shinkou.GetUnitPrice * tme))

                ' The public unit price slot 1 receives the public units box value.
                shinkou.SetPublicExpenseUnitPrice(emptyToZero(ied_public_serviceUnitCount.Text), 1)
                ' For example, 200 public units × 1000 × 0.01 gives 2,000.
                shinkou.SetPublicExpenseTotalAmount(mathFloor(emptyToZero(ied_public_serviceUnitCount.Text) * shinkou.GetUnitPrice * tme), 1)
                shinkou.SetPublicExpenseAmountClaimed(emptyToZero(ied_public_request.Text), 1)
                ' Because the insured rate was set to 0 above, a typed rate of 90 is stored as 90.
                shinkou.SetPublicExpenseLimitBenefitRate(emptyToZero(ied_public_benefitRate.Text) - basicInfoParam.GetInsureBenefitRate, 1)
                ' Uses the own-burden amount of public slot 1, which is 0 when that slot is blank.
                shinkou.SetPublicExpenseUserWeightedAmount(CType(basicInfoParam.GetOwnBurdenAmount(1), Long), 1)
                InvoiceSevenSOController.SetSyukeiToZero(shinkou)
                ' Continuing the example: 7,000 − 2,000 leaves 5,000 as the insurance amount
                ' claimed.
                shinkou.SetInsuranceAmountClaimed(shinkou.GetInsuranceAmountClaimed - shinkou.GetPublicExpenseTotalAmount(1))
                ' Passes element 0 together with the whole list.
                invoiceSevenSO.UpdateNewSOTotal(CType(sinkoList(0), Business.Invoice.TO.TotalInfo), sinkoList)
            End If

            '帳票スタイル保存
            invoiceSevenSO.SaveStyle()

            ' Reached only after SaveStyle returns without throwing.
            CommitResult = True

            ' The caller sees the combined business plus public unit count as the unitage of the
            ' returned result.
            Me.basicInfo.SetUnitage(serviceCount.ToString())

        Catch ex As Business.BusinessException
            ' Rethrown unchanged; btn_Commit_Click does not catch this type.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' 作成用ユーザー取得処理
    ''' </summary>
    ''' <param name="targetUser">利用者情報（第４様式）</param>
    ''' <param name="serviceDate">サービス提供年月</param>
    Private Function getCreationUser(ByVal targetUser As User, ByVal serviceDate As String) As InvoiceSevenSOCreationUser
        'インスタンスを生成：作成用ユーザー
        Dim creationUser As InvoiceSevenSOCreationUser = New InvoiceSevenSOCreationUser(targetUser)
        '利用者住所時点を取得
        Dim jusyochi As UserJusyochi = targetUser.GetUserJusyochiInfo(serviceDate)

        '利用者の所在保険者番号を判定、所在保険者と保険者は同じとき、所在保険者は000000と見なす
        If jusyochi Is Nothing OrElse (IIf(targetUser.GetInsuranceNo.Length = 8, targetUser.GetInsuranceNo.Substring(2), targetUser.GetInsuranceNo)).Equals(jusyochi.GetSSHokensyaCD) Then
            ' No address record, or a facility insurer equal to the user's own insurer, is
            ' recorded as "000000". For an 8-character insurance number such as "12345678", the
            ' comparison uses "345678".
            creationUser.SetHokensyaNo("000000")
        Else
            creationUser.SetHokensyaNo(jusyochi.GetSSHokensyaCD)
        End If

        ' Reads basicInfo, so ShowDialog must have set it before any caller reaches this method.
        creationUser.SetCareStateCode(Me.basicInfo.GetUserInsuranceStartYmd, Me.basicInfo.GetUserInsuranceEndYmd, Me.basicInfo.GetCareStateCode)

        ' The caller uses the insurer number chosen here: DoPreservation picks the service lookup
        ' key from it.
        Return creationUser
    End Function

    ''' <summary>
    ''' 端数処理を行う
    ''' </summary> 
    ''' <param name="value">端数対象</param>
    ''' <returns>端数処理されたデータ</returns>
    Private Function mathFloor(ByVal value As Double) As Long
        ' Rounds toward zero: 12.7 becomes 12 and −12.7 becomes −12.
        If (value > 0) Then
            Return Math.Floor(value)
        Else
            Return Math.Ceiling(value)
        End If
    End Function

    ''' <summary>
    ''' EmptyをZeroに変換する
    ''' </summary> 
    ''' <param name="value">変換対象</param>
    ''' <returns>変換されたデータ</returns>
    Private Function emptyToZero(ByVal value As String) As Integer
        ' Only the exact empty string maps to 0; any other text goes through Visual Basic's
        ' implicit String-to-Integer conversion, which throws on non-numeric text.
        If String.Empty.Equals(value) Then
            Return 0
        End If
        Return value
    End Function

    '*********************************************************************************
    '関数    :SetDataToUserAndServiceGroup
    '処理概要:楽介護請求情報を設定するメソッドです
    '引数    :
    '戻り値  :
    '機能説明:
    '備考    :
    '*********************************************************************************
    Private Sub SetDataToUserAndServiceGroup()
        'インスタンスを生成（第７様式コントローラー）
        Dim sevenSOController As InvoiceSevenSOController = New InvoiceSevenSOController
        'インスタンスを生成（データコントローラー）
        Dim dataCtrl As DataController = New DataController
        '一覧（第７様式）を取得
        Dim consultList As IList = sevenSOController.GetInvoiceSevenSOConsult(Me.basicInfo)

        ' Rows are appended to this model, so the grid is expected to start empty.
        Dim dataModel As FarPoint.Win.Spread.Model.ISheetDataModel = spr_ReferenceInvoiceSevenSO_Sheet1.Models.Data
        Dim newConsult As InvoiceSevenSOConsult = Nothing
        Dim rowIndex As Integer = 0

        'ユーザーコントロール
        '被保険者番号
        ied_HihokensyaNo.Text = Me.basicInfo.GetInsuredNo
        '被保険者名
        ied_HihokensyaName.Text = Me.basicInfo.GetName
        '保険者番号
        ied_HokensyaNo.Text = (Me.basicInfo.GetInsuranceNo).Substring(2)


        ' The style is built whether or not its public expense list is needed below.
        Dim sotesut As IStyleInvoiceSevenSO = GetAFStyle()
        ' When the result has no defrayer, the user's first public expense entry is copied into
        ' basicInfo. DoPreservation later filters on these same four values, so that entry is the
        ' one it matches.
        If String.Empty.Equals(Me.basicInfo.GetDefrayerNo1()) Then
            Dim userPublicExpenseList As IList = sotesut.GetUserPublicExpenseList()
            If userPublicExpenseList.Count > 0 Then
                Dim tempUserPublicExpense As UserPublicExpense = CType(userPublicExpenseList(0), UserPublicExpense)

                '公費負担者番号
                ied_FutansyaNo.Text = tempUserPublicExpense.GetDefrayerNo
                ' Stored in basicInfo as well as shown, so the save filter sees it.
                Me.basicInfo.SetDefrayerNo1(tempUserPublicExpense.GetDefrayerNo)
                '公費受給者番号
                ied_JukyushaNo.Text = tempUserPublicExpense.GetBeneficiaryNo
                Me.basicInfo.SetBeneficiaryNo1(tempUserPublicExpense.GetBeneficiaryNo)
                '給付率
                Me.basicInfo.SetBenefitRate(tempUserPublicExpense.GetBenefitRate)
                '法制番号
                Me.basicInfo.SetLawNo(tempUserPublicExpense.GetPublicExpense.GetLawNo)

            End If
        Else
            '公費負担者番号
            ied_FutansyaNo.Text = Me.basicInfo.GetDefrayerNo1
            '公費受給者番号
            ied_JukyushaNo.Text = Me.basicInfo.GetBeneficiaryNo1
        End If

        '介護度
        ied_Yokaigodo.Text = Me.basicInfo.GetCareStateName
        '認定有効期間FROM
        ied_NinteiYukoKikanFrom.Text = Util.DateUtil.ToJapaneseDate(Me.basicInfo.GetUserInsuranceStartYmd)
        '認定有効期間TO
        ied_NinteiYukoKikanTo.Text = Util.DateUtil.ToJapaneseDate(Me.basicInfo.GetUserInsuranceEndYmd)

        'サービスコントロール用
        Dim publicServiceUnitCount As Integer = 0
        ' Per-row business units: service unitage minus public unitage.
        Dim unitSyukei As Integer = 0   '単位数計算用（事業分の単位数合計の計算処理用です）
        Dim request As Integer = 0    '事業費請求額
        ' Running total of public units across all rows.
        Dim syukei As Integer = 0   '集計用
        Dim publicServiceCount As Integer = 0   '単位数計算用（公費分の単位数合計の計算処理用です）
        Dim kenpubunrequest As Integer = 0    '事業費請求額（公費分）
        ' Overwritten on every row, so after the loop it holds the last row's unit price.
        Dim unitPriceSyukei As Integer = 0

        '事業分単位数・請求額を計算する用単位数単価がキーとする、また事業分の単位数
        Dim unitCountSyukeiHash As Hashtable = New Hashtable
        ' Business units per row: unitage × times − public unitage, accumulated per unit price in
        ' the hashtable.
        Dim unitCountSyukei As Integer = 0   '単位数計算用（事業分の単位数合計の計算処理用です）


        ' One grid row is added per consult entry, in list order.
        For rowIndex = 0 To consultList.Count - 1
            newConsult = CType(consultList(rowIndex), InvoiceSevenSOConsult)

            '請求一覧
            '各列の値を設定(SpreadsheetのsetValue(行インデックス、列インデックス、格納する値)の書式)
            'サービスコード
            dataModel.RowCount = dataModel.RowCount + 1
            ' The row index is always the last row, just added above.
            dataModel.SetValue((dataModel.RowCount - 1), 0, newConsult.GetServiceCode)

            'サービス名
            Try
                Dim enterpriseServiceInfo As EnterpriseService = New EnterpriseService
                ' Here "000000" selects the user's insurance number, otherwise the facility
                ' insurer number; if that finds nothing, the lookup is retried under "000000".
                If newConsult.GetHokensyaNo.Equals("000000") Then
                    enterpriseServiceInfo = dataCtrl.GetEnterpriseService(newConsult.GetServiceKindCode, newConsult.GetServiceItemCode, newConsult.GetServiceMonth, newConsult.GetInsuranceNo)
                Else
                    enterpriseServiceInfo = dataCtrl.GetEnterpriseService(newConsult.GetServiceKindCode, newConsult.GetServiceItemCode, newConsult.GetServiceMonth, newConsult.GetHokensyaNo)
                End If

                ' This lookup can still return Nothing; GetLimitCount then throws and the Catch
                ' below handles it.
                If enterpriseServiceInfo Is Nothing Then

                    enterpriseServiceInfo = dataCtrl.GetEnterpriseService(newConsult.GetServiceKindCode, newConsult.GetServiceItemCode, newConsult.GetServiceMonth, "000000")

                End If

                ' The limit count later goes into column 11, where the Change handler compares
                ' edited times against it.
                newConsult.SetLimitCount(enterpriseServiceInfo.GetLimitCount())

                dataModel.SetValue((dataModel.RowCount - 1), 1, enterpriseServiceInfo.GetServiceName)
                spr_ReferenceInvoiceSevenSO_Sheet1.Cells(dataModel.RowCount - 1, 1).ColumnSpan = 2
            Catch ex As Exception
                ' A failed lookup leaves a blank service name and a limit of 0, so the Change
                ' handler will reject any positive times entered on that row.
                newConsult.SetLimitCount(0)
                dataModel.SetValue((dataModel.RowCount - 1), 1, String.Empty)
                spr_ReferenceInvoiceSevenSO_Sheet1.Cells(dataModel.RowCount - 1, 1).ColumnSpan = 2
            End Try


            '単位数
            dataModel.SetValue((dataModel.RowCount - 1), 3, Util.StringConverter.ToCommaEditZeroToZero(newConsult.GetUnitage))

            '回数
            dataModel.SetValue((dataModel.RowCount - 1), 4, newConsult.GetTimes)

            'ｻｰﾋﾞｽ単位数
            dataModel.SetValue((dataModel.RowCount - 1), 5, Util.StringConverter.ToCommaEditZeroToZero(newConsult.GetServiceUnitage))
            '公費分回数
            dataModel.SetValue((dataModel.RowCount - 1), 6, newConsult.GetPubTimes)
            '公費対象単位数
            dataModel.SetValue((dataModel.RowCount - 1), 7, newConsult.GetPubUnitage)
            '施設所在保険者番号
            If newConsult.GetHokensyaNo().Equals("000000") Then
                ' "000000" is shown as a blank cell; DoPreservation converts a blank cell back to
                ' "000000" when saving.
                dataModel.SetValue((dataModel.RowCount - 1), 8, "")
            Else
                dataModel.SetValue((dataModel.RowCount - 1), 8, newConsult.GetHokensyaNo)
            End If

            dataModel.SetValue((dataModel.RowCount - 1), 9, newConsult.GetMemo)

            'インスタンス内容
            dataModel.SetValue((dataModel.RowCount - 1), 10, newConsult)
            'インスタンス（限度単位数が多いある）
            dataModel.SetValue((dataModel.RowCount - 1), 11, newConsult.GetLimitCount())

            '事業分単位数合計
            unitSyukei = newConsult.GetServiceUnitage - newConsult.GetPubUnitage
            publicServiceUnitCount = publicServiceUnitCount + unitSyukei

            '公費分単位数
            publicServiceCount = newConsult.GetPubUnitage
            ' Only the public unitage is added; the business share was counted above.
            syukei = syukei + publicServiceCount

            '単位数単価
            unitPriceSyukei = newConsult.GetUnitagePrice

            ' Keys are unit prices, so rows that share a price are summed into one entry.
            If Not unitCountSyukeiHash.ContainsKey(newConsult.GetUnitagePrice) Then
                '事業分の単位数を計算する
                unitCountSyukei = newConsult.GetUnitage * newConsult.GetTimes - newConsult.GetPubUnitage

                unitCountSyukeiHash.Add(newConsult.GetUnitagePrice, unitCountSyukei)
            Else
                Dim tempUnitage As Integer
                tempUnitage = unitCountSyukeiHash.Item(newConsult.GetUnitagePrice)
                ' For example, an existing 200 plus a row with unitage 100, times 3 and public
                ' unitage 100 gives 400.
                unitCountSyukei = tempUnitage + (newConsult.GetUnitage * newConsult.GetTimes - newConsult.GetPubUnitage)

                ' UnitagePriceがキーとしているの編集単位数
                unitCountSyukeiHash.Remove(newConsult.GetUnitagePrice)
                ' Remove followed by Add replaces the value stored for that key.
                unitCountSyukeiHash.Add(newConsult.GetUnitagePrice, unitCountSyukei)

            End If

        Next


        Dim unitCountObject As Object
        Dim unitCount As DictionaryEntry

        '単位数単価それぞれの単位数を取得する
        Dim enumerator As IDictionaryEnumerator = unitCountSyukeiHash.GetEnumerator

        ' Sums units × price over each distinct unit price; for example, 400 units at 1000 gives a
        ' request of 400,000.
        While enumerator.MoveNext
            unitCountObject = enumerator.Current
            unitCount = CType(unitCountObject, DictionaryEntry)
            Dim unitagePrice1 As Integer = CInt(unitCount.Key)
            Dim unitage1 As Integer = CInt(unitCountSyukeiHash.Item(unitagePrice1))

            request = unitage1 * unitagePrice1 + request
        End While


        '事業費請求情報設定処理（第７様式）
        'ｻｰﾋﾞｽ単位数合計(事業分)
        Me.basicInfo.SetJigyoServiceUnitCount(publicServiceUnitCount)
        'ｻｰﾋﾞｽ単位数合計(事業分)
        If publicServiceUnitCount = 0 Then
            ' A zero total is shown as a blank box, and DoPreservation reads a blank box as 0.
            ied_jigyo_serviceUnitCount.Text = ""
        Else
            ied_jigyo_serviceUnitCount.Text = Util.StringConverter.ToCommaEditZeroToZero(Me.basicInfo.GetJigyoServiceUnitCount)
        End If

        '単位数単価(事業分)
        Me.basicInfo.SetJigyoUnitPrice(unitPriceSyukei)
        If unitPriceSyukei = 0 Then
            ied_jigyo_unitPrice.Text = ""
        Else
            ' Shown divided by 100; for example, 1000 is shown as 10.
            ied_jigyo_unitPrice.Text = Me.basicInfo.GetJigyoUnitPrice * (1 / 100)
        End If

        ' No business benefit rate is shown.
        ied_jigyo_benefitRate.Text = "－"


        '事業費請求額(事業分)
        Me.basicInfo.SetJigyoRequest(request)
        If request = 0 Then
            ied_jigyo_request.Text = ""
        ElseIf request > 0 Then
            ' The stored request is divided by 100 and rounded toward zero for display; for
            ' example, 400,000 is shown as 4,000.
            ied_jigyo_request.Text = Util.StringConverter.ToCommaEditZeroToZero(Math.Floor(Me.basicInfo.GetJigyoRequest * (1 / 100)))
        Else
            ied_jigyo_request.Text = Util.StringConverter.ToCommaEditZeroToZero(Math.Ceiling(Me.basicInfo.GetJigyoRequest * (1 / 100)))
        End If

        '公費分単位数
        'サービス単位数合計（公費分）
        Me.basicInfo.SetPublicServiceUnitCount(syukei)
        '単位数（公費分）
        If syukei = 0 Then
            ied_public_serviceUnitCount.Text = ""
        Else
            ied_public_serviceUnitCount.Text = Util.StringConverter.ToCommaEditZeroToZero(Me.basicInfo.GetPublicServiceUnitCount)
        End If
        '単位数単価（公費分）
        ied_public_unitPrice.Text = "－"
        '給付率（公費分）
        If Me.basicInfo.GetBenefitRate() <> 0 Then
            ' A rate of 0 is shown as a blank box, which DoPreservation reads as 0.
            ied_public_benefitRate.Text = Util.StringConverter.ToCommaEditZeroToZero(Me.basicInfo.GetBenefitRate)
        Else
            ied_public_benefitRate.Text = ""
        End If
        ' 事業費請求額（公費分）  
        '10円単位で計算するため100で割る
        kenpubunrequest = (syukei * unitPriceSyukei) * Me.basicInfo.GetBenefitRate
        Me.basicInfo.SetPublicRequest(kenpubunrequest)
        '事業費請求額（公費分）
        If kenpubunrequest = 0 Then
            ied_public_request.Text = ""
        ElseIf kenpubunrequest > 0 Then
            ' Shown divided by 10,000 and rounded toward zero, so 27,000,000 is shown as 2,700.
            ied_public_request.Text = Util.StringConverter.ToCommaEditZeroToZero(Math.Floor(Me.basicInfo.GetPublicRequest * (1 / 10000)))
        Else
            ied_public_request.Text = Util.StringConverter.ToCommaEditZeroToZero(Math.Ceiling(Me.basicInfo.GetPublicRequest * (1 / 10000)))
        End If

        'サービス一覧の第一列にフォーカスを設定
        Call SetSelectBackColorToBeforeInvoiceSevenSOList(0)
        beforeInvoiceSevenActiveRow = 0
    End Sub

    ''' <summary>
    ''' 実行結果（True：修正あり False：修正なし）を返すメソッドです
    ''' </summary>
    Public Function GetCommitResult() As Boolean
        ' False unless a save has completed during this dialog.
        Return CommitResult
    End Function

    ''' <summary>
    ''' 第7様式の情報を返します
    ''' </summary>
    Public Function GetInvoiceSevenBasicInfo() As Business.Benefit.TO.InvoiceSevenSOResult
        ' Returns the dialog's working copy, including totals changed by edits and the unitage set
        ' on save.
        Return basicInfo
    End Function

    ''' <summary>
    ''' 指定行とは別、２行反転し表示
    ''' </summary>
    ''' <param name="row">反転の行</param> 
    Private Sub SetSelectBackColorToBeforeInvoiceSevenSOList(ByVal row As Integer)


        ' The highlight covers every column, from sc to ec.
        Dim sc As Integer = 0
        Dim ec As Integer = spr_ReferenceInvoiceSevenSO_Sheet1.ColumnCount - 1

        '行数が存在しないの場合、処理しない
        If spr_ReferenceInvoiceSevenSO_Sheet1.RowCount <= 0 Then
            Return
        End If

        ' Color of the highlighted row.
        Dim selectColor As Color = Color.FromArgb(CType(255, Byte), CType(199, Byte), CType(60, Byte))

        '選択行を反転処理する
        spr_ReferenceInvoiceSevenSO_Sheet1.Cells(row, sc, row, ec).BackColor = selectColor

        '同行をクリックした場合、背景色処理しない
        If beforeInvoiceSevenActiveRow = row Then
            ' Re-clicking the highlighted row keeps it highlighted and clears nothing.
            Return
        End If

        '選択した行数が行数より大きいの場合、クリア処理は行われない
        If beforeInvoiceSevenActiveRow > spr_ReferenceInvoiceSevenSO_Sheet1.RowCount - 1 Then
            ' A previous index beyond the current row count is not cleared, which avoids
            ' addressing a row that is not there.
            Return
        End If

        ' Nothing is Color.Empty for this structure, so the previous row's background is reset
        ' rather than painted.
        Dim clearColor As Color = Nothing

        ' 選択行を反転処理
        If beforeInvoiceSevenActiveRow >= 0 Then
            ' Callers then store the new row in beforeInvoiceSevenActiveRow, so exactly one row is
            ' left highlighted.
            spr_ReferenceInvoiceSevenSO_Sheet1.Cells(beforeInvoiceSevenActiveRow, sc, beforeInvoiceSevenActiveRow, ec).BackColor = clearColor
        End If


    End Sub

    ''' <summary>
    ''' Blocks the pop-up sub-editor on every number cell, including the times and public times
    ''' columns; those values are still entered by typing.
    ''' </summary>
    Private Sub spr_ReferenceInvoiceSevenSO_SubEditorOpening(sender As Object, e As FarPoint.Win.Spread.SubEditorOpeningEventArgs) Handles spr_ReferenceInvoiceSevenSO.SubEditorOpening
        Try
            Dim cell As FarPoint.Win.Spread.CellType.ICellType
            cell = spr_ReferenceInvoiceSevenSO_Sheet1.GetCellType(e.Row, e.Column)

            ' Only number cells are affected; the memo text cell opens its sub-editor normally.
            If TypeOf cell Is FarPoint.Win.Spread.CellType.NumberCellType Then
                e.Cancel = True
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Recomputes the totals incrementally when times (column 4) or public times (column 6) change,
    ''' and only in Open mode.
    ''' </summary>
    Private Sub spr_ReferenceInvoiceSevenSO_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr_ReferenceInvoiceSevenSO.Change
        If (e.Column = 4 Or e.Column = 6) And screenDispMode = DispMode.Open Then
            '入力された値に基づいて、単位数合計を計算する
            'データモデル
            Dim dataModel As FarPoint.Win.Spread.Model.ISheetDataModel
            dataModel = spr_ReferenceInvoiceSevenSO_Sheet1.Models.Data
            Dim publicServiceUnitCount As Integer = 0
            Dim publicRequest As Integer

            Dim serviceCount As Integer = 1
            Dim publicServiceCount As Integer = 0

            ' The consult object still holds the row's values from before this edit; it is updated
            ' only at the end of the handler.
            Dim rowConsult As InvoiceSevenSOConsult = CType(dataModel.GetValue(e.Row, 10), InvoiceSevenSOConsult)
            Dim serviceUnit As Integer = dataModel.GetValue(e.Row, 5)
            ' This is the limit count stored in column 11 during the load.
            Dim beforePublicUnitage As Integer = dataModel.GetValue(e.Row, 11)

            ' An empty cell converts to 0 here, which is handled on the next check.
            serviceCount = dataModel.GetValue(e.Row, 4)

            ' A times value of 0 is replaced by the previous times, and the totals are not
            ' changed.
            If serviceCount = 0 Then
                dataModel.SetValue(e.Row, 4, rowConsult.GetTimes)
                Exit Sub
            End If
            ' For example, with a limit of 4, entering 5 restores the previous times and shows
            ' N042 with that cell active.
            If serviceCount > beforePublicUnitage Then
                dataModel.SetValue(e.Row, 4, rowConsult.GetTimes)

                SetSelectBackColorToBeforeInvoiceSevenSOList(e.Row)
                'アクティブに設定
                Me.spr_ReferenceInvoiceSevenSO_Sheet1.SetActiveCell(e.Row, 4)
                beforeInvoiceSevenActiveRow = e.Row

                Call MessageBoxViewer.ShowDialog("N042")
                Exit Sub
            End If

            ' As with times, an empty public times cell reads as 0.
            publicServiceCount = dataModel.GetValue(e.Row, 6)
            If publicServiceCount = 0 Then
                ' Writes 0 back, so an emptied cell shows 0.
                dataModel.SetValue(e.Row, 6, publicServiceCount)
            End If
            ' Public times may not exceed times; for example, times 2 with public 3 is reverted
            ' and N048 is shown.
            If serviceCount < publicServiceCount Then
                dataModel.SetValue(e.Row, 6, rowConsult.GetPubTimes)
                SetSelectBackColorToBeforeInvoiceSevenSOList(e.Row)

                'アクティブに設定
                Me.spr_ReferenceInvoiceSevenSO_Sheet1.SetActiveCell(e.Row, 6)
                beforeInvoiceSevenActiveRow = e.Row
                Call MessageBoxViewer.ShowDialog("N048")
                Exit Sub
            End If

            Dim unitage As Integer = rowConsult.GetUnitage
            Dim unitagePrice As Integer = rowConsult.GetUnitagePrice

            Dim serviceCountBefore As Integer = rowConsult.GetTimes
            Dim publicExpenseCountBefore As Integer = rowConsult.GetPubTimes

            Dim serviceUnitCountBefore As Integer = rowConsult.GetServiceUnitage
            Dim publicExpenseCountServiceUnitBefore As Integer = rowConsult.GetPubUnitage

            '事業分の単位数
            publicServiceUnitCount = Me.basicInfo.GetJigyoServiceUnitCount - (serviceUnitCountBefore - publicExpenseCountServiceUnitBefore) + (unitage * serviceCount - unitage * publicServiceCount)

            Me.basicInfo.SetJigyoServiceUnitCount(publicServiceUnitCount)
            'ｻｰﾋﾞｽ単位数合計(事業分)
            If Me.basicInfo.GetJigyoServiceUnitCount = 0 Then
                ied_jigyo_serviceUnitCount.Text = ""
            Else
                ied_jigyo_serviceUnitCount.Text = Util.StringConverter.ToCommaEditZeroToZero(Me.basicInfo.GetJigyoServiceUnitCount)
            End If

            '事業費請求額(事業分)


            publicRequest = Me.basicInfo.GetJigyoRequest + ((unitage * (serviceCount - publicServiceCount)) - (unitage * serviceCountBefore - publicExpenseCountServiceUnitBefore)) * unitagePrice
            ' The amount is units times this row's own unit price, and it is shown divided by 100.
            ' For example, 200 units × 1000 = 200,000 stored, shown as 2,000.
            Me.basicInfo.SetJigyoRequest(publicRequest)
            If publicRequest = 0 Then
                ied_jigyo_request.Text = ""
            ElseIf publicRequest > 0 Then
                ied_jigyo_request.Text = Util.StringConverter.ToCommaEditZeroToZero(Math.Floor(Me.basicInfo.GetJigyoRequest * (1 / 100)))
            Else
                ied_jigyo_request.Text = Util.StringConverter.ToCommaEditZeroToZero(Math.Ceiling(Me.basicInfo.GetJigyoRequest * (1 / 100)))
            End If

            '公費分
            'サービス単位数合計（公費分）
            Me.basicInfo.SetPublicServiceUnitCount(Me.basicInfo.GetPublicServiceUnitCount - publicExpenseCountServiceUnitBefore + (publicServiceCount * unitage))
            If Me.basicInfo.GetPublicServiceUnitCount = 0 Then
                ied_public_serviceUnitCount.Text = ""
            Else
                ied_public_serviceUnitCount.Text = Util.StringConverter.ToCommaEditZeroToZero(Me.basicInfo.GetPublicServiceUnitCount)
            End If
            '単位数（公費分）
            '事業費請求額（公費分）
            '10円単位で計算するため100で割る

            Me.basicInfo.SetPublicRequest(Me.basicInfo.GetPublicServiceUnitCount * Me.basicInfo.GetJigyoUnitPrice * Me.basicInfo.GetBenefitRate)
            If Me.basicInfo.GetPublicRequest = 0 Then
                ied_public_request.Text = ""
            ElseIf Me.basicInfo.GetPublicRequest > 0 Then
                ied_public_request.Text = Util.StringConverter.ToCommaEditZeroToZero(Math.Floor(Me.basicInfo.GetPublicRequest * (1 / 10000)))
            Else
                ied_public_request.Text = Util.StringConverter.ToCommaEditZeroToZero(Math.Ceiling(Me.basicInfo.GetPublicRequest * (1 / 10000)))
            End If

            Dim countServiceUnit As Integer = 0
            countServiceUnit = serviceCount * unitage
            ' Column 5 is rewritten as times × unitage, for example 4 × 100 = 400.
            dataModel.SetValue(e.Row, 5, Util.StringConverter.ToCommaEditZeroToZero(countServiceUnit))

            Dim publicCountServiceUnit As Integer = 0
            publicCountServiceUnit = publicServiceCount * unitage
            dataModel.SetValue(e.Row, 7, Util.StringConverter.ToCommaEditZeroToZero(publicCountServiceUnit))

            '一覧データセット
            rowConsult.SetTimes(serviceCount)
            rowConsult.SetPubTimes(publicServiceCount)
            rowConsult.SetServiceUnitage(countServiceUnit)
            rowConsult.SetPubUnitage(publicCountServiceUnit)
            ' The same object is stored back in column 10.
            dataModel.SetValue(e.Row, 10, rowConsult)

        End If

    End Sub

    Private Sub spr_ReferenceInvoiceSevenSO_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr_ReferenceInvoiceSevenSO.CellDoubleClick
        ' In Open mode, editing starts only in columns 4, 6 and 9; in Reference mode every
        ' double-click is cancelled.
        If Not e.Column = 4 And Not e.Column = 6 And Not e.Column = 9 Or screenDispMode = DispMode.Reference Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Builds a fresh style for the dialog's service month from basicInfo's insured and insurance
    ''' numbers; each call repeats the user lookup and creates a new creation user.
    ''' </summary>
    Private Function GetAFStyle() As IStyleInvoiceSevenSO

        Dim serviceDate As String = Me.basicInfo.GetServiceMonth()
        'インスタンスを生成（データコントローラー、請求コントローラー）
        Dim dataCtrl As DataController = New DataController
        Dim sevenSOController As InvoiceSevenSOController = New InvoiceSevenSOController

        ' basicInfo must already be set, which ShowDialog does before either caller runs.
        Dim targetUser As User = dataCtrl.GetUser(Me.basicInfo.GetInsuredNo, Me.basicInfo.GetInsuranceNo)
        '作成用ユーザーの情報を設定（第７様式）
        Dim creationUser As InvoiceSevenSOCreationUser = getCreationUser(targetUser, serviceDate)

        'スタイルを新規作成
        Dim invoiceSevenSO As IStyleInvoiceSevenSO
        ' Returned without being saved; the callers only read its public expense list.
        invoiceSevenSO = sevenSOController.CreateStyleInvoiceSevenSO(serviceDate, "28", creationUser, targetUser)

        Return invoiceSevenSO
    End Function

End Class
End Namespace
