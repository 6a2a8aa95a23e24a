' Stands in for the PDF export of GrapeCity ActiveReports section documents
' (GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport).
Imports GrapeCity.ActiveReports.Document

Namespace GrapeCity.ActiveReports.Export.Pdf.Section

    Public Class PdfExport
        ''' <summary>Writes the document's pages to a PDF file.</summary>
        Public Sub Export(ByVal document As SectionDocument, ByVal filePath As String)
        End Sub
    End Class

End Namespace
