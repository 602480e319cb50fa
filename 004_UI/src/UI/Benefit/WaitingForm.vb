' Draws a fixed 220 by 70 waiting panel onto the picture box on every paint, with a thick blue
' border, a light-blue fill and two lines of black text.
Namespace UI.Benefit

    Partial Public Class WaitingForm
        'パネルの外枠の幅
        Const PANEL_BORDER As Integer = 10

        Public Sub New()

            ' この呼び出しは、Windows フォーム デザイナで必要です。
            InitializeComponent()
            ' InitializeComponent() 呼び出しの後で初期化を追加します。

        End Sub
        Private Sub pctbox_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pctbox.Paint

            'パネルの外枠
            Dim flameBrush As New System.Drawing.Pen(Color.RoyalBlue, PANEL_BORDER)
            Dim paticularBrush As New System.Drawing.SolidBrush(Color.LightBlue)
            ' The 10-wide pen straddles the rectangle edge, so the fill inset by 5 gives a 210 by
            ' 60 area from (5,5) to (215,65) that meets the stroke's inner side.
            e.Graphics.DrawRectangle(flameBrush, 0, 0, 220, 70)
            e.Graphics.FillRectangle(paticularBrush, 5, 5, 220 - 2 * 5, 70 - 2 * 5)

            ' Charset 128 is the GDI Shift-JIS character set, matching the Japanese font name.
            Dim drawFont = New System.Drawing.Font("ＭＳ ゴシック", 11, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
            'データ取得中です。しばらくお待ちください。
            Dim textBrush As New SolidBrush(Color.Black)
            ' Both lines start 10 in from the left, at y 15 and 35, 20 apart inside the fill.
            e.Graphics.DrawString("データ取得中です。", drawFont, textBrush, PANEL_BORDER, 15)
            e.Graphics.DrawString("しばらくお待ちください。", drawFont, textBrush, PANEL_BORDER, 35)
            ' Every GDI object created in this handler is disposed here, since the handler runs
            ' again on every repaint.
            textBrush.Dispose()
            drawFont.Dispose()
            paticularBrush.Dispose()
            flameBrush.Dispose()
        End Sub

    End Class

End Namespace
