' Constructs the benefit user-list control by setting its shared state fields to starting values
' and then building the designer-generated child controls, in that order.
Imports Solratra.Zalvaria.Jigyosyo.DataAccess.Benefit
Imports Solratra.Zalvaria.Jigyosyo.TransferObject.Benefit
Imports Solratra.Zalvaria.Jigyosyo.TransferObject.Common
Imports Solratra.Zalvaria.Jigyosyo.Business.Benefit
Imports Solratra.Zalvaria.Jigyosyo.Business.Common
Imports Solratra.Zalvaria.Jigyosyo.Display.Common
Imports Solratra.Zalvaria.Jigyosyo.DataAccess.Common
Imports Solratra.Zalvaria.Jigyosyo.UI.Common
Imports Solratra.Zalvaria.Jigyosyo.Common
Imports Solratra.Zalvaria.Jigyosyo.UI.Benefit.Logic

Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
Partial Public Class InvoiceSevenUserListControl
    Inherits System.Windows.Forms.UserControl

    Sub New()

        ' These fields are assigned before InitializeComponent, so they already hold these values
        ' while the designer code runs.
        observable = New UIObservable()
        editting = False
        beforeInvoiceSevenActiveRow = 0
        afterInvoiceSevenActiveRow = 0
        offerService = Nothing
        resultInvoiceSeven = True
        tabBeforeDispMode = True
        ' The sort column is stored as the string "1" with the flag set to True.
        beforeSortColumn = "1"
        beforeSortFlag = True

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

End Class
End Namespace
