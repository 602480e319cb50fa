Imports Business.Benefit.TO

Namespace Business.Benefit

    ''' <summary>
    ''' 給付管理票（交換情報識別番号8121）一件のインターフェースです。
    ''' </summary>
    Public Interface IStyleBenefit

        ''' <summary>
        ''' 給付管理票基本情報を取得します。
        ''' </summary>
        ''' <returns>給付管理票基本情報</returns>
        Function GetBasicInfo() As BenefitBasicInfo

        ''' <summary>
        ''' 給付管理票（基本情報・明細情報・集計情報と請求年度）を保存します。
        ''' </summary>
        Sub SaveStyle()

    End Interface

End Namespace
