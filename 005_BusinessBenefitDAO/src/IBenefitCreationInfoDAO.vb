' Declares three read-only queries, each run on an open IDbConnection. The list results are
' untyped IList, so callers must know the element type.
Imports Business.Ledger.MUser.TO
Imports Business.Benefit.TO

Public Interface IBenefitCreationInfoDAO
    ' 請求書作成ユーザー取得処理
    Function FindCreationUser(ByRef con As IDbConnection, ByVal serviceYmm As String, ByVal sortType As Integer) As IList
    ' 請求書作成情報取得
    Function FindCreationInfo(ByRef con As IDbConnection, ByVal user As User, ByVal serviceYmm As String) As IList
    ' 複製元情報取得
    Function FindCopySource(ByRef con As IDbConnection, ByVal user As User, ByVal identificationNo As String, ByVal serviceYmm As String) As BenefitCreationInfo
End Interface
