' Stands in for the printing and viewing parts of GrapeCity ActiveReports: PrintExtension.Print and
' the Windows Forms viewer control (GrapeCity.ActiveReports.Viewer.Win.Viewer).
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports GrapeCity.ActiveReports.Document

Namespace GrapeCity.ActiveReports

    Public Class PrintExtension
        ''' <summary>Prints the document through its Printer, after a print dialog when asked.</summary>
        Public Shared Function Print(ByVal document As SectionDocument, ByVal showPrintDialog As Boolean, ByVal showPrintProgressDialog As Boolean) As Boolean
            Dim pd As PrintDocument = document.Printer
            If showPrintDialog Then
                Using dlg As New PrintDialog With {.Document = pd}
                    If dlg.ShowDialog() <> DialogResult.OK Then Return False
                End Using
            End If
            If Not showPrintProgressDialog Then pd.PrintController = New StandardPrintController
            pd.Print()
            Return True
        End Function
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Viewer.Win

    ''' <summary>Shows the pages of a document one below the other, scrolling when they do not fit.</summary>
    Public Class Viewer
        Inherits UserControl

        Private Const Gap As Integer = 10
        Private doc As SectionDocument

        Public Sub New()
            AutoScroll = True
            BackColor = Color.Gray
            DoubleBuffered = True
        End Sub

        Public Property Document As SectionDocument
            Get
                Return doc
            End Get
            Set(ByVal value As SectionDocument)
                doc = value
                Dim w As Integer = 0, h As Integer = Gap
                If doc IsNot Nothing Then
                    For Each p As Document.Section.Page In doc.Pages
                        w = Math.Max(w, CInt(p.Width * 96) + 2 * Gap)
                        h += CInt(p.Height * 96) + Gap
                    Next
                End If
                AutoScrollMinSize = New Size(w, h)
                Invalidate()
            End Set
        End Property

        ''' <summary>Runs the report unless it has already run, and shows its pages.</summary>
        Public Sub LoadDocument(ByVal report As SectionReport)
            If Not report.HasRun Then report.Run(False)
            Document = report.Document
        End Sub

        ''' <summary>
        ''' Each page is drawn at a fixed 96 pixels per inch, with no toolbar, zoom or page
        ''' navigation; the ActiveReports viewer provides all three.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If doc Is Nothing Then Return
            Dim top As Integer = Gap + AutoScrollPosition.Y
            For Each p As Document.Section.Page In doc.Pages
                Dim r As New Rectangle(Gap + AutoScrollPosition.X, top, CInt(p.Width * 96), CInt(p.Height * 96))
                If r.IntersectsWith(e.ClipRectangle) Then
                    e.Graphics.FillRectangle(Brushes.White, r)
                    Dim state As Drawing2D.GraphicsState = e.Graphics.Save()
                    e.Graphics.TranslateTransform(r.X, r.Y)
                    e.Graphics.ScaleTransform(96 / 72.0F, 96 / 72.0F)
                    p.Draw(e.Graphics)
                    e.Graphics.Restore(state)
                End If
                top += r.Height + Gap
            Next
        End Sub
    End Class

End Namespace
