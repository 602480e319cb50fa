' ClaimYearDAO.vb は Business.Util.Logger / Business.Util.Resource を Imports して LogUtil・UIMessageResource
' を使う。ここではその名前を Util.Logger.LogUtil / Util.Resource.UIMessageResource（007）への委譲として置く。
' Friend にして他のプロジェクトから見えないようにする（見えると Business.* の中で Util.DateUtil などが
' Business.Util を指してしまう）。

Namespace Global.Business.Util.Logger

    ''' <summary>
    ''' エラーログ出力（Util.Logger.LogUtil へ委譲）。
    ''' </summary>
    Friend Class LogUtil

        Public Shared Sub WriteLog(ByVal ex As Exception, ByVal message As String)
            Global.Util.Logger.LogUtil.WriteLog(ex, message)
        End Sub

        Public Shared Sub WriteLog(ByVal ex As Exception, ByVal sql As String, ByVal param As Object)
            Global.Util.Logger.LogUtil.WriteLog(ex, sql, param)
        End Sub

    End Class

End Namespace

Namespace Global.Business.Util.Resource

    ''' <summary>
    ''' メッセージ表（Util.Resource.UIMessageResource へ委譲）。
    ''' </summary>
    Friend Class UIMessageResource

        Private Shared ReadOnly instance As New UIMessageResource()

        Public Shared Function GetInstance() As UIMessageResource
            Return instance
        End Function

        Public Function GetUIMessage(ByVal id As String) As Global.Util.Resource.UIMessage
            Return Global.Util.Resource.UIMessageResource.GetInstance().GetUIMessage(id)
        End Function

    End Class

End Namespace
