' Declares insert, delete and find for terminal benefit records. The insert needs the detail list
' plus the basic record, while delete and find take only the basic record.
Imports Business.Benefit.TO

Public Interface IBenefitTerminalInfoDAO
    ' 給付終端情報テーブル(給付基本情報含む)INSERT処理
    Sub InsertTerminalBenefit(ByRef tx As IDbTransaction, ByVal detail As BenefitDetailInfoList, ByVal basic As BenefitBasicInfo)
    ' 給付終端情報テーブル(給付基本情報含む)DELETE処理
    Sub DeleteTerminalBenefit(ByRef tx As IDbTransaction, ByVal basic As BenefitBasicInfo)
    ' 給付終端情報テーブル(給付基本情報含む)取得処理
    Function FindTerminalBenefit(ByRef con As IDbConnection, ByVal basic As BenefitBasicInfo) As BenefitTerminalInfo
End Interface
