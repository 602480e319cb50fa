Imports System.Data.OleDb
Imports Business.Ledger.MOffice.TO

Namespace Business.Ledger.MOffice

    ''' <summary>
    ''' 事業所台帳。事業所は初回の参照で読み込んで保持し、呼出し毎に別オブジェクトを返す
    ''' （事業所種別のセットが他の利用者の明細に及ばないように）。
    ''' </summary>
    Public Class OfficeLedger

        ''' <summary>
        ''' Loads offices with their services and care managers and keeps them in a process-wide
        ''' cache. OfficeLedger is an eagerly created singleton. GetOffice fills the offices
        ''' Hashtable on the first request through OfficeLedgerDAO.FindOffice, serves later requests
        ''' from it, and returns a shallow copy each time. GetLoginOffice returns Nothing until
        ''' SetLoginOfficeNo has been called.
        ''' </summary>
        Private Shared singleton As New OfficeLedger
        ''' <summary>
        ''' Maps an office number to its loaded Office, or to Nothing for a number that was not
        ''' found, so each unknown number is also queried only once. Entries are never removed here,
        ''' so later database changes are not seen by this instance.
        ''' </summary>
        Private offices As New Hashtable
        Private loginOfficeNo As String = Nothing

        Private Sub New()
        End Sub

        ''' <summary>OfficeLedger の Singleton インスタンスを取得する</summary>
        Public Shared Function GetInstance() As OfficeLedger
            Return singleton
        End Function

        ''' <summary>ログイン事業所番号のセット（プログラム開始時に設定 LoginOfficeNo から）</summary>
        Public Sub SetLoginOfficeNo(ByVal officeNo As String)
            Me.loginOfficeNo = officeNo
        End Sub

        ''' <summary>ログイン事業所の取得（未設定・未登録は Nothing）</summary>
        Public Function GetLoginOffice() As Office
            Return GetOffice(loginOfficeNo)
        End Function

        ''' <summary>事業所の取得（未登録は Nothing）</summary>
        Public Function GetOffice(ByVal officeNo As String) As Office
            If officeNo Is Nothing Then Return Nothing
            ' The lock covers the check, the database read and the copy. Two threads asking for
            ' the same uncached number therefore cannot both call Add, which would throw on the
            ' duplicate key. It also makes every lookup wait while a read is in progress.
            SyncLock offices
                If Not offices.ContainsKey(officeNo) Then
                    offices.Add(officeNo, BusinessDataAccess.Read(Function(conn) OfficeLedgerDAO.FindOffice(conn, officeNo), "事業所番号:" & officeNo))
                End If
                Dim office As Office = CType(offices(officeNo), Office)
                ' A cached Nothing is returned as is, since there is nothing to copy.
                If office Is Nothing Then Return Nothing
                ' The copy lets a caller change businessOfficeType without affecting the cached
                ' Office. Its officeServices and careManagers lists are the same instances as the
                ' cache's.
                Return office.Copy()
            End SyncLock
        End Function

        ''' <summary>全事業所（Office）のリスト（事業所番号順）</summary>
        Public Function GetOffices() As IList
            Dim result As IList = New ArrayList
            ' All numbers come from one query. Each office then goes through GetOffice, so every
            ' uncached office costs one more read, and each element is a fresh copy.
            For Each officeNo As String In BusinessDataAccess.Read(Function(conn) OfficeLedgerDAO.FindOfficeNos(conn))
                result.Add(GetOffice(officeNo))
            Next
            Return result
        End Function

    End Class

    ''' <summary>
    ''' 事業所台帳（T2JGY01 事業所, T2JGY02 事業所サービス, T2JGY03 介護支援専門員）の読み込み。
    ''' </summary>
    Friend NotInheritable Class OfficeLedgerDAO

        Private Sub New()
        End Sub

        Friend Shared Function FindOffice(ByVal conn As IDbConnection, ByVal officeNo As String) As Office
            Dim office As Office = Nothing
            LedgerDB.Read(conn, "SELECT DB_JGS_BAN, DB_JGS_KNJ, DB_KYTSVPMAK_KBN FROM T2JGY01 WHERE DB_JGS_BAN = ? ",
                          Sub(dr) office = New Office(LedgerDB.Str(dr, "DB_JGS_BAN"), LedgerDB.Str(dr, "DB_JGS_KNJ"), LedgerDB.Str(dr, "DB_KYTSVPMAK_KBN")),
                          New OleDbParameter("DB_JGS_BAN", officeNo))
            If office Is Nothing Then Return Nothing
            ' Ordered by kind and start month. Office.GetOfficeService returns the first match, so
            ' for overlapping periods of one kind the earliest start wins. The flag becomes True
            ' only for "1".
            LedgerDB.Read(conn, "SELECT DB_SVSSYU_COD, DB_TKYSTA_YMM, DB_TKYEND_YMM, DB_TKTJGS_KBN, DB_CIK_KBN, DB_CSK_KBN, DB_KIB_KBN, DB_SYG_FLG " &
                                "FROM T2JGY02 WHERE DB_JGS_BAN = ? ORDER BY DB_SVSSYU_COD, DB_TKYSTA_YMM ",
                          Sub(dr) office.officeServices.Add(New OfficeService(LedgerDB.Str(dr, "DB_SVSSYU_COD"), LedgerDB.Str(dr, "DB_TKYSTA_YMM"),
                                                                            LedgerDB.Str(dr, "DB_TKYEND_YMM"), LedgerDB.Str(dr, "DB_TKTJGS_KBN"),
                                                                            LedgerDB.Str(dr, "DB_CIK_KBN"), LedgerDB.Str(dr, "DB_CSK_KBN"),
                                                                            LedgerDB.Str(dr, "DB_KIB_KBN"), LedgerDB.Str(dr, "DB_SYG_FLG") = "1")),
                          New OleDbParameter("DB_JGS_BAN", officeNo))
            LedgerDB.Read(conn, "SELECT DB_CCM_BAN, DB_CCM_KNJ FROM T2JGY03 WHERE DB_JGS_BAN = ? ORDER BY DB_CCM_BAN ",
                          Sub(dr) office.careManagers.Add(New CareManager(LedgerDB.Str(dr, "DB_CCM_BAN"), LedgerDB.Str(dr, "DB_CCM_KNJ"), officeNo)),
                          New OleDbParameter("DB_JGS_BAN", officeNo))
            Return office
        End Function

        Friend Shared Function FindOfficeNos(ByVal conn As IDbConnection) As IList
            Dim result As IList = New ArrayList
            LedgerDB.Read(conn, "SELECT DB_JGS_BAN FROM T2JGY01 ORDER BY DB_JGS_BAN ", Sub(dr) result.Add(LedgerDB.Str(dr, "DB_JGS_BAN")))
            Return result
        End Function

        ''' <summary>
        ''' 事業所の提供年月に有効なサービス種類から、識別番号（T0CTR01）を経て作成できる様式番号（T0SKB01）を求める。
        ''' </summary>
        Friend Shared Function FindAvailableStyles(ByVal officeNo As String, ByVal identificationNo As String, ByVal yyyymm As String) As IList
            ' Every table's validity range must contain the month, so a style appears only when
            ' the office service, the control row and the style row are all valid then. DISTINCT
            ' merges styles reached through several service kinds.
            Dim month As String = Left(yyyymm, 6)
            Dim sql As String = "SELECT DISTINCT SKB.DB_YSK_BAN " &
                                "FROM T2JGY02 AS JGY " &
                                "INNER JOIN T0CTR01 AS CTR ON (CTR.DB_SVSSYU_COD = JGY.DB_SVSSYU_COD) " &
                                "INNER JOIN T0SKB01 AS SKB ON (SKB.DB_SKB_BAN = CTR.DB_KKNJHOSKB_BAN) " &
                                "WHERE JGY.DB_JGS_BAN = ? AND CTR.DB_KKNJHOSKB_BAN = ? " &
                                "AND JGY.DB_TKYSTA_YMM <= ? AND JGY.DB_TKYEND_YMM >= ? " &
                                "AND CTR.DB_TKYSTA_YMM <= ? AND CTR.DB_TKYEND_YMM >= ? " &
                                "AND SKB.DB_TKYSTA_YMM <= ? AND SKB.DB_TKYEND_YMM >= ? " &
                                "ORDER BY SKB.DB_YSK_BAN "
            Return BusinessDataAccess.Read(Function(conn)
                    Dim result As IList = New ArrayList
                    ' Bound by position: office number, identification number, then the month six
                    ' times for the three start and end pairs.
                    LedgerDB.Read(conn, sql, Sub(dr) result.Add(LedgerDB.Str(dr, "DB_YSK_BAN")),
                                  New OleDbParameter("JGY.DB_JGS_BAN", officeNo), New OleDbParameter("CTR.DB_KKNJHOSKB_BAN", identificationNo),
                                  New OleDbParameter("JGY.DB_TKYSTA_YMM", month), New OleDbParameter("JGY.DB_TKYEND_YMM", month),
                                  New OleDbParameter("CTR.DB_TKYSTA_YMM", month), New OleDbParameter("CTR.DB_TKYEND_YMM", month),
                                  New OleDbParameter("SKB.DB_TKYSTA_YMM", month), New OleDbParameter("SKB.DB_TKYEND_YMM", month))
                    Return result
                End Function, "事業所番号:" & officeNo & " 識別番号:" & identificationNo)
        End Function

    End Class

End Namespace
