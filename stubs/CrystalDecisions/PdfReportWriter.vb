' Part of the report renderer's stand-in (CrystalDecisions.CrystalReports.Engine): writes a report's text
' to a PDF file through the PDFsharp package, with the fonts that the package itself ships.
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Namespace CrystalDecisions.CrystalReports.Engine

    ''' <summary>Writes a title and text lines on A4 pages, wrapping long lines and adding pages as needed.</summary>
    Friend Class PdfReportWriter
        Private Const Margin As Double = 40

        Public Shared Sub Write(ByVal title As String, ByVal lines As List(Of String), ByVal fileName As String)
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New PackageFonts
            Dim titleFont As New XFont("Segoe WP", 14, XFontStyleEx.Bold)
            Dim font As New XFont("Segoe WP", 9)
            Dim lineHeight As Double = font.GetHeight()
            Using document As New PdfDocument
                document.Info.Title = title
                Dim page As PdfPage = document.AddPage()
                Dim gfx As XGraphics = XGraphics.FromPdfPage(page)
                gfx.DrawString(title, titleFont, XBrushes.Black, Margin, Margin, XStringFormats.TopLeft)
                Dim y As Double = Margin + titleFont.GetHeight() * 2
                Dim width As Double = page.Width.Point - 2 * Margin
                For Each line As String In lines
                    For Each part As String In Wrap(gfx, line, font, width)
                        If y + lineHeight > page.Height.Point - Margin Then
                            gfx.Dispose()
                            page = document.AddPage()
                            gfx = XGraphics.FromPdfPage(page)
                            y = Margin
                        End If
                        gfx.DrawString(part, font, XBrushes.Black, Margin, y, XStringFormats.TopLeft)
                        y += lineHeight
                    Next
                Next
                gfx.Dispose()
                document.Save(fileName)
            End Using
        End Sub

        ''' <summary>Cuts a line into pieces no wider than width, at a space where there is one.</summary>
        Private Shared Function Wrap(ByVal gfx As XGraphics, ByVal line As String, ByVal font As XFont, ByVal width As Double) As List(Of String)
            Dim parts As New List(Of String)
            Do While line.Length > 1 AndAlso gfx.MeasureString(line, font).Width > width
                Dim cut As Integer = line.Length - 1
                While cut > 1 AndAlso gfx.MeasureString(line.Substring(0, cut), font).Width > width
                    cut -= 1
                End While
                Dim space As Integer = line.LastIndexOf(" "c, cut - 1, cut - 1)
                If space > 0 Then cut = space + 1
                parts.Add(line.Substring(0, cut))
                line = line.Substring(cut)
            Loop
            parts.Add(line)
            Return parts
        End Function
    End Class

    ''' <summary>Gives every font family the Segoe WP faces that ship in the PDFsharp package (no system fonts needed).</summary>
    Friend Class PackageFonts
        Implements IFontResolver

        Public Function ResolveTypeface(ByVal familyName As String, ByVal bold As Boolean, ByVal italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo(If(bold, "SegoeWPBold", "SegoeWP"))
        End Function

        Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
            Return If(faceName = "SegoeWPBold", PdfSharp.WPFonts.FontDataHelper.SegoeWPBold, PdfSharp.WPFonts.FontDataHelper.SegoeWP)
        End Function
    End Class

End Namespace
