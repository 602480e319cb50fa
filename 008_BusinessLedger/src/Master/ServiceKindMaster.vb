Imports System.Data.OleDb
Imports Business.Ledger
Imports Business.Master.TO

Namespace Business.Master

    ''' <summary>
    ''' サービス種類マスタ（T0CTR01 識別番号別サービス種類の、種類ごとの内容）。
    ''' </summary>
    Public Class ServiceKindMaster

        ''' <summary>
        ''' Created eagerly with the type; each call reads the table again and caches nothing.
        ''' </summary>
        Private Shared singleton As New ServiceKindMaster

        Private Sub New()
        End Sub

        ''' <summary>ServiceKindMaster の Singleton インスタンスを取得する</summary>
        Public Shared Function GetInstance() As ServiceKindMaster
            Return singleton
        End Function

        ''' <summary>提供年月に有効なサービス種類（無ければ Nothing）</summary>
        Public Function GetServiceKind(ByVal serviceKindCode As String, ByVal yyyymm As String) As ServiceKind
            ' Only the first six characters are used, so a full yyyymmdd date also works against
            ' the yyyymm columns DB_TKYSTA_YMM and DB_TKYEND_YMM.
            Dim month As String = Left(yyyymm, 6)
            Return BusinessDataAccess.Read(Function(conn)
                    Dim result As ServiceKind = Nothing
                    ' Rows valid in the same month are ordered by DB_KKNJHOSKB_BAN, and only the
                    ' first row is kept.
                    LedgerDB.Read(conn, "SELECT DB_SVSSYU_COD, DB_SVSSYUKBN_COD, DB_SVSSYURYK_KNJ, DB_SYULMT_FLG FROM T0CTR01 " &
                                        "WHERE DB_SVSSYU_COD = ? AND DB_TKYSTA_YMM <= ? AND DB_TKYEND_YMM >= ? ORDER BY DB_KKNJHOSKB_BAN ",
                                  Sub(dr)
                                      If result IsNot Nothing Then Return
                                      ' The first constructor argument is Nothing; only the code,
                                      ' abbreviated name, office-type code and limit flag come
                                      ' from the row.
                                      result = New ServiceKind(Nothing, LedgerDB.Str(dr, "DB_SVSSYU_COD"), LedgerDB.Str(dr, "DB_SVSSYURYK_KNJ"))
                                      result.SetOfficeOfServiceType(LedgerDB.Str(dr, "DB_SVSSYUKBN_COD"))
                                      ' kindProvisionLimit is True only for DB_SYULMT_FLG "1"; an
                                      ' empty or other value gives False.
                                      result.kindProvisionLimit = LedgerDB.Str(dr, "DB_SYULMT_FLG") = "1"
                                  End Sub,
                                  New OleDbParameter("DB_SVSSYU_COD", serviceKindCode), New OleDbParameter("DB_TKYSTA_YMM", month), New OleDbParameter("DB_TKYEND_YMM", month))
                    ' Stays Nothing when no row is valid for the month.
                    Return result
                End Function, "サービス種類:" & serviceKindCode)
        End Function

    End Class

End Namespace
