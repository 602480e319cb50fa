' Paints a fixed waiting message on pctbox: a thick blue frame, a light-blue inner fill, then two
' text lines, disposing each drawing resource after use.
Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit
Public Class WaitingForm

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub


    Private Sub pctbox_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pctbox.Paint

        Dim gra As System.Drawing.Graphics = e.Graphics()

        '外枠を描く
        Dim pen As New Pen(Color.RoyalBlue, 10)
        ' The 10-pixel pen straddles the edge, covering 5 pixels either side of 0..220 by 0..70.
        gra.DrawRectangle(pen, 0, 0, 220, 70)
        pen.Dispose()

        '外枠のサイズに合わせ色で塗りつぶす
        Dim b As New SolidBrush(Color.LightBlue)
        ' Covers 5..215 by 5..65, exactly inside the pen's inner edge.
        gra.FillRectangle(b, 5, 5, 210, 60)
        b.Dispose()

        'フォントの作成
        Dim f As New System.Drawing.Font("ＭＳ ゴシック", 11, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        gra.DrawString("データ取得中です。", f, Brushes.Black, 10, 15)
        gra.DrawString("しばらくお待ちください。", f, Brushes.Black, 10, 35)
        f.Dispose()

    End Sub
End Class
End Namespace
