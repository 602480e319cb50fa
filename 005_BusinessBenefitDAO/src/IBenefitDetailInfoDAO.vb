' Declares data access for benefit-claim detail rows. The inserts and the delete join a caller's
' IDbTransaction, and each is given a BenefitBasicInfo. The three finders read through an
' IDbConnection and return untyped IList results.
Imports Business.Benefit.TO

Public Interface IBenefitDetailInfoDAO
    '給付請求内訳テーブルINSERT処理
    Sub InsertDetailBenefit(ByRef tx As IDbTransaction, ByVal detail As BenefitDetailInfoList, ByVal basic As BenefitBasicInfo)
    '給付請求内訳テーブルINSERT処理[美]
    Sub InsertOnlyDetailBenefit(ByRef tx As IDbTransaction, ByVal detail As BenefitDetailInfoList, ByVal basic As BenefitBasicInfo)
    '給付請求内訳テーブルDELETE処理
    Sub DeleteDetailBenefit(ByRef tx As IDbTransaction, ByVal basic As BenefitBasicInfo)
    ' 給付請求内訳テーブル（給付請求内訳情報リスト)取得処理
    Function FindDetailBenefit(ByRef con As IDbConnection, ByVal basic As BenefitBasicInfo) As IList
    ' 給付請求管理テーブル(給付請求内訳情報リスト)取得処理(複製用)
    Function FindCopyDetailBenefit(ByRef con As IDbConnection, ByVal basic As BenefitBasicInfo, ByVal info As BenefitCreationInfo) As IList
    ' 参考用給付請求内訳情報取得
    Function FindReferenceDetailBenefit(ByRef con As IDbConnection, ByVal basic As BenefitBasicInfo) As IList
End Interface
