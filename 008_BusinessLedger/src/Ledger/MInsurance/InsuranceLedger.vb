Imports System.Data.OleDb
Imports Business.Ledger.MInsurance.TO

Namespace Business.Ledger.MInsurance

    ''' <summary>
    ''' 保険者台帳。
    ''' </summary>
    Public Class InsuranceLedger

        ''' <summary>
        ''' Looks up the insurer that is valid for a service month, together with its pay-limit
        ''' amounts. InsuranceLedger is an eagerly created singleton. It opens access through
        ''' BusinessDataAccess.Read and passes the connection to InsuranceLedgerDAO.FindInsurance,
        ''' which runs two queries in order: an insurer existence check, then the limit rows that
        ''' fill the returned Insurance. Nothing is cached, so every call reads the database again.
        ''' </summary>
        Private Shared singleton As New InsuranceLedger

        Private Sub New()
        End Sub

        ''' <summary>InsuranceLedger の Singleton インスタンスを取得する</summary>
        Public Shared Function GetInstance() As InsuranceLedger
            Return singleton
        End Function

        ''' <summary>
        ''' 保険者番号（6桁）の提供年月に有効な保険者を取得する。該当が無ければ業務例外
        ''' （InnerException のメッセージは「該当する保険者は存在しません。」）。
        ''' </summary>
        Public Function GetInsurance(ByVal insuranceCode As String, ByVal serviceYmm As String) As Insurance
            ' Left keeps the first six characters, so a yyyymmdd date and a yyyymm month both
            ' query by yyyymm; a shorter string is passed whole.
            Return BusinessDataAccess.Read(Function(conn) InsuranceLedgerDAO.FindInsurance(conn, insuranceCode, Left(serviceYmm, 6)), "保険者番号:" & insuranceCode & " 提供年月:" & serviceYmm)
        End Function

    End Class

    ''' <summary>
    ''' 保険者台帳（T1HKN01 保険者, T1HKN02 支給限度基準額）の読み込み。
    ''' </summary>
    Friend NotInheritable Class InsuranceLedgerDAO

        Private Sub New()
        End Sub

        Friend Shared Function FindInsurance(ByVal conn As IDbConnection, ByVal insuranceCode As String, ByVal month As String) As Insurance
            Dim insurance As Insurance = Nothing
            ' OleDb binds the ? markers by position, so the three parameters must stay in this
            ' order; their names play no part in binding. The callback only creates an Insurance,
            ' so several matching rows still yield one object.
            LedgerDB.Read(conn, "SELECT DB_PWI_BAN FROM T1HKN01 WHERE DB_PWI_BAN = ? AND DB_TKYSTA_YMM <= ? AND DB_TKYEND_YMM >= ? ",
                          Sub(dr) insurance = New Insurance(),
                          New OleDbParameter("DB_PWI_BAN", insuranceCode), New OleDbParameter("DB_TKYSTA_YMM", month), New OleDbParameter("DB_TKYEND_YMM", month))
            If insurance Is Nothing Then
                Throw New Global.DAO.EntityNotFoundException("該当する保険者は存在しません。")
            End If
            ' サービス種類 '' は区分支給限度、それ以外は種類支給限度（種類名はサービス種類マスタから）
            LedgerDB.Read(conn, "SELECT LMT.DB_SVSSYU_COD, LMT.DB_YKGJTIKBN_COD, LMT.DB_LMT_TNI, " &
                                "(SELECT MAX(CTR.DB_SVSSYURYK_KNJ) FROM T0CTR01 AS CTR WHERE CTR.DB_SVSSYU_COD = LMT.DB_SVSSYU_COD) AS DB_SVSSYURYK_KNJ " &
                                "FROM T1HKN02 AS LMT WHERE LMT.DB_PWI_BAN = ? AND LMT.DB_TKYSTA_YMM <= ? AND LMT.DB_TKYEND_YMM >= ? ",
                          Sub(dr)
                              Dim kind As String = LedgerDB.Str(dr, "DB_SVSSYU_COD")
                              Dim limits As Hashtable
                              If kind.Length = 0 Then
                                  limits = insurance.divisionPayLimitBase.limits
                              Else
                                  ' The InsuranceService is created from the first row of each
                                  ' kind. Later rows of that kind only add limits, and their kind
                                  ' name is ignored.
                                  If Not insurance.services.ContainsKey(kind) Then insurance.services.Add(kind, New InsuranceService(LedgerDB.Str(dr, "DB_SVSSYURYK_KNJ")))
                                  limits = CType(insurance.services(kind), InsuranceService).limits
                              End If
                              ' Keyed by care state code. A second row with the same kind and code
                              ' replaces the earlier limit instead of throwing, because the
                              ' Hashtable indexer overwrites.
                              limits(LedgerDB.Str(dr, "DB_YKGJTIKBN_COD")) = Global.DAO.DBUtil.ToLng(dr("DB_LMT_TNI"))
                          End Sub,
                          New OleDbParameter("LMT.DB_PWI_BAN", insuranceCode), New OleDbParameter("LMT.DB_TKYSTA_YMM", month), New OleDbParameter("LMT.DB_TKYEND_YMM", month))
            Return insurance
        End Function

    End Class

End Namespace
