Imports Business.Benefit.TO
Imports Business.Ledger.MOffice
Imports Business.Ledger.MUser.TO
Imports Business.Sender.TO

Namespace Business.Benefit

    ''' <summary>
    ''' 給付管理票（基本情報T3KYU01・明細情報T3KYU02・集計情報T3KYU03）を取り扱うビジネスロジッククラスです。
    ''' </summary>
    Public Class StyleBenefit
        Implements IStyleBenefit

        ''' <summary>
        ''' 給付管理票の交換情報識別番号
        ''' </summary>
        Friend Const BenefitCode As String = "8121"

        ''' <summary>
        ''' 未送信の請求年月
        ''' </summary>
        Friend Const UntransmissionClaimMonth As String = "999999"

        '基本情報
        Private basicInfo As BenefitBasicInfo
        '明細情報リスト（明細行番号は1からの連番）
        Private detailInfoList As IList
        '集計情報
        Private terminalInfo As BenefitTerminalInfo

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <param name="basicInfo">基本情報</param>
        ''' <param name="detailInfoList">明細情報リスト</param>
        ''' <param name="terminalInfo">集計情報（Nothingの場合は新規）</param>
        Friend Sub New(ByVal basicInfo As BenefitBasicInfo, ByVal detailInfoList As IList, ByVal terminalInfo As BenefitTerminalInfo)
            ' Held by reference, and it can be replaced later through SetBasicInfo.
            Me.basicInfo = basicInfo
            ' Copies the list, so AddDetailInfo and RemoveDetailInfo do not change the caller's
            ' list. The detail objects themselves are shared, and Renumber below changes their
            ' sequence numbers in place.
            Me.detailInfoList = New ArrayList(detailInfoList)
            ' A Nothing terminal, as the factory passes for new styles, becomes a fresh
            ' BenefitTerminalInfo. CreateTerminalInfo can then write totals into it without a null
            ' check.
            Me.terminalInfo = If(terminalInfo, New BenefitTerminalInfo())
            ' Overwrites whatever sequence numbers were loaded so they run 1..n in list order. For
            ' example, loaded numbers 2, 5, 7 become 1, 2, 3. AddDetailInfo and IndexOfDetail
            ' depend on this numbering.
            Me.Renumber()
        End Sub

        ''' <summary>
        ''' 基本情報を取得します。
        ''' </summary>
        Public Function GetBasicInfo() As BenefitBasicInfo Implements IStyleBenefit.GetBasicInfo
            Return Me.basicInfo
        End Function

        ''' <summary>
        ''' 基本情報を設定します。
        ''' </summary>
        Public Sub SetBasicInfo(ByVal basicInfo As BenefitBasicInfo)
            Me.basicInfo = basicInfo
        End Sub

        ''' <summary>
        ''' 明細情報リスト（BenefitDetailInfo）を取得します。
        ''' </summary>
        Public Function GetDetailInfoList() As IList
            ' Returns the internal list itself, not a copy. Rows added or removed through it skip
            ' the numbering done by AddDetailInfo and RemoveDetailInfo.
            Return Me.detailInfoList
        End Function

        ''' <summary>
        ''' 集計情報を取得します。
        ''' </summary>
        Public Function GetTerminalInfo() As BenefitTerminalInfo
            Return Me.terminalInfo
        End Function

        ''' <summary>
        ''' 集計情報を設定します。
        ''' </summary>
        Public Sub SetTerminalInfo(ByVal terminalInfo As BenefitTerminalInfo)
            Me.terminalInfo = terminalInfo
        End Sub

        ''' <summary>
        ''' 明細情報を末尾に追加します。明細行番号は最終行の次の番号になります。
        ''' </summary>
        ''' <param name="editDetailInfo">追加する明細情報</param>
        Public Sub AddDetailInfo(ByVal editDetailInfo As BenefitDetailInfo)
            ' Count + 1 is the next number only because the list is kept numbered 1..n. For
            ' example, with 3 rows the new row gets 4. The argument object itself is changed.
            editDetailInfo.SetDetailSeq(Me.detailInfoList.Count + 1)
            Me.detailInfoList.Add(editDetailInfo)
        End Sub

        ''' <summary>
        ''' 明細行番号が同じ明細情報を置き換えます。
        ''' </summary>
        ''' <param name="editDetailInfo">更新する明細情報</param>
        Public Sub UpdateDetailInfo(ByVal editDetailInfo As BenefitDetailInfo)
            ' The match is by sequence number, not by object. A different object carrying number 2
            ' replaces the row that currently holds number 2.
            Dim index As Integer = Me.IndexOfDetail(editDetailInfo)
            ' If no row has that number, the call does nothing and raises no error.
            If index >= 0 Then
                Me.detailInfoList(index) = editDetailInfo
            End If
        End Sub

        ''' <summary>
        ''' 明細行番号が同じ明細情報を削除し、明細行番号を振り直します。
        ''' </summary>
        ''' <param name="editDetailInfo">削除する明細情報</param>
        Public Sub RemoveDetailInfo(ByVal editDetailInfo As BenefitDetailInfo)
            Dim index As Integer = Me.IndexOfDetail(editDetailInfo)
            If index >= 0 Then
                ' Removing a middle row leaves a gap in the numbering. For example, removing 2
                ' from 1, 2, 3, 4 leaves 1, 3, 4.
                Me.detailInfoList.RemoveAt(index)
                ' Closes the gap, so 1, 3, 4 becomes 1, 2, 3. Callers that still hold the shared
                ' row objects will see their changed numbers.
                Me.Renumber()
            End If
        End Sub

        ''' <summary>
        ''' 明細情報から集計情報（指定サービス分小計、基準該当サービス分小計、給付計画合計単位数）を求めます。
        ''' 支給限度額は保持している集計情報の値のままです。
        ''' </summary>
        ''' <param name="currentBasicInfo">基本情報</param>
        ''' <returns>集計情報（この給付管理票が保持するもの）</returns>
        Public Function CreateTerminalInfo(ByVal currentBasicInfo As BenefitBasicInfo) As BenefitTerminalInfo

            ' Long accumulators for the sums of each row's supply-plan units.
            Dim total As Long = 0
            Dim standardPertinent As Long = 0

            For Each detail As BenefitDetailInfo In Me.detailInfoList
                ' Every row counts toward the overall total, whatever its office type.
                total += detail.GetSupplyPlanUnitage()
                '事業所区分「2：基準該当」
                If "2".Equals(detail.GetBusinessOfficeType()) Then
                    ' Only rows whose office type is exactly "2" count here. Nothing, "" or any
                    ' other code falls into the specified-service subtotal.
                    standardPertinent += detail.GetSupplyPlanUnitage()
                End If
            Next

            ' Writes into the held terminal object, so the values also reach whoever received it
            ' from GetTerminalInfo.
            Me.terminalInfo.SetSupplyPlanTotalUnits(total)
            Me.terminalInfo.SetStandardPertinentServiceSubTotales(standardPertinent)
            ' Derived by subtraction, not summed separately. For example, rows of 300 ("1") and
            ' 200 ("2") give a total of 500, a base-standard subtotal of 200, and a specified
            ' subtotal of 300.
            Me.terminalInfo.SetSpecifiedServiceSubTotales(total - standardPertinent)

            Return Me.terminalInfo

        End Function

        ''' <summary>
        ''' 給付管理票を保存します。未送信の請求年度（T3INF01）が無ければ登録し、基本情報・明細情報・集計情報を
        ''' 置き換えます。全て一つのトランザクションで行います。
        ''' </summary>
        Public Sub SaveStyle() Implements IStyleBenefit.SaveStyle

            ' Obtained before the Write call so that both lambdas use the same DAO.
            Dim claimYearDAO As Business.Sender.DAO.IClaimYearDAO = Business.Sender.DAO.SenderDAOFactory.GetClaimYearsDAO()
            ' Captured by both lambdas: the first sets it and the second reads it. The second sees
            ' the check only if BusinessDataAccess.Write runs the read lambda before the
            ' transaction lambda.
            Dim registered As Boolean = False

            ' Recomputes the totals from the current rows right before saving, so the stored
            ' terminal matches the details. The return value is the same terminalInfo object, so
            ' it is ignored.
            Me.CreateTerminalInfo(Me.basicInfo)
            ' Pairs the rows with the recomputed terminal. Both the detail DAO and the terminal
            ' DAO below receive this pairing.
            Dim detail As New BenefitDetailInfoList(Me.detailInfoList, Me.terminalInfo)

            BusinessDataAccess.Write(
                Sub(con)
                    ' Lists unsent claim years for the login office and exchange code 8121 only.
                    For Each untransmission As ClaimYear In claimYearDAO.FindByUntransmissionClaimYears(con, OfficeLedger.GetInstance().GetLoginOffice(), BenefitCode)
                        ' A claim year counts as already registered only when both the service
                        ' month and the sequence number match this style's basic info.
                        If untransmission.GetServiceMonth().Equals(Me.basicInfo.GetServiceMonth()) _
                        AndAlso untransmission.GetInvoiceYmmSeqNo() = Me.basicInfo.GetInvoiceYmmSeqNo() Then
                            registered = True
                        End If
                    Next
                End Sub,
                Sub(tx)
                    '請求年度（未送信）が無ければ登録する
                    If Not registered Then
                        ' Built from the basic info with claim month "999999". That is the value
                        ' GetUntransmissionCreationInfo searches for.
                        Dim claimYear As New ClaimYear()
                        claimYear.SetOfficeNo(Me.basicInfo.GetOfficeNo())
                        claimYear.SetExchangeInfoIdentificationNo(BenefitCode)
                        claimYear.SetServiceMonth(Me.basicInfo.GetServiceMonth())
                        claimYear.SetInvoiceYmmSeqNo(Me.basicInfo.GetInvoiceYmmSeqNo())
                        claimYear.SetClaimMonth(UntransmissionClaimMonth)
                        claimYearDAO.InsertClaimYear(tx, claimYear)
                    End If

                    ' Writes basic, then detail, then terminal, all on the same transaction object
                    ' passed in by Write.
                    DAO.BenefitDAOFactory.GetBasicInfoBenefitDAO().InsertBasicBenefit(tx, Me.basicInfo)
                    DAO.BenefitDAOFactory.GetDetailInfoBenefitDAO().InsertDetailBenefit(tx, detail, Me.basicInfo)
                    DAO.BenefitDAOFactory.GetTerminalInfoBenefitDAO().InsertTerminalBenefit(tx, detail, Me.basicInfo)
                End Sub)

        End Sub

        ''' <summary>
        ''' 作成済み情報と利用者で特定される給付管理票（集計情報・明細情報・基本情報）を一つのトランザクションで削除します。
        ''' </summary>
        ''' <param name="creationInfo">作成済み情報（サービス提供年月・請求年月順序番号・様式番号）</param>
        ''' <param name="user">利用者</param>
        Public Sub DeleteStyle(ByVal creationInfo As BenefitCreationInfo, ByVal user As User)

            ' Only key fields are built, from the creation record and the user. No rows are read
            ' before deleting.
            Dim basic As BenefitBasicInfo = StyleBenefitFactory.CreateKeyBasicInfo(creationInfo, user)

            ' Nothing is passed for the read step, so only the transaction lambda does any work.
            BusinessDataAccess.Write(
                Nothing,
                Sub(tx)
                    ' Deletes terminal, then detail, then basic, which is the reverse of the
                    ' insert order in SaveStyle.
                    DAO.BenefitDAOFactory.GetTerminalInfoBenefitDAO().DeleteTerminalBenefit(tx, basic)
                    DAO.BenefitDAOFactory.GetDetailInfoBenefitDAO().DeleteDetailBenefit(tx, basic)
                    DAO.BenefitDAOFactory.GetBasicInfoBenefitDAO().DeleteBasicBenefit(tx, basic)
                End Sub)

        End Sub

        ''' <summary>
        ''' 明細行番号が同じ明細情報の位置を返します（無い場合-1）。
        ''' </summary>
        Private Function IndexOfDetail(ByVal editDetailInfo As BenefitDetailInfo) As Integer
            ' A linear scan returning the first row with an equal number. The numbers are unique
            ' while the list stays renumbered.
            For i As Integer = 0 To Me.detailInfoList.Count - 1
                If DirectCast(Me.detailInfoList(i), BenefitDetailInfo).GetDetailSeq() = editDetailInfo.GetDetailSeq() Then
                    Return i
                End If
            Next
            Return -1
        End Function

        ''' <summary>
        ''' 明細行番号を並び順に1から振り直します。
        ''' </summary>
        Private Sub Renumber()
            ' The list index is zero-based, so i + 1 gives numbers starting at 1.
            For i As Integer = 0 To Me.detailInfoList.Count - 1
                DirectCast(Me.detailInfoList(i), BenefitDetailInfo).SetDetailSeq(i + 1)
            Next
        End Sub

    End Class

End Namespace
