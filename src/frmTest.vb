''' <summary>
''' Clicking Button1 draws an orange two-headed arrow and black text onto a new bitmap, then sets it
''' as PictureBox1's background image.
''' </summary>
Public Class frmTest
Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

    ' Matches PictureBox1's 500 by 500 size, so the background image fills the box exactly once.
    Dim b = New Bitmap(500, 500)
    Dim g = Graphics.FromImage(b)
    g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
    Dim p = New Pen(Brushes.Orange, 1)
    Dim f = New Font("Courier New", 12)
    Dim sb As SolidBrush
    sb = New SolidBrush(Color.Black)
    ' Arrow caps on both ends make the line drawn next a two-headed arrow.
    p.StartCap = Drawing2D.LineCap.ArrowAnchor
    p.EndCap = Drawing2D.LineCap.ArrowAnchor
    g.DrawLine(p, 0, 0, 0, 50)
    g.DrawString("TEST 800", f, sb, 25, 25)
    g.Dispose()
    p.Dispose()
    f.Dispose()
    sb.Dispose()
    ' The old image is disposed only after the swap, so the box never holds a disposed bitmap.
    Dim old = PictureBox1.BackgroundImage
    PictureBox1.BackgroundImage = b
    If old IsNot Nothing Then old.Dispose()

End Sub
End Class
