Namespace DAO

    ''' <summary>
    ''' コントロールマスタ系DAOのファクトリークラスです。
    ''' </summary>
    Public Class ControlMasterDAOFactory

        ''' <summary>
        ''' コード区分マスタ（Code1Name）DAOを取得します。
        ''' </summary>
        Public Shared Function GetCode1NameMasterDAO() As ICode1NameMasterDAO
            ' Each getter returns the DAO's shared singleton typed as its interface, so callers
            ' depend only on the interface and repeated calls give the same object.
            Return Code1NameMasterDAO.GetInstance()
        End Function

        ''' <summary>
        ''' コード区分マスタ（Code2Name）DAOを取得します。
        ''' </summary>
        Public Shared Function GetCode2NameMasterDAO() As ICode2NameMasterDAO
            ' This interface has no month-filtered FindByType, unlike the one returned for
            ' Code1Name.
            Return Code2NameMasterDAO.GetInstance()
        End Function

        ''' <summary>
        ''' 支給限度基準額マスタDAOを取得します。
        ''' </summary>
        Public Shared Function GetDivisionPayLimitMasterDAO() As IDivisionPayLimitMasterDAO
            Return DivisionPayLimitMasterDAO.GetInstance()
        End Function

        ''' <summary>
        ''' 域外利用支給限度基準額マスタDAOを取得します。
        ''' </summary>
        Public Shared Function GetExternalServiceKindPayLimitMasterDAO() As IExternalServiceKindPayLimitMasterDAO
            ' No setup call is needed before any getter; each DAO is created on first use and kept
            ' in its class's shared field.
            Return ExternalServiceKindPayLimitMasterDAO.GetInstance()
        End Function

        ''' <summary>
        ''' 識別番号マスタDAOを取得します。
        ''' </summary>
        Public Shared Function GetIdentificationNoMasterDAO() As IIdentificationNoMasterDAO
            Return IdentificationNoMasterDAO.GetInstance()
        End Function

        ''' <summary>
        ''' サービスコード検索要素マスタDAOを取得します。
        ''' </summary>
        Public Shared Function GetServiceCodeSearchTypeMasterDAO() As IServiceCodeSearchTypeMasterDAO
            Return ServiceCodeSearchTypeMasterDAO.GetInstance()
        End Function

        ''' <summary>
        ''' サービス単位数単価マスタDAOを取得します。
        ''' </summary>
        Public Shared Function GetServiceUnitPriceMasterDAO() As IServiceUnitPriceMasterDAO
            Return ServiceUnitPriceMasterDAO.GetInstance()
        End Function

    End Class

End Namespace
