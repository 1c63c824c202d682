' Stand-in for the part of PDFsharp's GDI+ build that Report.printPDF uses and the served Core build
' lacks: XGraphics.DrawRectangle of a System.Drawing.Rectangle and XGraphics.DrawImage of a Bitmap,
' handed on to the Core build's XRect and XImage. It also gives the Core build its fonts, which it
' cannot read through gdi32 under Mono: Debian's DejaVu Sans from fonts-dejavu-core.
Imports System.IO
Imports System.Runtime.CompilerServices
Imports PdfSharp.Fonts

Namespace Global.PdfSharp.Drawing

    Public Module XGraphicsGdiExtensions

        ''' <summary>
        ''' Runs before the first call below, and so before printPDF makes its first XFont.
        ''' </summary>
        Sub New()
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New DejaVuFontResolver()
        End Sub

        <Extension()>
        Public Sub DrawRectangle(ByVal gfx As XGraphics, ByVal pen As XPen, ByVal rect As System.Drawing.Rectangle)
            gfx.DrawRectangle(pen, New XRect(rect.X, rect.Y, rect.Width, rect.Height))
        End Sub

        <Extension()>
        Public Sub DrawImage(ByVal gfx As XGraphics, ByVal image As System.Drawing.Bitmap, ByVal x As Double, ByVal y As Double)
            Dim ms As New MemoryStream()
            image.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
            ms.Position = 0
            gfx.DrawImage(XImage.FromStream(ms), x, y)
        End Sub
    End Module

    Friend Class DejaVuFontResolver
        Implements IFontResolver

        Public Function ResolveTypeface(ByVal familyName As String, ByVal isBold As Boolean, ByVal isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo(If(isBold, "DejaVuSans-Bold", "DejaVuSans"))
        End Function

        Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
            Return File.ReadAllBytes("/usr/share/fonts/truetype/dejavu/" & faceName & ".ttf")
        End Function
    End Class
End Namespace
