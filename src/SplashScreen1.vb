Imports System.Drawing.Drawing2D

Public NotInheritable Class SplashScreen1

    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The designer text is used as the format string, so the version appears only where that
        ' text holds a {0} placeholder.
        Me.lblVersion.Text = System.String.Format(lblVersion.Text, My.Application.Info.Version.ToString)

    End Sub
    ''' <summary>
    ''' Fills the whole of Panel2 with a gradient through a Graphics of its own, not the paint
    ''' event's, and disposes both that Graphics and the brush before returning.
    ''' </summary>
    Private Sub DrawGradient(ByVal color1 As Color, ByVal color2 As Color, ByVal mode As Drawing2D.LinearGradientMode)

        Dim rect As New RectangleF(0, 0, Me.Panel2.Width, Me.Panel2.Height)
        Dim gbrush As New LinearGradientBrush(rect, color1, color2, mode)
        Dim g As Graphics = Me.Panel2.CreateGraphics()
        g.FillRectangle(gbrush, rect)
        g.Dispose()
        gbrush.Dispose()
    End Sub
    ''' <summary>
    ''' The brush's gradient spans a 100x19 rectangle at the origin and repeats beyond it, so text
    ''' placed at (52,70) looks uniform only when both colours are equal, as in the call from
    ''' Panel2_Paint.
    ''' </summary>
    Private Sub DrawCopyright(ByVal copyright As String, ByVal color1 As Color, ByVal color2 As Color, ByVal mode As Drawing2D.LinearGradientMode)

        Dim rect As New RectangleF(0, 0, 100, 19)
        Dim gbrush As New LinearGradientBrush(rect, color1, color2, mode)
        Dim g As Graphics = Me.Panel2.CreateGraphics()
        ' The size is in pixels, so the text stays 12 pixels high whatever the screen DPI.
        Dim font As New Font("Verdana", 12.0, FontStyle.Regular, GraphicsUnit.Pixel)
        g.DrawString(copyright, font, gbrush, 52, 70)
        g.Dispose()
        font.Dispose()
        gbrush.Dispose()
    End Sub
    Private Sub DrawSplashImage(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim bm As Bitmap = ResourceImages.GetBitmap14()
        ' The pixel at (1,1) is taken as the background colour, so the bitmap must be at least 2x2
        ' pixels.
        bm.MakeTransparent(bm.GetPixel(1, 1))
        e.Graphics.DrawImage(bm, 135, 10)

    End Sub

    Private Sub Panel2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint
        DrawGradient(Drawing.Color.FromArgb(210, 242, 255), Drawing.Color.FromArgb(0, 142, 255), LinearGradientMode.Horizontal)
        DrawSplashImage(e)
        DrawCopyright(My.Application.Info.Copyright, Color.Black, Color.Black, LinearGradientMode.Vertical)
    End Sub
End Class
