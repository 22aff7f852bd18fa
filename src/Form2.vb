' Sizes the form to its picture box and, on each paint, draws the picture box's bitmap onto the
' form with the colour of its top-left pixel keyed out as transparent.
Imports System.Drawing.Imaging

Public Class Form2

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The picture box sits at the form's origin, so the form's height and width set below
        ' match the image's bounds.
        PictureBox1.Left = 0
        PictureBox1.Top = 0
        Me.Height = PictureBox1.Height
        Me.Width = PictureBox1.Width
        Me.Show()
    End Sub
    Private Sub Form2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim bmp As Bitmap = DirectCast(PictureBox1.Image, Bitmap)
        Dim pix As Color = bmp.GetPixel(0, 0)
        ' MakeTransparent changes the bitmap held by PictureBox1 itself, not a copy, so the colour
        ' stays keyed out on every later paint.
        bmp.MakeTransparent(pix)
        Dim imgAttr As New ImageAttributes
        imgAttr.SetColorKey(bmp.GetPixel(0, 0), bmp.GetPixel(0, 0))
        e.Graphics.DrawImage(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height), 0, 0, bmp.Width, bmp.Height, GraphicsUnit.Pixel, imgAttr)
        imgAttr.Dispose()
        Return
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub
End Class
