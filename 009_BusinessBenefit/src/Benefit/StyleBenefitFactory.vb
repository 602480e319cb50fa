Imports Business.Benefit.TO
Imports Business.Ledger.MUser.TO

Namespace Business.Benefit

    ''' <summary>
    ''' 給付管理票（StyleBenefit）を作成・取得するファクトリークラスです。
    ''' </summary>
    Public Class StyleBenefitFactory

        ''' <summary>
        ''' Private constructor, because every member is Shared.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' 給付管理票を削除するための空の給付管理票を作成します。
        ''' </summary>
        ''' <param name="styleNo">様式番号</param>
        ''' <returns>給付管理票</returns>
        Public Shared Function GetBasicInfoBenefit(ByVal styleNo As String) As StyleBenefit
            ' Basic info is Nothing, so this style carries no key. DeleteStyle builds its own key
            ' from the creation record and does not use basicInfo.
            Return New StyleBenefit(Nothing, New ArrayList(), Nothing)
        End Function

        ''' <summary>
        ''' 新規の給付管理票を作成します（事業所はログイン事業所、作成日は本日）。
        ''' </summary>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <param name="invoiceYmmSeqNo">請求年月順序番号</param>
        ''' <param name="styleNo">様式番号</param>
        ''' <param name="user">利用者</param>
        ''' <returns>給付管理票</returns>
        Public Shared Function GetBasicInfoBenefit(ByVal serviceMonth As String _
                                                 , ByVal invoiceYmmSeqNo As Integer _
                                                 , ByVal styleNo As String _
                                                 , ByVal user As User) As IStyleBenefit

            ' Key fields (month, sequence number, style, user) come from CreateBasicInfo.
            Dim basic As BenefitBasicInfo = CreateBasicInfo(serviceMonth, invoiceYmmSeqNo, styleNo, user)
            ' Only new styles and copies get a making date set. Styles loaded through LoadStyle
            ' keep the stored date.
            basic.SetMakingDate()

            ' An empty row list, and a Nothing terminal that StyleBenefit replaces with a fresh
            ' one.
            Return New StyleBenefit(basic, New ArrayList(), Nothing)

        End Function

        ''' <summary>
        ''' 複製元の給付管理票の基本情報・明細情報を写した新規の給付管理票を作成します。
        ''' </summary>
        ''' <param name="serviceMonth">サービス提供年月</param>
        ''' <param name="invoiceYmmSeqNo">請求年月順序番号</param>
        ''' <param name="styleNo">様式番号</param>
        ''' <param name="user">利用者</param>
        ''' <param name="copySource">複製元の作成済み情報</param>
        ''' <returns>給付管理票</returns>
        Public Shared Function GetBasicInfoBenefit(ByVal serviceMonth As String _
                                                 , ByVal invoiceYmmSeqNo As Integer _
                                                 , ByVal styleNo As String _
                                                 , ByVal user As User _
                                                 , ByVal copySource As BenefitCreationInfo) As IStyleBenefit

            ' Built first: it serves as the key for both copy queries and as the fallback when no
            ' source basic row is found.
            Dim basic As BenefitBasicInfo = CreateBasicInfo(serviceMonth, invoiceYmmSeqNo, styleNo, user)

            Return BusinessDataAccess.Read(
                Function(con)
                    ' Both lookups receive the new key and the copy source, on the same
                    ' connection.
                    Dim copyBasic As BenefitBasicInfo = DAO.BenefitDAOFactory.GetBasicInfoBenefitDAO().FindCopyBasicBenefit(con, basic, copySource)
                    Dim copyDetails As IList = DAO.BenefitDAOFactory.GetDetailInfoBenefitDAO().FindCopyDetailBenefit(con, basic, copySource)

                    '複製元の内容を新規の給付管理票のキーで持つ
                    If copyBasic IsNot Nothing Then
                        ' Overwrites the copied key fields so that SaveStyle writes under the new
                        ' month, sequence number and style, not the source's.
                        copyBasic.SetServiceMonth(serviceMonth)
                        copyBasic.SetInvoiceYmmSeqNo(invoiceYmmSeqNo)
                        copyBasic.SetStyleNo(styleNo)
                        ' If copyBasic is Nothing, the fresh basic is kept, and the copied rows
                        ' are still returned with it.
                        basic = copyBasic
                    End If
                    ' Applied to whichever basic is used, so a copied basic does not keep the
                    ' source's making date.
                    basic.SetMakingDate()

                    ' StyleBenefit copies the row list and renumbers it from 1, so the source's
                    ' sequence numbers are not kept.
                    Return New StyleBenefit(basic, copyDetails, Nothing)
                End Function)

        End Function

        ''' <summary>
        ''' 作成済み（未送信）の給付管理票を編集用に開きます。
        ''' </summary>
        ''' <param name="info">作成済み情報</param>
        ''' <param name="user">利用者</param>
        ''' <returns>給付管理票</returns>
        Public Shared Function OpenBasicInfoBenefit(ByVal info As BenefitCreationInfo, ByVal user As User) As IStyleBenefit
            ' False selects FindDetailBenefit, the editable detail query in LoadStyle.
            Return BusinessDataAccess.Read(Function(con) LoadStyle(con, CreateKeyBasicInfo(info, user), False))
        End Function

        ''' <summary>
        ''' 作成済み（未送信・送信済み）の給付管理票を参照用に取得します。
        ''' </summary>
        ''' <param name="info">作成済み情報</param>
        ''' <param name="user">利用者</param>
        ''' <returns>給付管理票</returns>
        Public Shared Function ReferenceBasicInfoBenefit(ByVal info As BenefitCreationInfo, ByVal user As User) As IStyleBenefit
            ' True selects FindReferenceDetailBenefit. Everything else is the same as
            ' OpenBasicInfoBenefit.
            Return BusinessDataAccess.Read(Function(con) LoadStyle(con, CreateKeyBasicInfo(info, user), True))
        End Function

        ''' <summary>
        ''' 給付管理票（基本情報・明細情報・集計情報）を読み込みます。
        ''' </summary>
        ''' <param name="con">コネクション</param>
        ''' <param name="key">キー（事業所・サービス提供年月・請求年月順序番号・利用者・様式番号）の基本情報</param>
        ''' <param name="reference">参照用の明細情報を読む場合True</param>
        ''' <returns>給付管理票</returns>
        Friend Shared Function LoadStyle(ByVal con As IDbConnection, ByVal key As BenefitBasicInfo, ByVal reference As Boolean) As StyleBenefit

            ' All three reads use the same connection and the same key, whose fields come from
            ' CreateBasicInfo.
            Dim basic As BenefitBasicInfo = DAO.BenefitDAOFactory.GetBasicInfoBenefitDAO().FindBasicBenefit(con, key)
            Dim details As IList
            If reference Then
                details = DAO.BenefitDAOFactory.GetDetailInfoBenefitDAO().FindReferenceDetailBenefit(con, key)
            Else
                details = DAO.BenefitDAOFactory.GetDetailInfoBenefitDAO().FindDetailBenefit(con, key)
            End If
            ' If this returns Nothing, the StyleBenefit constructor substitutes an empty terminal.
            Dim terminal As BenefitTerminalInfo = DAO.BenefitDAOFactory.GetTerminalInfoBenefitDAO().FindTerminalBenefit(con, key)

            ' The constructor renumbers the loaded rows from 1 in the order the DAO returned them.
            Return New StyleBenefit(basic, details, terminal)

        End Function

        ''' <summary>
        ''' 作成済み情報と利用者から給付管理票のキーとなる基本情報を作成します。
        ''' </summary>
        Friend Shared Function CreateKeyBasicInfo(ByVal info As BenefitCreationInfo, ByVal user As User) As BenefitBasicInfo
            ' Maps the creation record's ServiceYmm to serviceMonth, ClaimYmmSeqNo to
            ' invoiceYmmSeqNo, and StyleNo to styleNo. Loads and deletes therefore use the same
            ' key shape as new styles.
            Return CreateBasicInfo(info.GetServiceYmm(), info.GetClaimYmmSeqNo(), info.GetStyleNo(), user)
        End Function

        ''' <summary>
        ''' 利用者とサービス提供年月から基本情報を作成し、請求年月順序番号と様式番号を設定します。
        ''' </summary>
        Private Shared Function CreateBasicInfo(ByVal serviceMonth As String _
                                              , ByVal invoiceYmmSeqNo As Integer _
                                              , ByVal styleNo As String _
                                              , ByVal user As User) As BenefitBasicInfo

            Dim basic As New BenefitBasicInfo(user, serviceMonth)
            ' The service month is passed to the constructor and then set again explicitly before
            ' the sequence number and style are filled.
            basic.SetServiceMonth(serviceMonth)
            basic.SetInvoiceYmmSeqNo(invoiceYmmSeqNo)
            basic.SetStyleNo(styleNo)

            Return basic

        End Function

    End Class

End Namespace
