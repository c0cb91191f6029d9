' Part of the Stimulsoft Reports stand-in (see StiReport.vb): writes plain text as an A4 PDF with
' PDFsharp, in DejaVu Sans Mono from Debian's fonts-dejavu-core.

Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

''' <summary>
''' Draws text, split on line feeds, onto A4 pages in 8-point DejaVu Sans Mono with 40-point
''' margins, adding pages until every line is placed; the resolver ignores the requested family and
''' italic.
''' </summary>
Friend Module PdfText

    Friend Const FontFolder As String = "/usr/share/fonts/truetype/dejavu"

    ''' <summary>Serves every family PDFsharp asks for from DejaVu Sans Mono, regular or bold.</summary>
    Private Class DejaVuResolver
        Implements IFontResolver

        Public Function ResolveTypeface(ByVal familyName As String, ByVal bold As Boolean, ByVal italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo(If(bold, "DejaVuSansMono-Bold", "DejaVuSansMono"))
        End Function

        Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
            Return System.IO.File.ReadAllBytes(System.IO.Path.Combine(FontFolder, faceName & ".ttf"))
        End Function
    End Class

    Friend Sub Write(ByVal text As String, ByVal path As String)
        SyncLock GetType(PdfText)
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New DejaVuResolver
        End SyncLock
        Dim lines As String() = text.Split(ControlChars.Lf)
        Using doc As New PdfDocument
            Dim font As New XFont("DejaVu Sans Mono", 8)
            Dim lineHeight As Double = font.GetHeight() * 1.1
            Dim n As Integer = 0
            Do
                Dim page As PdfPage = doc.AddPage()
                page.Size = PdfSharp.PageSize.A4
                Using g As XGraphics = XGraphics.FromPdfPage(page)
                    Dim y As Double = 40
                    While n < lines.Length AndAlso y + lineHeight <= page.Height.Point - 40
                        g.DrawString(lines(n), font, XBrushes.Black, 40, y, XStringFormats.TopLeft)
                        y += lineHeight
                        n += 1
                    End While
                End Using
            Loop While n < lines.Length
            doc.Save(path)
        End Using
    End Sub

End Module
