' Stands in for the PDF export of GrapeCity ActiveReports section documents
' (GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport). The PDF itself is written by PDFsharp.
Imports System.Drawing
Imports System.IO
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Namespace GrapeCity.ActiveReports.Export.Pdf.Section

    Public Class PdfExport
        ''' <summary>Writes the document's pages to a PDF file, one PDF page each.</summary>
        Public Sub Export(ByVal document As SectionDocument, ByVal filePath As String)
            SyncLock GetType(PdfExport)
                If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New FileFontResolver
            End SyncLock
            Using pdf As New PdfDocument
                For Each p As Page In document.Pages
                    Dim pp As PdfPage = pdf.AddPage()
                    pp.Width = XUnit.FromInch(p.Width)
                    pp.Height = XUnit.FromInch(p.Height)
                    Using g As XGraphics = XGraphics.FromPdfPage(pp)
                        For Each it As PageItem In p.Items
                            If it.IsLine Then
                                g.DrawLine(New XPen(XColors.Black, it.Size), it.X * 72, it.Y * 72, (it.X + it.W) * 72, (it.Y + it.H) * 72)
                            Else
                                Dim fs As XFontStyleEx = If(it.Bold, XFontStyleEx.Bold, XFontStyleEx.Regular) Or If(it.Italic, XFontStyleEx.Italic, XFontStyleEx.Regular)
                                Dim fmt As XStringFormat = XStringFormats.TopLeft
                                If it.Align = StringAlignment.Center Then fmt = XStringFormats.TopCenter
                                If it.Align = StringAlignment.Far Then fmt = XStringFormats.TopRight
                                ' Every text item is set in DejaVu Sans whatever font the report
                                ' names. In ActiveReports, each control's own font is used.
                                Dim f As New XFont("DejaVu Sans", it.Size, fs)
                                Dim size As Single
                                Dim lines As List(Of String) = it.Fit(Function(t) g.MeasureString(t, f).Width, size)
                                f = New XFont("DejaVu Sans", size, fs)
                                For i As Integer = 0 To lines.Count - 1
                                    g.DrawString(lines(i), f, XBrushes.Black, New XRect(it.X * 72, it.Y * 72 + i * size * 1.2, it.W * 72, size * 1.2), fmt)
                                Next
                            End If
                        Next
                    End Using
                Next
                pdf.Save(filePath)
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' Gives PDFsharp the DejaVu Sans font files for every family (PDFsharp finds no system fonts
    ''' on Linux); italic is slanted by PDFsharp.
    ''' </summary>
    Friend Class FileFontResolver
        Implements IFontResolver

        Private Const Folder As String = "/usr/share/fonts/truetype/dejavu/"

        Public Function ResolveTypeface(ByVal familyName As String, ByVal bold As Boolean, ByVal italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo(If(bold, "DejaVuSans-Bold", "DejaVuSans"), False, italic)
        End Function

        Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
            Return File.ReadAllBytes(Folder & faceName & ".ttf")
        End Function
    End Class

End Namespace
