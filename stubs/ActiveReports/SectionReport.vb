' Stands in for the section report of GrapeCity ActiveReports (GrapeCity.ActiveReports.SectionReport,
' its page settings, fields and style sheet rules): only the members the Analyzer and AccessLog
' reports, their designers and their callers use, written from those callers.
Imports System.ComponentModel
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Namespace GrapeCity.ActiveReports

    ''' <summary>
    ''' A banded report: ReportStart sets the DataSource, then Run walks its rows through the
    ''' sections and lays the controls' text out into the pages of Document.
    ''' </summary>
    Public Class SectionReport
        Inherits Component
        Implements ISupportInitialize

        Public Event ReportStart As EventHandler

        Public ReadOnly Property PageSettings As New PageSettings
        ''' <summary>The sections in layout order: page header, group headers, detail, group footers, page footer.</summary>
        Public ReadOnly Property Sections As New List(Of SectionReportModel.Section)
        Public ReadOnly Property StyleSheet As New List(Of DDCssLib.StyleSheetRule)
        Public Property ScriptLanguage As String
        ''' <summary>Width of the printed area in inches; the layout takes it from the controls themselves.</summary>
        Public Property PrintWidth As Single
        Public Property MasterReport As Boolean
        ''' <summary>The values of the current row, by column name.</summary>
        Public ReadOnly Property Fields As New FieldCollection
        ''' <summary>A DataTable; Nothing runs the sections once without data.</summary>
        Public Property DataSource As Object
        Public ReadOnly Property Document As New SectionDocument

        ' Set by Cancel; a cancelled run keeps no pages.
        Private cancelled As Boolean
        ' True once Run has been called, so the viewer runs a report only once.
        Friend HasRun As Boolean
        ' Layout state of the page being filled (inches from the top of the paper).
        Private page As Page
        Private y As Single

        ''' <summary>Stops the run: called in ReportStart when there is nothing to print.</summary>
        Public Sub Cancel()
            cancelled = True
        End Sub

        Public Sub Run()
            Run(False)
        End Sub

        ''' <summary>Runs the report synchronously whatever the flag says.</summary>
        Public Sub Run(ByVal syncDocument As Boolean)
            HasRun = True
            cancelled = False
            Document.Pages.Clear()
            page = Nothing
            Fields.Row = Nothing
            RaiseEvent ReportStart(Me, EventArgs.Empty)
            If cancelled OrElse Sections.Count = 0 Then Return

            Dim rows As New List(Of DataRow)
            If TypeOf DataSource Is DataTable Then
                For Each r As DataRow In CType(DataSource, DataTable).Rows
                    If r.RowState <> DataRowState.Deleted Then rows.Add(r)
                Next
                If rows.Count = 0 Then Return
            Else
                ' An unbound report prints its sections once.
                rows.Add(Nothing)
            End If

            Dim headers As New List(Of GroupHeader)
            Dim footers As New List(Of GroupFooter)
            Dim details As New List(Of Detail)
            For Each s As SectionReportModel.Section In Sections
                If TypeOf s Is GroupHeader Then headers.Add(CType(s, GroupHeader))
                If TypeOf s Is GroupFooter Then footers.Add(CType(s, GroupFooter))
                If TypeOf s Is Detail Then details.Add(CType(s, Detail))
            Next

            Dim keys(headers.Count - 1) As String
            For i As Integer = 0 To rows.Count - 1
                Fields.Row = rows(i)
                If i = 0 Then NewPage()
                ' The first group level whose value changed; every level below it breaks too.
                Dim level As Integer = If(i = 0, 0, headers.Count)
                For k As Integer = 0 To headers.Count - 1
                    Dim key As String = CStr(Fields.Evaluate(headers(k).DataField) & "")
                    If i > 0 AndAlso level = headers.Count AndAlso key <> keys(k) Then level = k
                    keys(k) = key
                Next
                If i > 0 AndAlso level < headers.Count Then
                    ' The closing footers see the last row of their group.
                    Fields.Row = rows(i - 1)
                    CloseGroups(footers, level, headers.Count)
                    Fields.Row = rows(i)
                End If
                For k As Integer = level To headers.Count - 1
                    Lay(headers(k))
                Next
                For Each d As Detail In details
                    Lay(d)
                Next
                If cancelled Then Document.Pages.Clear() : Return
            Next
            CloseGroups(footers, 0, headers.Count)
            EndPage()
        End Sub

        ' Lays the footers of groups level..count-1, innermost first; the footer nearest the detail
        ' closes the innermost group.
        Private Sub CloseGroups(ByVal footers As List(Of GroupFooter), ByVal level As Integer, ByVal count As Integer)
            For k As Integer = count - 1 To level Step -1
                If k < footers.Count Then Lay(footers(footers.Count - 1 - k))
            Next
        End Sub

        Private Function FindSection(Of T As SectionReportModel.Section)() As T
            For Each s As SectionReportModel.Section In Sections
                If TypeOf s Is T Then Return CType(s, T)
            Next
            Return Nothing
        End Function

        Private Function BodyBottom() As Single
            Dim f As PageFooter = FindSection(Of PageFooter)()
            Return PageSettings.PaperHeight - PageSettings.Margins.Bottom - If(f Is Nothing, 0, f.Height)
        End Function

        ' Binds and formats a section, then places it, starting a new page when it does not fit.
        Private Sub Lay(ByVal s As SectionReportModel.Section)
            Prepare(s)
            If y + s.Height > BodyBottom() AndAlso y > page.BodyTop Then
                EndPage()
                NewPage()
            End If
            Place(s, y)
            y += s.Height
        End Sub

        Private Sub Prepare(ByVal s As SectionReportModel.Section)
            For Each c As ARControl In s.Controls
                Dim t As SectionReportModel.TextBox = TryCast(c, SectionReportModel.TextBox)
                If t IsNot Nothing AndAlso t.DataField <> "" Then t.Value = Fields.Evaluate(t.DataField)
            Next
            s.RaiseFormat()
        End Sub

        Private Sub NewPage()
            page = New Page(PageSettings.PaperWidth, PageSettings.PaperHeight)
            Document.Pages.Add(page)
            y = PageSettings.Margins.Top
            Dim h As PageHeader = FindSection(Of PageHeader)()
            If h IsNot Nothing Then
                Prepare(h)
                Place(h, y)
                y += h.Height
            End If
            page.BodyTop = y
        End Sub

        Private Sub EndPage()
            If page Is Nothing Then Return
            Dim f As PageFooter = FindSection(Of PageFooter)()
            If f IsNot Nothing Then
                Prepare(f)
                Place(f, BodyBottom())
            End If
            page = Nothing
        End Sub

        ' Copies the text and lines of the section's controls onto the page at the given top.
        Private Sub Place(ByVal s As SectionReportModel.Section, ByVal top As Single)
            Dim left As Single = PageSettings.Margins.Left
            For Each c As ARControl In s.Controls
                If TypeOf c Is SectionReportModel.Line Then
                    Dim l As SectionReportModel.Line = CType(c, SectionReportModel.Line)
                    page.Items.Add(New PageItem With {.IsLine = True, .X = left + l.X1, .Y = top + l.Y1,
                        .W = l.X2 - l.X1, .H = l.Y2 - l.Y1, .Size = If(l.LineWeight > 0, l.LineWeight, 1)})
                Else
                    Dim text As String
                    Dim style As String
                    If TypeOf c Is SectionReportModel.TextBox Then
                        Dim t As SectionReportModel.TextBox = CType(c, SectionReportModel.TextBox)
                        text = t.Display(Document.Pages.Count)
                        style = t.Style
                    Else
                        text = CType(c, SectionReportModel.Label).Text
                        style = CType(c, SectionReportModel.Label).Style
                    End If
                    If text <> "" Then
                        Dim item As PageItem = PageItem.FromStyle(style)
                        item.Text = text
                        item.X = left + c.Left : item.Y = top + c.Top : item.W = c.Width : item.H = c.Height
                        page.Items.Add(item)
                    End If
                End If
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Paper size and margins in inches.</summary>
    Public Class PageSettings
        Public ReadOnly Property Margins As New Margins
        Public Property PaperHeight As Single = 11
        Public Property PaperWidth As Single = 8.5
    End Class

    Public Class Margins
        Public Property Top As Single = 1
        Public Property Bottom As Single = 1
        Public Property Left As Single = 1
        Public Property Right As Single = 1
    End Class

    ''' <summary>The current row's values: Fields("Name").Value.</summary>
    Public Class FieldCollection
        Friend Row As DataRow

        Default Public ReadOnly Property Item(ByVal name As String) As Field
            Get
                Dim f As New Field
                If Row IsNot Nothing AndAlso Row.Table.Columns.Contains(name) Then f.Value = Row(name)
                Return f
            End Get
        End Property

        ''' <summary>
        ''' A DataField: a column name, or "=A+B", which joins the values of the named columns.
        ''' </summary>
        Friend Function Evaluate(ByVal dataField As String) As Object
            If dataField Is Nothing OrElse Not dataField.StartsWith("=") Then Return Item(dataField).Value
            Dim joined As String = ""
            For Each part As String In dataField.Substring(1).Split("+"c)
                Dim v As Object = Item(part.Trim()).Value
                If v IsNot Nothing AndAlso Not IsDBNull(v) Then joined &= v.ToString()
            Next
            Return joined
        End Function
    End Class

    Public Class Field
        ''' <summary>The column's value in the current row (DBNull for a null); Nothing outside a row.</summary>
        Public Property Value As Object
    End Class

End Namespace

Namespace DDCssLib

    ''' <summary>A named style sheet rule the designers add; the layout reads each control's own Style.</summary>
    Public Class StyleSheetRule
        Public Sub New(ByVal css As String, ByVal name As String)
            Me.New(css, name, Nothing)
        End Sub

        Public Sub New(ByVal css As String, ByVal name As String, ByVal baseName As String)
        End Sub
    End Class

End Namespace
