' Maps a service kind code and month to a flag. Kind "46" returns -1 without any lookup. Otherwise
' a new data controller fetches the login office's service for that kind and month, and the result
' is 1 when both area and scale statuses are "2", else 0.
Option Explicit On
Option Strict On

Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit

    Partial Public Class InvoiceSevenUserListControl
        Inherits System.Windows.Forms.UserControl

        Partial Private Class LittleOfficeInfo

            Friend Shared Function GetLittleOfficeCodeName(ByVal serviceKindCode As String, ByVal serviceMonth As String) As Integer

                ' Runs before any data access; a Nothing kind code throws here.
                If serviceKindCode.Equals("46") Then
                    Return -1
                End If

                Dim dataCtrl As New Solratra.Zalvaria.Jigyosyo.Controller.Benefit.DataController
                Dim office As Solratra.Zalvaria.Jigyosyo.Business.Ledger.MOffice.TO.Office = dataCtrl.GetLoginOffice()
                Dim os As Solratra.Zalvaria.Jigyosyo.Business.Ledger.MOffice.TO.OfficeService = office.GetOfficeService(serviceKindCode, serviceMonth)

                '地域包括、小規模がONの場合の処理
                If os.GetAreaStatus().Equals("2") And os.GetScaleStatus().Equals("2") Then
                    ' Non-short-circuit And, so both status getters always run.
                    Return 1
                End If

                ' For example, area "2" with scale "1" yields 0.
                Return 0
            End Function
        End Class

    End Class

End Namespace
