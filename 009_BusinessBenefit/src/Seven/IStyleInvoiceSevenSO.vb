Imports Business.Benefit.TO
Imports Business.Invoice.TO
Imports Business.Ledger.MUser.TO

Namespace Business.Benefit

    ''' <summary>
    ''' 請求書（様式第七の三：総合事業 介護予防ケアマネジメント）１利用者分のインターフェースです。
    ''' </summary>
    Public Interface IStyleInvoiceSevenSO

        ''' <summary>
        ''' 基本情報を取得します。
        ''' </summary>
        Function GetBasicInfo() As StyleInvoiceSevenSOBasicInfo

        ''' <summary>
        ''' 基本情報を設定します。
        ''' </summary>
        Sub SetBasicInfo(ByVal basicInfo As BasicInfo)

        ''' <summary>
        ''' 明細情報を追加します。
        ''' </summary>
        Sub AddDetailInfo(ByVal detailInfo As DetailInfo)

        ''' <summary>
        ''' 明細情報（施設所在保険者番号の無い明細）の一覧を取得します。
        ''' </summary>
        Function GetDetailInfoList() As IList

        ''' <summary>
        ''' 明細情報から集計情報を作成します（明細が無い場合は空の一覧）。
        ''' </summary>
        Function CreateTotalInfo() As IList

        ''' <summary>
        ''' 集計情報を更新します。
        ''' </summary>
        Sub UpdateNewSOTotal(ByVal totalInfo As TotalInfo, ByVal totalInfoList As IList)

        ''' <summary>
        ''' 利用者のサービス提供年月に有効な公費の一覧を取得します。
        ''' </summary>
        Function GetUserPublicExpenseList() As IList

        ''' <summary>
        ''' 請求書（基本・明細・集計）を保存します。
        ''' </summary>
        Sub SaveStyle()

        ''' <summary>
        ''' 作成結果と利用者で特定される請求書を削除します。
        ''' </summary>
        Sub DeleteStyle(ByVal info As InvoiceSevenSOResult, ByVal user As User)

    End Interface

End Namespace
