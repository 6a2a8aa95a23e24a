' Stands in for the document a GrapeCity ActiveReports section report produces
' (GrapeCity.ActiveReports.Document.SectionDocument with its pages and printer, and the
' GrapeCity.ActiveReports.Document.Section namespace the reports import).
Imports System.Drawing
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports.Document.Section

Namespace GrapeCity.ActiveReports.Document

    ''' <summary>The pages a report run laid out; Printer prints them.</summary>
    Public Class SectionDocument
        Public ReadOnly Property Pages As New List(Of Page)

        ''' <summary>A PrintDocument that prints the pages to the default printer.</summary>
        Public ReadOnly Property Printer As PrintDocument
            Get
                Return New PagePrinter(Me)
            End Get
        End Property
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Document.Section

    ''' <summary>One laid-out page: its paper size in inches and the text and lines on it.</summary>
    Public Class Page
        Friend ReadOnly Width As Single
        Friend ReadOnly Height As Single
        Friend ReadOnly Items As New List(Of PageItem)
        ' Where the body starts below the page header, in inches from the top of the paper.
        Friend BodyTop As Single

        Friend Sub New(ByVal width As Single, ByVal height As Single)
            Me.Width = width
            Me.Height = height
        End Sub

        ''' <summary>Draws the page on a Graphics whose world unit is the point, origin at the paper's top left.</summary>
        Friend Sub Draw(ByVal g As Graphics)
            For Each it As PageItem In Items
                If it.IsLine Then
                    Using pen As New Pen(Color.Black, it.Size)
                        g.DrawLine(pen, it.X * 72, it.Y * 72, (it.X + it.W) * 72, (it.Y + it.H) * 72)
                    End Using
                Else
                    Dim fs As FontStyle = If(it.Bold, FontStyle.Bold, FontStyle.Regular) Or If(it.Italic, FontStyle.Italic, FontStyle.Regular)
                    Dim size As Single
                    Dim lines As List(Of String)
                    Using f As New Font(FontFamily.GenericSansSerif, it.Size, fs, GraphicsUnit.World)
                        lines = it.Fit(Function(t) g.MeasureString(t, f, PointF.Empty, StringFormat.GenericTypographic).Width, size)
                    End Using
                    Using f As New Font(FontFamily.GenericSansSerif, size, fs, GraphicsUnit.World),
                          sf As New StringFormat(StringFormatFlags.NoWrap Or StringFormatFlags.NoClip)
                        sf.Alignment = it.Align
                        For i As Integer = 0 To lines.Count - 1
                            g.DrawString(lines(i), f, Brushes.Black, New RectangleF(it.X * 72, it.Y * 72 + i * size * 1.2F, it.W * 72, size * 1.2F), sf)
                        Next
                    End Using
                End If
            Next
        End Sub
    End Class

    ''' <summary>A text box (Size in points) or a line (Size is its weight) on a page, positions in inches.</summary>
    Friend Class PageItem
        Friend IsLine As Boolean
        Friend Text As String
        Friend X, Y, W, H As Single
        Friend Size As Single = 10
        Friend Bold, Italic As Boolean
        Friend Align As StringAlignment = StringAlignment.Near

        ''' <summary>
        ''' Splits the text into lines for its box, given the width in points of a string at Size. The
        ''' layouts were drawn for narrower fonts: text too wide for the box wraps at spaces when the
        ''' lines fit its height, else it stays on one line; what is still too wide is set smaller.
        ''' </summary>
        Friend Function Fit(ByVal width As Func(Of String, Double), ByRef fitSize As Single) As List(Of String)
            fitSize = Size
            Dim full As Double = width(Text)
            If full <= W * 72 OrElse W <= 0 Then Return New List(Of String) From {Text}
            Dim lines As New List(Of String)
            Dim line As String = ""
            Dim widest As Double = 0
            For Each word As String In Text.Split(" "c)
                Dim longer As String = If(line = "", word, line & " " & word)
                If line <> "" AndAlso width(longer) > W * 72 Then
                    lines.Add(line)
                    line = word
                Else
                    line = longer
                End If
                widest = Math.Max(widest, width(line))
            Next
            lines.Add(line)
            If lines.Count * Size * 1.2 > H * 72 + 1 Then
                lines = New List(Of String) From {Text}
                widest = full
            End If
            ' A word still wider than the box sets every line smaller.
            If widest > W * 72 Then fitSize = CSng(Size * W * 72 / widest)
            Return lines
        End Function

        ''' <summary>Reads font-size, font-weight, font-style and text-align from a control's Style.</summary>
        Friend Shared Function FromStyle(ByVal style As String) As PageItem
            Dim it As New PageItem
            For Each decl As String In (style & "").Split(";"c)
                Dim kv() As String = decl.Split(":"c)
                If kv.Length <> 2 Then Continue For
                Dim v As String = kv(1).Trim().ToLowerInvariant()
                Select Case kv(0).Trim().ToLowerInvariant()
                    Case "font-size"
                        Dim pt As Single
                        If Single.TryParse(v.Replace("pt", ""), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, pt) Then it.Size = pt
                    Case "font-weight" : it.Bold = (v = "bold")
                    Case "font-style" : it.Italic = (v = "italic")
                    Case "text-align"
                        If v = "right" Then it.Align = StringAlignment.Far
                        If v = "center" Then it.Align = StringAlignment.Center
                End Select
            Next
            Return it
        End Function
    End Class

    ''' <summary>Prints the document's pages, one sheet each.</summary>
    Friend Class PagePrinter
        Inherits PrintDocument

        Private ReadOnly doc As SectionDocument
        Private index As Integer

        Friend Sub New(ByVal doc As SectionDocument)
            Me.doc = doc
        End Sub

        Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
            index = 0
            MyBase.OnBeginPrint(e)
        End Sub

        Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            If index < doc.Pages.Count Then
                e.Graphics.PageUnit = GraphicsUnit.Point
                doc.Pages(index).Draw(e.Graphics)
            End If
            index += 1
            e.HasMorePages = index < doc.Pages.Count
        End Sub
    End Class

End Namespace
