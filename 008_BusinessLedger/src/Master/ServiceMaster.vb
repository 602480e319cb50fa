Imports System.Data.OleDb
Imports Business.Ledger
Imports Business.Master.TO

Namespace Business.Master

    ''' <summary>
    ''' サービスコードマスタ（T1MST04 介護報酬サービスコード, T1MST06 居宅介護支援等の検索条件,
    ''' T1MST05 総合事業サービスコード, T1TNK01 総合事業の地域単価）。
    ''' </summary>
    Public Class ServiceMaster

        ''' <summary>
        ''' Created eagerly with the type; the instance holds no per-call state.
        ''' </summary>
        Private Shared singleton As New ServiceMaster

        ''' <summary>
        ''' Column list shared by every query that feeds AssembleCareService, which reads these
        ''' exact names; its trailing space lets "FROM" follow directly, and FindCareSupportServices
        ''' appends its join columns after it.
        ''' </summary>
        Private Const CareServiceColumns As String = "MST.DB_SVSSYU_COD, MST.DB_SVSKMK_COD, MST.DB_SVSRYK_KNJ, MST.DB_TNI_SUU, MST.DB_TNISKT_KBN, MST.DB_SYGRIT_SUU, MST.DB_GSI_KBN "

        Private Sub New()
        End Sub

        ''' <summary>ServiceMaster の Singleton インスタンスを取得する</summary>
        Public Shared Function GetInstance() As ServiceMaster
            Return singleton
        End Function

        ''' <summary>提供年月の1日に有効なサービスコード（無ければ Nothing）</summary>
        Public Function GetInvoiceCareService(ByVal serviceKindCode As String, ByVal serviceItemCode As String, ByVal yyyymm As String) As CareService
            ' Limits the search to the period valid on the first of the month and includes
            ' composite codes.
            Return GetCareService(serviceKindCode, serviceItemCode, yyyymm, False, True)
        End Function

        ''' <summary>
        ''' サービスコードを取得する（無ければ Nothing）。
        ''' </summary>
        ''' <param name="allPeriods">True なら適用期間を問わず、開始日の最も新しいもの</param>
        ''' <param name="withComposite">False なら合成コード（合成区分 "1"・"2"）を除く</param>
        Public Function GetCareService(ByVal serviceKindCode As String, ByVal serviceItemCode As String, ByVal serviceMonth As String, ByVal allPeriods As Boolean, ByVal withComposite As Boolean) As CareService
            ' The SQL is built in pieces, with the parameter list kept in step, because each "?"
            ' added needs its parameter appended in the same order.
            Dim sql As String = "SELECT " & CareServiceColumns & "FROM T1MST04 AS MST WHERE MST.DB_SVSSYU_COD = ? AND MST.DB_SVSKMK_COD = ? "
            Dim parameters As New List(Of OleDbParameter) From {New OleDbParameter("DB_SVSSYU_COD", serviceKindCode), New OleDbParameter("DB_SVSKMK_COD", serviceItemCode)}
            If Not allPeriods Then
                ' Both bounds are compared with the same first-of-month date; e.g. month 202404
                ' gives 20240401, so a code valid only from 20240415 is not found for that month.
                sql &= "AND MST.DB_TKYSTA_YMD <= ? AND MST.DB_TKYEND_YMD >= ? "
                parameters.Add(New OleDbParameter("DB_TKYSTA_YMD", FirstDay(serviceMonth)))
                parameters.Add(New OleDbParameter("DB_TKYEND_YMD", FirstDay(serviceMonth)))
            End If
            If Not withComposite Then
                ' IS NULL keeps rows that have no composite code, which NOT IN alone would drop
                ' because a comparison with NULL is never true.
                sql &= "AND (MST.DB_GSI_KBN IS NULL OR MST.DB_GSI_KBN NOT IN ('1','2')) "
            End If
            ' Newest start date first, so services(0) is the latest period; with allPeriods this
            ' picks the newest definition out of every period on record.
            sql &= "ORDER BY MST.DB_TKYSTA_YMD DESC "
            Dim services As IList = FindCareServices("サービスコード:" & serviceKindCode & serviceItemCode, sql, parameters.ToArray())
            If services.Count = 0 Then Return Nothing
            Return CType(services(0), CareService)
        End Function

        ''' <summary>
        ''' 居宅介護支援の条件に合うサービスコード（CareService）のリスト（項目コード順）。
        ''' </summary>
        Public Function GetCareSupportService2(ByVal serviceKindCode As String, ByVal serviceMonth As String, ByVal condition As CareSupportSearchConditionNursing2) As IList
            ' Both support searches hand the Hashtable of screen conditions to
            ' FindCareSupportServices and differ only in the condition type they accept.
            Return FindCareSupportServices(serviceKindCode, serviceMonth, condition.values)
        End Function

        ''' <summary>
        ''' 介護予防支援の条件に合うサービスコード（CareService）のリスト（項目コード順）。
        ''' </summary>
        Public Function GetCareSupportService(ByVal serviceKindCode As String, ByVal serviceMonth As String, ByVal condition As CareSupportSearchConditionPrevention2) As IList
            Return FindCareSupportServices(serviceKindCode, serviceMonth, condition.values)
        End Function

        ''' <summary>提供年月に有効な処遇改善加算のサービスコード（CareService）のリスト</summary>
        Public Function GetCareServiceMasterForSyoguksn(ByVal serviceMonth As String, ByVal serviceKindCode As String) As IList
            ' DB_SYG_FLG '1' selects the treatment-improvement addition codes; the list is in
            ' item-code order and is empty when none are valid.
            Return FindCareServices("処遇改善加算:" & serviceKindCode,
                                    "SELECT " & CareServiceColumns & "FROM T1MST04 AS MST WHERE MST.DB_SVSSYU_COD = ? AND MST.DB_SYG_FLG = '1' " &
                                    "AND MST.DB_TKYSTA_YMD <= ? AND MST.DB_TKYEND_YMD >= ? ORDER BY MST.DB_SVSKMK_COD ",
                                    New OleDbParameter("DB_SVSSYU_COD", serviceKindCode),
                                    New OleDbParameter("DB_TKYSTA_YMD", FirstDay(serviceMonth)), New OleDbParameter("DB_TKYEND_YMD", FirstDay(serviceMonth)))
        End Function

        ''' <summary>感染症特例で基本報酬の合計から除くサービスなら 0 以外（マスタに無いコードは 0）</summary>
        Public Function GetKaigoKansenTokureiService(ByVal serviceKindCode As String, ByVal serviceItemCode As String) As Integer
            ' MAX folds every period of the code into one value, so a code flagged in any period
            ' counts; the aggregate returns a single row, and a code with no rows gives NULL
            ' there.
            Return BusinessDataAccess.Read(Function(conn)
                    Dim result As Integer = 0
                    LedgerDB.Read(conn, "SELECT MAX(DB_KNSTOK_KBN) AS KNSTOK FROM T1MST04 WHERE DB_SVSSYU_COD = ? AND DB_SVSKMK_COD = ? ",
                                  Sub(dr) result = Global.DAO.DBUtil.ToInt(dr("KNSTOK")),
                                  New OleDbParameter("DB_SVSSYU_COD", serviceKindCode), New OleDbParameter("DB_SVSKMK_COD", serviceItemCode))
                    Return result
                End Function, "サービスコード:" & serviceKindCode & serviceItemCode)
        End Function

        ''' <summary>
        ''' 総合事業のサービスコード（保険者番号は6桁、8桁なら下6桁。"000000" は標準）。無ければ Nothing。
        ''' </summary>
        Public Function GetEnterpriseService(ByVal serviceKindCode As String, ByVal serviceItemCode As String, ByVal yyyymm As String, ByVal insuranceNo As String) As EnterpriseService
            ' An 8-digit number drops its first two digits, e.g. 12345678 gives 345678; any other
            ' length, or Nothing, is passed unchanged.
            Dim insuranceCode As String = If(insuranceNo IsNot Nothing AndAlso insuranceNo.Length = 8, insuranceNo.Substring(2), insuranceNo)
            Return BusinessDataAccess.Read(Function(conn)
                    Dim result As EnterpriseService = Nothing
                    LedgerDB.Read(conn, "SELECT DB_SVSRYK_KNJ, DB_TNI_SUU, DB_SGN_SUU, DB_YKG1JKY_KBN, DB_YKG2JKY_KBN, DB_YKG3JKY_KBN, DB_YKG4JKY_KBN, DB_YKG5JKY_KBN " &
                                        "FROM T1MST05 WHERE DB_PWI_BAN = ? AND DB_SVSSYU_COD = ? AND DB_SVSKMK_COD = ? AND DB_TKYSTA_YMD <= ? AND DB_TKYEND_YMD >= ? ",
                                  Sub(dr)
                                      ' Each matching row overwrites result, and the query has no
                                      ' ORDER BY, so with several matches the last row returned is
                                      ' kept.
                                      result = New EnterpriseService()
                                      result.serviceName = LedgerDB.Str(dr, "DB_SVSRYK_KNJ")
                                      result.unitage = Global.DAO.DBUtil.ToInt(dr("DB_TNI_SUU"))
                                      result.limitCount = Global.DAO.DBUtil.ToInt(dr("DB_SGN_SUU"))
                                      ' Columns DB_YKG1JKY_KBN to DB_YKG5JKY_KBN fill needOfCare
                                      ' indexes 0 to 4.
                                      For i As Integer = 1 To 5
                                          result.needOfCare(i - 1) = LedgerDB.Str(dr, "DB_YKG" & i & "JKY_KBN")
                                      Next
                                  End Sub,
                                  New OleDbParameter("DB_PWI_BAN", insuranceCode), New OleDbParameter("DB_SVSSYU_COD", serviceKindCode),
                                  New OleDbParameter("DB_SVSKMK_COD", serviceItemCode),
                                  New OleDbParameter("DB_TKYSTA_YMD", FirstDay(yyyymm)), New OleDbParameter("DB_TKYEND_YMD", FirstDay(yyyymm)))
                    Return result
                End Function, "総合事業サービスコード:" & serviceKindCode & serviceItemCode & " 保険者番号:" & insuranceCode)
        End Function

        ''' <summary>
        ''' 総合事業の地域単価。施設所在保険者（空・"000000" 以外）があればその保険者、無ければ利用者の保険者（下6桁）のもの。
        ''' 無ければ Nothing。
        ''' </summary>
        Public Function GetAFAreaPriceMaster(ByVal insuranceNo As String, ByVal ssHokensyaCd As String, ByVal serviceKindCode As String, ByVal serviceDate As String, ByVal areaType As String) As AreaPriceMaster
            Dim insuranceCode As String = ssHokensyaCd
            ' An empty, Nothing or "000000" facility insurer falls back to the user's insurer.
            ' E.g. ssHokensyaCd "" with insuranceNo 12345678 queries 345678, while ssHokensyaCd
            ' 131010 queries 131010 whatever insuranceNo is.
            If String.IsNullOrEmpty(insuranceCode) OrElse insuranceCode.Equals("000000") Then
                insuranceCode = If(insuranceNo.Length = 8, insuranceNo.Substring(2), insuranceNo)
            End If
            Return BusinessDataAccess.Read(Function(conn)
                    Dim result As AreaPriceMaster = Nothing
                    LedgerDB.Read(conn, "SELECT DB_KYKSYB_COD, DB_TNI_TNK FROM T1TNK01 WHERE DB_PWI_BAN = ? AND DB_SVSSYU_COD = ? AND DB_CIK_KBN = ? " &
                                        "AND DB_TKYSTA_YMD <= ? AND DB_TKYEND_YMD >= ? ",
                                  Sub(dr) result = New AreaPriceMaster(LedgerDB.Str(dr, "DB_KYKSYB_COD"), Global.DAO.DBUtil.ToInt(dr("DB_TNI_TNK"))),
                                  New OleDbParameter("DB_PWI_BAN", insuranceCode), New OleDbParameter("DB_SVSSYU_COD", serviceKindCode),
                                  New OleDbParameter("DB_CIK_KBN", areaType),
                                  New OleDbParameter("DB_TKYSTA_YMD", FirstDay(serviceDate)), New OleDbParameter("DB_TKYEND_YMD", FirstDay(serviceDate)))
                    Return result
                End Function, "地域単価 保険者番号:" & insuranceCode)
        End Function

        ''' <summary>年月（または日付）の1日 yyyymmdd</summary>
        Private Shared Function FirstDay(ByVal serviceMonth As String) As String
            ' Left cuts the value to six characters, so 20240415 and 202404 both give 20240401.
            Return Left(serviceMonth, 6) & "01"
        End Function

        ''' <summary>
        ''' 提供年月に有効な種類のサービスコードのうち、検索条件が1件以上あり、そのすべてが画面の条件
        ''' （値、またはリストならその要素）と一致するもの。
        ''' </summary>
        Private Function FindCareSupportServices(ByVal serviceKindCode As String, ByVal serviceMonth As String, ByVal values As Hashtable) As IList
            ' services keeps one entry per item code in query order; for each service, matched
            ' records whether every condition row read so far agreed with the screen values.
            Dim services As New List(Of CareService)
            Dim matched As New Dictionary(Of CareService, Boolean)
            BusinessDataAccess.Read(Function(conn)
                    ' The inner join returns one row per condition of each code, so a code with no
                    ' T1MST06 row never appears; ordering by item code keeps all conditions of one
                    ' code next to each other.
                    LedgerDB.Read(conn, "SELECT " & CareServiceColumns & ", JKN.DB_JKN_KMK, JKN.DB_JKN_VAL " &
                                        "FROM T1MST04 AS MST INNER JOIN T1MST06 AS JKN ON (JKN.DB_SVSSYU_COD = MST.DB_SVSSYU_COD AND JKN.DB_SVSKMK_COD = MST.DB_SVSKMK_COD) " &
                                        "WHERE MST.DB_SVSSYU_COD = ? AND MST.DB_TKYSTA_YMD <= ? AND MST.DB_TKYEND_YMD >= ? " &
                                        "ORDER BY MST.DB_SVSKMK_COD ",
                                  Sub(dr)
                                      Dim service As CareService = Nothing
                                      ' Because rows are grouped by item code, comparing with the
                                      ' last service added tells a further condition row of the
                                      ' same code from the first row of a new code.
                                      If services.Count > 0 AndAlso services(services.Count - 1).GetServiceItemCode().Equals(LedgerDB.Str(dr, "DB_SVSKMK_COD")) Then
                                          service = services(services.Count - 1)
                                      Else
                                          service = AssembleCareService(dr)
                                          services.Add(service)
                                          ' A new code starts as matched; the first condition that
                                          ' fails turns it off, and nothing turns it back on.
                                          matched(service) = True
                                      End If
                                      ' A condition item absent from values gives Nothing, and
                                      ' wanted.Equals(Nothing) is False, so that code is excluded.
                                      Dim value As Object = values(LedgerDB.Str(dr, "DB_JKN_KMK"))
                                      Dim wanted As String = LedgerDB.Str(dr, "DB_JKN_VAL")
                                      ' A list value matches when it contains the wanted string,
                                      ' e.g. {"1","3"} matches DB_JKN_VAL "3" but not "2"; a
                                      ' single value must equal the string, so a non-string value
                                      ' such as an Integer never matches.
                                      If TypeOf value Is IList Then
                                          If Not CType(value, IList).Contains(wanted) Then matched(service) = False
                                      ElseIf Not wanted.Equals(value) Then
                                          matched(service) = False
                                      End If
                                  End Sub,
                                  New OleDbParameter("MST.DB_SVSSYU_COD", serviceKindCode),
                                  New OleDbParameter("MST.DB_TKYSTA_YMD", FirstDay(serviceMonth)), New OleDbParameter("MST.DB_TKYEND_YMD", FirstDay(serviceMonth)))
                    ' The return value is not used; the results stay in services and matched,
                    ' which the lambda captures from this method.
                    Return True
                End Function, "検索条件 サービス種類:" & serviceKindCode & " 提供年月:" & serviceMonth)
            Dim result As IList = New ArrayList
            ' Filtering after the read keeps the result in item-code order.
            For Each service As CareService In services
                If matched(service) Then result.Add(service)
            Next
            Return result
        End Function

        Private Function FindCareServices(ByVal key As String, ByVal sql As String, ByVal ParamArray parameters() As OleDbParameter) As IList
            Return BusinessDataAccess.Read(Function(conn)
                    Dim result As IList = New ArrayList
                    ' One CareService per row, in the order the SQL returns them; an empty
                    ' ArrayList when nothing matches.
                    LedgerDB.Read(conn, sql, Sub(dr) result.Add(AssembleCareService(dr)), parameters)
                    Return result
                End Function, key)
        End Function

        ''' <summary>
        ''' Reads columns by name, so any query whose rows come here must select every column in
        ''' CareServiceColumns; both numeric columns go through DBUtil.ToInt.
        ''' </summary>
        Private Shared Function AssembleCareService(ByVal dr As IDataReader) As CareService
            Dim service As New CareService()
            service.SetServiceKindCode(LedgerDB.Str(dr, "DB_SVSSYU_COD"))
            service.SetServiceItemCode(LedgerDB.Str(dr, "DB_SVSKMK_COD"))
            service.SetServiceName(LedgerDB.Str(dr, "DB_SVSRYK_KNJ"))
            service.unitage = Global.DAO.DBUtil.ToInt(dr("DB_TNI_SUU"))
            service.unitageType = LedgerDB.Str(dr, "DB_TNISKT_KBN")
            service.unitageSyoguksn = Global.DAO.DBUtil.ToInt(dr("DB_SYGRIT_SUU"))
            ' combType keeps the raw composite code, e.g. "1" or "2" for the codes that
            ' GetCareService can exclude.
            service.combType = LedgerDB.Str(dr, "DB_GSI_KBN")
            Return service
        End Function

    End Class

End Namespace
