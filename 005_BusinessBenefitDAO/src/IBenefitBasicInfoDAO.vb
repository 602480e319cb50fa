' Declares data access for the basic benefit-claim record. Inserts and the delete run on a
' caller's IDbTransaction, so the caller commits or rolls back; the finders read on an
' IDbConnection. Both handles are passed ByRef, so an implementation could replace the caller's
' variable.
Imports Business.Benefit.TO

Public Interface IBenefitBasicInfoDAO
    '給付請求テーブル（給付請求基本情報）INSERT処理
    Sub InsertBasicBenefit(ByRef tx As IDbTransaction, ByVal basic As BenefitBasicInfo)
    '給付請求基本情報テーブル（給付請求基本情報）INSERT処理
    Sub InsertOnlyBasicBenefit(ByRef tx As IDbTransaction, ByVal basic As BenefitBasicInfo)
    '給付請求テーブル（給付請求基本情報）DELETE処理
    Sub DeleteBasicBenefit(ByRef tx As IDbTransaction, ByVal basic As BenefitBasicInfo)
    ' 給付請求テーブル（給付請求基本情報）取得処理
    Function FindBasicBenefit(ByRef con As IDbConnection, ByVal basic As BenefitBasicInfo) As BenefitBasicInfo
    ' 給付請求テーブル（給付請求基本情報)取得処理（複製用）
    Function FindCopyBasicBenefit(ByRef con As IDbConnection, ByVal basic As BenefitBasicInfo, ByVal info As BenefitCreationInfo) As BenefitBasicInfo
End Interface
