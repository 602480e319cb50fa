' Drives a service-month claim screen on a Windows Forms user control. It fills the search combo
' boxes, the list of candidate users before creation and the list of created records after
' creation, and it runs the screen's button actions. DoSetServiceMonth builds offerService from
' the month typed into idt_ServiceMonth. The value offerService.GetOffer() returns then decides
' which lists feed the combos, which controller query fills the before list, which of its columns
' are written, and whether the after list is drawn one row per record or one row per insured
' person. DoCreation fills the after list from the month's untransmitted claim file, DoOpen fills
' it from a record chosen in a history dialog, and DoPrint prints the record stored in the after
' list's active row. The editting and resultInvoiceSeven fields are set here and shared with the
' rest of the class, while the SetControlTo... calls move each screen group between its none, pre
' and post states.
Imports System.Text
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.ControlMaster.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Master.TO
Imports Solratra.Zalvaria.Jigyosyo.Business.Sender.TO
Imports Solratra.Zalvaria.Jigyosyo.Controller.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Util
Imports Solratra.Zalvaria.Jigyosyo.Util.Info

Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit

    Partial Public Class InvoiceSevenUserListControl
        Inherits System.Windows.Forms.UserControl
        Implements IMenuClosingHandler

#Region "内部処理"

        ''' <summary>
        ''' 検索条件領域にデータセットする
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub SetDataToUserSearchGroup()
            ' One DataController supplies every code/name list below, and each combo is cleared
            ' and refilled on each call, so entering a new month rebuilds all of them from
            ' scratch.
            Dim dataCtrl As New DataController()
            Dim myvalue As Integer

            'コントロールをクリア
            Dim serviceMonth As String = DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.Text)
            Dim managementStandards As IList
            Dim subtractions As IList
            Dim firstTimes As IList
            Dim additions As IList
            Dim nyuuinkasan As IList
            Dim taiinkasan As IList
            Dim nintikasan As IList
            Dim koreikasan As IList
            Dim shyokiboukasan As IList
            Dim itiitiKasans As IList
            Dim zaitakuKasans As IList
            Dim fukugoKasans As IList
            Me.icmb_ManagementStandard.Items.Clear()
            managementStandards = Nothing

            ' For the InvoiceSeven, eLearningNyuuinKasan and Care7tuki offers, the
            ' management-standard combo shows the subtraction list, the same one the concentration
            ' combo gets; any other offer gets the management-standard list.
            If Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.InvoiceSeven Or Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.eLearningNyuuinKasan Or Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.Care7tuki Then
                '管理基準減算項目選択
                managementStandards = dataCtrl.GetSubtraction()

            Else
                '管理基準項目を選択
                managementStandards = dataCtrl.GetManagementStandard()
            End If


            ' Each CodeName becomes one item whose text is the name and whose first sub-item is
            ' the code, so the code travels with the visible entry; Add returns the new item's
            ' index, which is used to reach that item and attach the code. The same pattern
            ' repeats for every combo below.
            For Each managementStandard As CodeName In managementStandards
                Dim index As Integer = Me.icmb_ManagementStandard.Items.Add(managementStandard.GetName())
                Me.icmb_ManagementStandard.Items(index).SubItems.Add(managementStandard.GetCode())
            Next managementStandard

            ' The concentration combo gets the subtraction list whatever the offer.
            Me.icmb_Concentration.Items.Clear()
            subtractions = dataCtrl.GetSubtraction()
            For Each subtraction As CodeName In subtractions
                Dim index As Integer = Me.icmb_Concentration.Items.Add(subtraction.GetName())
                Me.icmb_Concentration.Items(index).SubItems.Add(subtraction.GetCode())
            Next subtraction

            Me.icmb_FirstTime.Items.Clear()
            firstTimes = Nothing


            ' Only the RenrakuTyoseiService offer gets the first-time list; every other offer gets
            ' the addition list, so firstTimes is never left Nothing here and needs no guard.
            If Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.RenrakuTyoseiService Then
                'サービス提供体制強化加算（連携・調整加算項目）を選択
                firstTimes = dataCtrl.GetFirstTime()
            Else
                'サービス提供体制強化加算（加算項目）を選択
                firstTimes = dataCtrl.GetAddition()
            End If

            For Each firstTime As CodeName In firstTimes
                Dim index As Integer = Me.icmb_FirstTime.Items.Add(firstTime.GetName())
                Me.icmb_FirstTime.Items(index).SubItems.Add(firstTime.GetCode())
            Next firstTime

            ' The each-kind combo is loaded from the addition list independent of the offer.
            Me.icmb_EachKind.Items.Clear()
            additions = dataCtrl.GetAddition()
            For Each addition As CodeName In additions
                Dim index As Integer = Me.icmb_EachKind.Items.Add(addition.GetName())
                Me.icmb_EachKind.Items(index).SubItems.Add(addition.GetCode())
            Next addition

            Me.icmb_ILyouKasan.Items.Clear()
            nyuuinkasan = Nothing
            ' Only three offers load this combo: TaiinKasan gets the addition list, while
            ' eLearningNyuuinKasan and Care7tuki get the admission-information link list; for any
            ' other offer nyuuinkasan stays Nothing and the combo stays empty after the Clear
            ' above.
            If Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.TaiinKasan Then
                '（Ｉ）療養体制加算
                nyuuinkasan = dataCtrl.GetAddition()
            ElseIf Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.eLearningNyuuinKasan Or Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.Care7tuki Then
                'サービス提供体制強化加算（入院時情報連携加算）
                nyuuinkasan = dataCtrl.GetNyuuinRenkeiKasan()
            End If

            ' The guard is needed because For Each over Nothing throws a NullReferenceException,
            ' and nyuuinkasan is Nothing for every offer the branches above skip.
            If Not (nyuuinkasan Is Nothing) Then
                For Each nyuuin As CodeName In nyuuinkasan
                    Dim index As Integer = Me.icmb_ILyouKasan.Items.Add(nyuuin.GetName())
                    Me.icmb_ILyouKasan.Items(index).SubItems.Add(nyuuin.GetCode())
                Next nyuuin
            End If

            '請求月（入力チェック済み、数値で取得）
            myvalue = Util.DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.Text.Replace(" ", String.Empty))

            ' The month is compared as a year-month number: 201203 or earlier selects flag 1
            ' (医療連携加算) and 201204 or later selects flag 0 (入院時情報連携加算), so only the label follows
            ' the month while the combo contents follow the offer.
            If myvalue <= 201203 Then
                'ラベルのセット処理
                Me.SetILyouKasanText(1)

            Else
                'ラベルのセット処理
                Me.SetILyouKasanText(0)

            End If


            Me.icmb_TaiinKasan.Items.Clear()
            taiinkasan = Nothing
            ' Mirrors the combo above with different lists: TaiinKasan gets the GetTaiinType list,
            ' eLearningNyuuinKasan and Care7tuki get the addition list, and every other offer
            ' leaves taiinkasan Nothing so the combo stays empty.
            If Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.TaiinKasan Then
                '（Ｊ）体制強化加算
                taiinkasan = dataCtrl.GetTaiinType()
            ElseIf Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.eLearningNyuuinKasan Or Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.Care7tuki Then
                'サービス提供体制強化加算（加算項目）
                taiinkasan = dataCtrl.GetAddition()
            End If

            ' Same Nothing guard as for nyuuinkasan; without it, the offers that load nothing
            ' would throw here.
            If Not (taiinkasan Is Nothing) Then
                For Each taiin As CodeName In taiinkasan
                    Dim index As Integer = Me.icmb_TaiinKasan.Items.Add(taiin.GetName())
                    Me.icmb_TaiinKasan.Items(index).SubItems.Add(taiin.GetCode())
                Next taiin
            End If

            ' From here to the end, the six remaining combos (Ninti, Koreisha, Shyokibo, Nakayama,
            ' Zaitaku, Fukugo) are each filled from their own GetAddition call, with no dependence
            ' on the offer.
            Me.icmb_NintiKasan.Items.Clear()
            nintikasan = dataCtrl.GetAddition()
            For Each nintigasan As CodeName In nintikasan
                Dim index As Integer = Me.icmb_NintiKasan.Items.Add(nintigasan.GetName())
                Me.icmb_NintiKasan.Items(index).SubItems.Add(nintigasan.GetCode())
            Next nintigasan

            Me.icmb_KoreishaKasan.Items.Clear()
            koreikasan = dataCtrl.GetAddition()
            For Each korei As CodeName In koreikasan
                Dim index As Integer = Me.icmb_KoreishaKasan.Items.Add(korei.GetName())
                Me.icmb_KoreishaKasan.Items(index).SubItems.Add(korei.GetCode())
            Next korei

            Me.icmb_Shyokibo.Items.Clear()
            shyokiboukasan = dataCtrl.GetAddition()
            For Each shyokibo As CodeName In shyokiboukasan
                Dim index As Integer = Me.icmb_Shyokibo.Items.Add(shyokibo.GetName())
                Me.icmb_Shyokibo.Items(index).SubItems.Add(shyokibo.GetCode())
            Next shyokibo

            Me.icmb_Nakayama.Items.Clear()
            itiitiKasans = dataCtrl.GetAddition()
            For Each itiitiKasan As CodeName In itiitiKasans
                Dim index As Integer = Me.icmb_Nakayama.Items.Add(itiitiKasan.GetName())
                Me.icmb_Nakayama.Items(index).SubItems.Add(itiitiKasan.GetCode())
            Next itiitiKasan

            Me.icmb_Zaitaku.Items.Clear()
            zaitakuKasans = dataCtrl.GetAddition()
            For Each zaitakuKasan As CodeName In zaitakuKasans
                Dim index As Integer = Me.icmb_Zaitaku.Items.Add(zaitakuKasan.GetName())
                Me.icmb_Zaitaku.Items(index).SubItems.Add(zaitakuKasan.GetCode())
            Next zaitakuKasan

            Me.icmb_Fukugo.Items.Clear()
            fukugoKasans = dataCtrl.GetAddition()
            For Each fukugoKasan As CodeName In fukugoKasans
                Dim index As Integer = Me.icmb_Fukugo.Items.Add(fukugoKasan.GetName())
                Me.icmb_Fukugo.Items(index).SubItems.Add(fukugoKasan.GetCode())
            Next fukugoKasan

        End Sub

        ''' <summary>
        ''' 対象とする利用者数(件数）を設定
        ''' </summary>
        ''' <param name="count">利用者件数</param>
        ''' <remarks></remarks>
        Private Sub SetDataToBeforeUserCount(ByVal count As Integer)

            Dim sC As String
            Dim checkCount As Integer = 0

            ' Counts the checked boxes in the first count rows of the before sheet; CBool turns an
            ' empty cell into False, so untouched rows count as unchecked.
            For i As Integer = 0 To (count - 1) Step 1

                If CBool(spr_BeforeInvoiceSeven_Sheet1.Cells(i, SprBeforeInvoiceSevenCol.CheckBox).Value) Then

                    checkCount = checkCount + 1

                End If

            Next

            ' Builds checked over total: for example, 3 of 10 rows checked gives "3／10 名", and the
            ' "##0" format keeps a zero total as "0".
            sC = checkCount.ToString() + "／" + count.ToString("##0") + " 名"

            ' PadLeft(11) right-aligns the text in the label: the 6-character "3／10 名" gets five
            ' leading spaces, and text of 11 characters or more is left as is.
            Me.lbl_BeforeUserCount.Text = sC.PadLeft(11)

        End Sub

        ''' <summary>
        '''  請求対象となる一覧件数をセットする
        ''' </summary>
        ''' <param name="count">利用者件数</param>
        ''' <remarks></remarks>
        Private Sub SetDataToAfterUserCount(ByVal count As Integer)

            ' Shows the number of after-list rows, for example 12 gives "12 件"; callers pass the
            ' sheet's row count, or 0 when there is no list.
            Me.lbl_AfterUserCount.Text = count.ToString("##0") + " 件"

        End Sub

        ''' <summary>
        ''' 作成対象となる一覧をセットする
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub SetDataToBeforeInvoceSevenList()
            ' The month is converted once here and passed to whichever controller query is chosen
            ' below.
            Dim serviceMonth As String = DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.Text)
            Dim invoiceSevenCtrl As New InvoiceSevenController()

            Dim userList As System.Collections.IList = Nothing
            ' Six offers (TaiinKasan, eLearningService, eLearningNyuuinKasan, eSyuseiService,
            ' Care7tuki, CareHukugoService) use GetCreationUserList2 with the code from
            ' GetCode(1); every other offer uses GetCreationUserList with an empty second
            ' argument. The same six-offer test appears in
            ' SetUntransmissonInvoiceSevenInfoDataToAfterInvoceSevenList and DoOpen, where it
            ' picks the grouped after-list layout.
            If Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.TaiinKasan Or _
                Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.eLearningService Or
                Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.eLearningNyuuinKasan Or
                Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.eSyuseiService Or
                Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.Care7tuki Or
                Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.CareHukugoService Then
                '（Ｊ）体制強化加算サービス時くくりで表示する
                userList = invoiceSevenCtrl.GetCreationUserList2(serviceMonth, invoiceSevenCtrl.GetCode(1))
            Else
                '（Ａ）７通知サービス利用者一覧作成または未選択時
                userList = invoiceSevenCtrl.GetCreationUserList(serviceMonth, String.Empty)
            End If

            ' Setting RowCount on the data model to the list size replaces whatever rows the sheet
            ' held before, so an empty list leaves the sheet with no rows.
            Dim sheetData As FarPoint.Win.Spread.Model.ISheetDataModel = Me.spr_BeforeInvoiceSeven_Sheet1.Models.Data
            sheetData.RowCount = userList.Count

            For index As Integer = 0 To userList.Count - 1

                Dim user As InvoiceSevenCreationUser = CType(userList.Item(index), InvoiceSevenCreationUser)
                ' Every row starts unchecked, so right after loading the count label reads 0 of N.
                sheetData.SetValue(index, SprBeforeInvoiceSevenCol.CheckBox, False) '選択
                sheetData.SetValue(index, SprBeforeInvoiceSevenCol.UserName, user.GetName()) '利用者名
                sheetData.SetValue(index, SprBeforeInvoiceSevenCol.BeforeInsuredNo, user.GetInsuredNo()) '介護保険証番号
                'サービスによって変わる「状態」と「要介護度・経過的要介護度」
                If Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.RenrakuTyoseiService Then
                    ' The If chain decides which columns are filled. RenrakuTyoseiService writes
                    ' the state from GetCareStateKaindName(0) and the care-manager number, and
                    ' InvoiceSeven writes only the state. TaiinKasan, eLearningNyuuinKasan and
                    ' Care7tuki write the state from GetCareStateKaindName(1) and the number.
                    ' NyuuinHukkyuService, eLearningService, eSyuseiService and CareHukugoService
                    ' write only the number, and any other offer leaves both columns blank.
                    sheetData.SetValue(index, SprBeforeInvoiceSevenCol.NinteiKindName, user.GetCareStateKaindName(0)) '状態
                    sheetData.SetValue(index, SprBeforeInvoiceSevenCol.DankaiUnitage, user.GetChargeCareManagerNumber()) '要介護度・経過的要介護度
                ElseIf Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.InvoiceSeven Then
                    '７通知サービス
                    sheetData.SetValue(index, SprBeforeInvoiceSevenCol.NinteiKindName, user.GetCareStateKaindName(0)) '状態
                ElseIf Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.TaiinKasan Or _
                        Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.eLearningNyuuinKasan Or _
                        Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.Care7tuki Then
                    '（Ｊ）体制強化加算・e-learning・９４
                    sheetData.SetValue(index, SprBeforeInvoiceSevenCol.NinteiKindName, user.GetCareStateKaindName(1)) '状態
                    sheetData.SetValue(index, SprBeforeInvoiceSevenCol.DankaiUnitage, user.GetChargeCareManagerNumber()) '要介護度・経過的要介護度
                ElseIf Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.NyuuinHukkyuService Or _
                    Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.eLearningService Or _
                     Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.eSyuseiService Or
                     Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.CareHukugoService Then
                    '（Ｉ）療養体制加算・e-learning修正
                    sheetData.SetValue(index, SprBeforeInvoiceSevenCol.DankaiUnitage, user.GetChargeCareManagerNumber()) '要介護度・経過的要介護度
                End If

                ' The whole InvoiceSevenCreationUser object is stored in a cell, so the row
                ' carries its source record alongside the displayed text.
                sheetData.SetValue(index, SprBeforeInvoiceSevenCol.UserInfo, user) '利用者
                ' The contract date comes from the user's service record and is shown in Japanese
                ' date form.
                sheetData.SetValue(index, SprBeforeInvoiceSevenCol.StartDate, Util.DateUtil.ToJapaneseDate(user.GetUser().GetUserService().GetContractDate())) '契約日
                sheetData.SetValue(index, SprBeforeInvoiceSevenCol.Hurigana, user.GetUser().GetHurigana()) '利用者よみ ※非表示項目

            Next index

            ' Called after the loop because the count label scans the checkbox column of exactly
            ' RowCount rows, all of which now exist.
            Me.SetDataToBeforeUserCount(sheetData.RowCount)

        End Sub

        ''' <summary>
        ''' 作成された一覧をセットする
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub SetDataToAfterInvoceSevenList(ByVal invoiceSevenInfoList As System.Collections.IList)

            ' A Nothing list only resets the count label to "0 件"; the sheet's rows are not
            ' touched, so rows from an earlier load stay visible.
            If invoiceSevenInfoList Is Nothing Then
                'レコードが０件の場合
                Me.SetDataToAfterUserCount(0)
                Return
            End If

            'リストビューをセットする
            Dim sheetData As FarPoint.Win.Spread.Model.ISheetDataModel = Me.spr_AfterInvoiceSeven_Sheet1.Models.Data
            ' One sheet row per record, in list order; sizing the sheet first means every SetValue
            ' below targets an existing row.
            sheetData.RowCount = invoiceSevenInfoList.Count

            For index As Integer = 0 To invoiceSevenInfoList.Count - 1
                Dim invoiceSevenInfo As InvoiceSevenBasicInfo = CType(invoiceSevenInfoList(index), InvoiceSevenBasicInfo)
                sheetData.SetValue(index, SprAfterInvoiceSevenCol.UserName, invoiceSevenInfo.GetName()) '利用者
                sheetData.SetValue(index, SprAfterInvoiceSevenCol.InsuredNo, invoiceSevenInfo.GetInsuredNo()) '介護保険証番号
                sheetData.SetValue(index, SprAfterInvoiceSevenCol.ServiceCode, invoiceSevenInfo.GetServiceCodeHyphen()) 'サービス
                sheetData.SetValue(index, SprAfterInvoiceSevenCol.Unitage, StringConverter.ToCommaEditZeroToZero(invoiceSevenInfo.GetUnitage())) '単位数
                sheetData.SetValue(index, SprAfterInvoiceSevenCol.ChargeCareManagerNumber, invoiceSevenInfo.GetChargeCareManagerNumber()) '要介護度・経過的要介護度
                ' The record object itself is stored in this column; DoPrint reads it back from
                ' the active row and casts it to InvoiceSevenBasicInfo to build the report.
                sheetData.SetValue(index, SprAfterInvoiceSevenCol.InvoiceSeven, invoiceSevenInfo) 'ファイル情報
            Next

            Me.SetDataToAfterUserCount(sheetData.RowCount)
        End Sub

        ''' <summary>
        ''' 作成された一覧をセットする
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub SetDataToAfterInvoceSevenList2(ByVal invoiceSevenInfoList As System.Collections.IList)


            ' saveInsuredNumber holds the grouping key of the previous record and is used to
            ' detect where one person's run of records ends.
            Dim saveInsuredNumber As String
            saveInsuredNumber = String.Empty

            ' addRowCheck is raised when a new row is opened and lowered once that row gets its
            ' service code, so each row takes the code from the first of its records whose
            ' combination type is "1" or "2".
            Dim addRowCheck As Boolean = False

            If invoiceSevenInfoList Is Nothing Then
                'レコードが０件の場合
                Me.SetDataToAfterUserCount(0)
                Return
            End If

            'リストビューをセットする
            Dim sheetData As FarPoint.Win.Spread.Model.ISheetDataModel = Me.spr_AfterInvoiceSeven_Sheet1.Models.Data

            ' Unlike the flat layout, rows are added one at a time as groups are found, so the
            ' sheet is emptied first.
            sheetData.RowCount = 0

            ' One StringBuilder is reused for each record's key and cleared at the start of each
            ' pass.
            Dim insuredNumber As StringBuilder = New StringBuilder
            Dim cs As CareService


            For index As Integer = 0 To invoiceSevenInfoList.Count - 1
                Dim invoiceSevenInfo As InvoiceSevenBasicInfo2 = CType(invoiceSevenInfoList(index), InvoiceSevenBasicInfo2)

                'サービス取得
                cs = Nothing
                ' The service master is asked first with the fourth argument False and, if that
                ' returns Nothing, again with True; the combination type of the returned service
                ' decides below whether this record supplies the row's service code.
                cs = Business.Master.ServiceMaster.GetInstance.GetCareService(invoiceSevenInfo.GetServiceKindCode, invoiceSevenInfo.GetServiceItemCode, invoiceSevenInfo.GetServiceMonth, False, True)
                If cs Is Nothing Then
                    cs = Business.Master.ServiceMaster.GetInstance.GetCareService(invoiceSevenInfo.GetServiceKindCode, invoiceSevenInfo.GetServiceItemCode, invoiceSevenInfo.GetServiceMonth, True, True)
                End If

                insuredNumber.Remove(0, insuredNumber.Length)
                insuredNumber.Append(invoiceSevenInfo.GetUser.GetInsuredNo)
                ' The key is the insured number followed by the insurance number, so the same
                ' insured number under a different insurance number counts as a different group.
                insuredNumber.Append(invoiceSevenInfo.GetUser.GetInsuranceNo)

                'id=3301 Areq合併対応 ２重合併・４重合併に対応
                '前レコードとコンビネーションが異なった段階で、行をInsertする
                If saveInsuredNumber.Equals(insuredNumber.ToString()) = False Then
                    ' A new row opens only when the key differs from the previous record's, so
                    ' grouping relies on each person's records being adjacent; for example, keys
                    ' A, A, B, A give three rows, not two.
                    sheetData.RowCount = sheetData.RowCount + 1
                    addRowCheck = True
                    saveInsuredNumber = insuredNumber.ToString
                End If

                '前サービスが２重また複数の場合、サービス名をセットする
                If addRowCheck = True And _
                    (cs.GetCombType.Equals("1") Or _
                    cs.GetCombType.Equals("2")) Then
                    ' Writes to the last row, which is the current group's row. Example: records
                    ' A(type "0"), A(type "1"), A(no. "99") give row A the service code of the
                    ' second record, because the first did not match and addRowCheck stayed
                    ' raised.
                    sheetData.SetValue(sheetData.RowCount - 1, SprAfterInvoiceSevenCol.ServiceCode, invoiceSevenInfo.GetServiceCodeHyphen()) 'サービス
                    addRowCheck = False
                End If

                ' Only the record whose service number is "99" fills the name, insured number,
                ' units, care-manager number and record object, so a group without such a record
                ' shows at most its service code.
                If invoiceSevenInfo.GetServiceNo.Equals("99") Then
                    sheetData.SetValue(sheetData.RowCount - 1, SprAfterInvoiceSevenCol.UserName, invoiceSevenInfo.GetName()) '利用者
                    sheetData.SetValue(sheetData.RowCount - 1, SprAfterInvoiceSevenCol.InsuredNo, invoiceSevenInfo.GetInsuredNo()) '介護保険証番号
                    ' Here the unit column shows GetServiceUnitageTotal, not the GetUnitage value
                    ' the flat layout uses.
                    sheetData.SetValue(sheetData.RowCount - 1, SprAfterInvoiceSevenCol.Unitage, StringConverter.ToCommaEditZeroToZero(invoiceSevenInfo.GetServiceUnitageTotal())) '単位数
                    sheetData.SetValue(sheetData.RowCount - 1, SprAfterInvoiceSevenCol.ChargeCareManagerNumber, invoiceSevenInfo.GetChargeCareManagerNumber()) '総単位数
                    sheetData.SetValue(sheetData.RowCount - 1, SprAfterInvoiceSevenCol.InvoiceSeven, invoiceSevenInfo) 'ファイル情報
                End If

            Next

            ' The count is the number of rows, meaning groups of consecutive records with the same
            ' key, not the number of records.
            Me.SetDataToAfterUserCount(sheetData.RowCount)
        End Sub

        ''' <summary>
        ''' 未請求情報を一覧へデータセットする
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub SetUntransmissonInvoiceSevenInfoDataToAfterInvoceSevenList()

            Dim serviceMonth As String = DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.Text)

            Dim invoiceSevenCtrl As New InvoiceSevenController()

            'ファイルを取得する
            Dim claimYearInfo As ClaimYear = invoiceSevenCtrl.GetUntransmissionClaimYear(serviceMonth)
            ' When the month has no untransmitted claim file, nothing is loaded and the after list
            ' keeps its current content.
            If claimYearInfo Is Nothing Then
                Return
            End If

            ' Same six-offer test as in SetDataToBeforeInvoceSevenList: these offers get the
            ' grouped layout fed by GetInvoiceSevenInfoList2, and all others get the flat layout
            ' fed by GetInvoiceSevenInfoList.
            If Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.TaiinKasan Or _
                Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.eLearningService Or
                Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.eLearningNyuuinKasan Or
                Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.eSyuseiService Or
                Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.Care7tuki Or
                Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.CareHukugoService Then
                '（Ｊ）体制強化加算サービス
                Me.SetDataToAfterInvoceSevenList2(invoiceSevenCtrl.GetInvoiceSevenInfoList2(claimYearInfo))
            Else
                Me.SetDataToAfterInvoceSevenList(invoiceSevenCtrl.GetInvoiceSevenInfoList(claimYearInfo))
            End If

        End Sub

        ''' <summary>
        ''' ラベルセット処理
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub SetILyouKasanText(flg As Short)

            ' Only 0 and 1 are handled; any other flag leaves the label text unchanged.
            Select Case flg

                Case 0

                    'ラベル設定
                    Me.lbl_ILyouKasan.Text = "入院時情報連携加算"

                Case 1

                    'ラベル設定
                    Me.lbl_ILyouKasan.Text = "医療連携加算"

            End Select

        End Sub


        ''' <summary>
        ''' ガイド表示をセット
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub SetGuide()
            ' The page path is the HTML directory string with "Benefit/InvoiceSevenUserList.html"
            ' appended directly, with no separator inserted between them.
            Me.WebBrowser.Navigate(Info.ApplicationInfo.GetInstance().GetHtmlDirectory() + "Benefit/InvoiceSevenUserList.html")
            ' Turning off RegisterAsDropTarget stops the browser control from accepting dragged
            ' items, so dropping a file onto it cannot replace the guide page.
            Me.WebBrowser.RegisterAsDropTarget = False
        End Sub

        ''' <summary>
        ''' [サービス提供月]が入力された場合の処理
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub DoSetServiceMonth()
            ' The month is read before offerService is replaced because the new instance is built
            ' from it.
            Dim serviceMonth As String = DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.Text)

            Me.SetControlToServiceMonthGroup(Const_Group.STATE_POST)

            'インスタンスにサービス提供月をセット
            Me.offerService = New InvoiceSevenOfferService(serviceMonth)

            Me.SetDataToOfficeSearchGroup()
            Me.SetControlToOfficeSearchGroup(Const_Group.STATE_PRE)

            ' Must run after offerService is replaced, since every combo that varies by offer
            ' reads offerService.GetOffer(); called earlier, it would load lists for the previous
            ' instance's offer.
            Me.SetDataToUserSearchGroup()

            Me.SetControlToToolbar(1)

        End Sub


        ''' <summary>
        ''' [再描画]がクリックされた場合の処理
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub DoReset()
            ' Puts the month group in its pre state, the office and user groups in none and both
            ' lists in pre, and turns off the input, reference and commit buttons: the starting
            ' arrangement that DoCreation and DoOpen later move away from.
            Me.SetControlToServiceMonthGroup(Const_Group.STATE_PRE)
            Me.SetControlToOfficeSearchGroup(Const_Group.STATE_NONE)
            Me.SetControlToUserSearchGroup(Const_Group.STATE_NONE)
            Me.SetControlToBeforeInvoiceSevenList(Const_Group.STATE_PRE)
            Me.SetControlToAfterInvoiceSevenList(Const_Group.STATE_PRE)
            Me.SetControlToToolbar(0)
            Me.SetControlToInputBtn(False)
            Me.SetControlToReferenceBtn(False)
            Me.SetControlToCommitBtn(False)
            ' resultInvoiceSeven goes back to True, the same value DoCreation sets; only DoOpen
            ' sets it from a dialog.
            Me.resultInvoiceSeven = True
            Me.SetDataToCountTitle()
            ' Flag 0 restores the 入院時情報連携加算 label text regardless of the month entered earlier.
            Me.SetILyouKasanText(0)
            Me.SetControlToTabInvoceSevenBefore(True)
            Me.tab_InvoiceSevenSelected(Const_Selected.InvoiceSevenCreationBefore)
        End Sub


        ''' <summary>
        ''' [事業所更新]が入力された場合の処理
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub DoSetOffice()

            ' Confirming the office sets the office group to pre and the user group to post, the
            ' step before DoSetUser.
            Me.SetControlToOfficeSearchGroup(Const_Group.STATE_PRE)
            Me.SetControlToUserSearchGroup(Const_Group.STATE_POST)

        End Sub

        ''' <summary>
        ''' [№・利用者名の更新]が入力された場合の処理
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub DoSetUser()
            Try
                ' The first row of the before list is selected and highlighted, and
                ' beforeInvoiceSevenActiveRow is set to 0 to match, so the stored active row and
                ' the visible selection agree.
                Me.SetControlToUserSearchGroup(Const_Group.STATE_PRE)
                Me.SetControlToBeforeInvoiceSevenList(Const_Group.STATE_POST)
                Me.SetSheetViewAddSelection(Me.spr_BeforeInvoiceSeven_Sheet1, 0)
                Me.SetSelectBackColorToBeforeInvoiceSevenList(0)
                Me.beforeInvoiceSevenActiveRow = 0
                Me.SetControlToInputBtn(True)
                Me.SetControlToCommitBtn(True)
                Me.tab_InvoiceSevenSelected(Const_Selected.InvoiceSevenCreationBefore)
                Me.SetControlToOfficeSearchGroup(Const_Group.STATE_PRE)

            Catch ex As InvalidDataException
                'アラートメッセージ表示
                MessageBoxViewer.ShowDialog(ex.GetCode)

                '適切な「Control」へフォーカスを移動する
                If Not (ex.GetControl() Is Nothing) Then
                    '選択した時処理
                    ex.GetControl().Focus()
                End If

            Catch ex As Business.BusinessException
                'エラー画面表示
                MessageBoxViewer.ShowErrorDialog(ex)
            End Try
        End Sub

        ''' <summary>
        ''' [作成]がクリックされた場合の処理
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub DoCreation()

            ' editting is raised before the Try, so it stays True even if loading fails and the
            ' exception is rethrown.
            editting = True

            '処理中メッセージ表示
            Dim waitForm As New WaitingForm

            Try
                ' DoEvents lets the waiting form paint before the blocking loads below run on the
                ' UI thread.
                waitForm.Show()
                System.Windows.Forms.Application.DoEvents()

                ' The office and user groups go to none, both lists to pre and the input,
                ' reference and commit buttons are turned off while the lists load.
                Me.SetControlToOfficeSearchGroup(Const_Group.STATE_NONE)
                Me.SetControlToUserSearchGroup(Const_Group.STATE_NONE)
                Me.SetControlToBeforeInvoiceSevenList(Const_Group.STATE_PRE)
                Me.SetControlToAfterInvoiceSevenList(Const_Group.STATE_PRE)
                Me.SetControlToInputBtn(False)
                Me.SetControlToReferenceBtn(False)
                Me.SetControlToCommitBtn(False)

                ' The before list is loaded first; then the after list is filled from the month's
                ' untransmitted claim file, if one exists.
                Me.SetDataToBeforeInvoceSevenList() '作成対象となる一覧
                Me.SetUntransmissonInvoiceSevenInfoDataToAfterInvoceSevenList() '未請求ファイル情報

                ' After loading, the user group returns to pre, the office group and the after
                ' list move to post, and the reference button is turned on.
                Me.SetControlToUserSearchGroup(Const_Group.STATE_PRE)
                Me.SetControlToOfficeSearchGroup(Const_Group.STATE_POST)

                Me.SetControlToAfterInvoiceSevenList(Const_Group.STATE_POST)
                Me.SetControlToReferenceBtn(True)
                Me.resultInvoiceSeven = True
                Me.SetDataToCountTitle()
                Me.SetControlToTabInvoceSevenBefore(True)

                Me.SetSheetViewAddSelection(Me.spr_AfterInvoiceSeven_Sheet1, 0)
                Me.tab_InvoiceSevenSelected(Const_Selected.InvoiceSevenCreationBefore)

            Catch ex As Exception
                'エラーログ出力、エラー画面表示
                Util.Logger.LogUtil.WriteLog(ex, Nothing)
                ' Any failure is logged, then rethrown wrapped in a BusinessException with Nothing
                ' as its first argument, leaving display to the caller; the Finally block still
                ' closes the waiting form.
                Throw New Business.BusinessException(Nothing, ex)

            Finally
                waitForm.Close()
            End Try

        End Sub


        ''' <summary>
        ''' [参照]がクリックされた場合の処理
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub DoOpen()

            Dim serviceMonth As String = DateUtil.ToDominicalMonth(Me.idt_ServiceMonth.Text)

            '７通知サービス参照フォームを表示
            Dim dialog As New InvoiceSevenHistoryForm()
            ' ShowDialog is modal, so the checks below run only after the dialog closes.
            dialog.ShowDialog(Me, serviceMonth)
            ' Nothing on the screen changes when the dialog closes without a record chosen.
            If Not dialog.IsSelectedInvoiceSeven() Then
                Return
            End If

            Dim invoiceSevenInfoList As System.Collections.IList = dialog.GetInvoiceSevenInfoList()
            ' resultInvoiceSeven takes the dialog's untransmitted flag before the Nothing check
            ' below, so it changes even when no list comes back, while editting is raised only
            ' after both checks pass.
            Me.resultInvoiceSeven = dialog.IsUnTransmissionInvoiceSeven()
            If invoiceSevenInfoList Is Nothing Then
                Return
            End If

            editting = True

            '処理中メッセージ表示
            Dim waitForm As New WaitingForm

            Try
                waitForm.Show()
                System.Windows.Forms.Application.DoEvents()

                ' The six-offer test picks the grouped layout, which casts each element to
                ' InvoiceSevenBasicInfo2, while the flat layout casts to InvoiceSevenBasicInfo, so
                ' the dialog's list has to hold the type that matches the current offer.
                If Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.TaiinKasan _
                    Or Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.eLearningService _
                    Or Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.eLearningNyuuinKasan _
                    Or Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.eSyuseiService _
                    Or Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.Care7tuki _
                    Or Me.offerService.GetOffer() = InvoiceSevenOfferService.InvoiceSevenService.CareHukugoService Then
                    '（Ｊ）体制強化加算サービスのため作成後一覧は「サービスごと」で表示する
                    Me.SetDataToAfterInvoceSevenList2(invoiceSevenInfoList) '参照ファイル情報
                Else
                    Me.SetDataToAfterInvoceSevenList(invoiceSevenInfoList) '参照ファイル情報
                End If


                'グループ、ボタンをセットする
                Me.SetControlToOfficeSearchGroup(Const_Group.STATE_NONE)
                Me.SetControlToUserSearchGroup(Const_Group.STATE_NONE)
                Me.SetControlToBeforeInvoiceSevenList(Const_Group.STATE_PRE)
                Me.SetControlToAfterInvoiceSevenList(Const_Group.STATE_POST)
                Me.SetControlToReferenceBtn(True)

                Me.DoInvoiceSevenTabSelectedIndexChanged()

                Me.SetDataToCountTitle()
                ' The before tab is turned off here with False, whereas DoCreation and DoReset
                ' pass True, and the after tab is selected because a reference shows existing
                ' records.
                Me.SetControlToTabInvoceSevenBefore(False)
                Me.SetSheetViewAddSelection(Me.spr_BeforeInvoiceSeven_Sheet1, 0)
                Me.SetSheetViewAddSelection(Me.spr_AfterInvoiceSeven_Sheet1, 0)
                '参照ボタンクリック時は作成後のタブを選択状態
                Me.tab_InvoiceSevenSelected(Const_Selected.InvoiceSevenCreationAfter)

            Catch ex As Exception
                'エラーログ出力、エラー画面表示
                Util.Logger.LogUtil.WriteLog(ex, Nothing)
                ' Same log-and-wrap handling as in DoCreation, with the waiting form closed in
                ' Finally.
                Throw New Business.BusinessException(Nothing, ex)

            Finally
                waitForm.Close()
            End Try

        End Sub


        ''' <summary>
        ''' [印刷]が入力された場合の処理
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub DoPrint()

            Dim dataCtrl As New DataController()
            ' The record comes from the active row's InvoiceSeven column, which the flat layout
            ' fills with an InvoiceSevenBasicInfo; the cast expects exactly that type.
            Dim invoiceSeven As InvoiceSevenBasicInfo = CType(Me.spr_AfterInvoiceSeven_Sheet1.Cells(Me.spr_AfterInvoiceSeven_Sheet1.ActiveRowIndex, SprAfterInvoiceSevenCol.InvoiceSeven).Value, InvoiceSevenBasicInfo)
            Dim invoiceSevenCtrl As New InvoiceSevenController()

            ' The controller turns the record into the report object handed to the printer.
            Dim styleInvoiceSeven As Business.Benefit.IStyleInvoiceSeven = invoiceSevenCtrl.GetStyleInvoiceSeven(invoiceSeven)     '帳票オブジェクト
            Dim styleInvoiceSevens As IList = New ArrayList

            Dim printer As New Print.InvoiceSevenReportPrint
            ' The printer takes a list, so the single report object is wrapped in a one-element
            ' ArrayList.
            styleInvoiceSevens.Add(styleInvoiceSeven)
            printer.Print(styleInvoiceSevens)

        End Sub

#End Region

    End Class

End Namespace
