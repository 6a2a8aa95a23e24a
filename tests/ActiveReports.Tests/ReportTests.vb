' Runs a small report of the tests' own through the ActiveReports stand-in: grouping, Format
' order, computed and formatted values, page numbers, page breaks, cancel and the PDF file.
Imports System.Data
Imports System.IO
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports Xunit

''' <summary>Groups on Grp and within it on SubField; the detail writes Qty * Price, which no column holds.</summary>
Public Class arOrders
    Inherits SectionReport

    Friend WithEvents PageHeader As New PageHeader With {.Name = "PH", .Height = 0.5}
    Friend WithEvents ghGroup As New GroupHeader With {.Name = "G1", .Height = 0.3, .DataField = "Grp"}
    Friend WithEvents ghSub As New GroupHeader With {.Name = "G2", .Height = 0.05}
    Friend WithEvents Detail As New Detail With {.Name = "D", .Height = 0.25}
    Friend WithEvents GroupFooter2 As New GroupFooter With {.Name = "F2", .Height = 0.05}
    Friend WithEvents GroupFooter1 As New GroupFooter With {.Name = "F1", .Height = 0.2}
    Friend WithEvents PageFooter As New PageFooter With {.Name = "PF", .Height = 0.3}
    Friend txtGroup As New TextBox With {.Width = 3, .Height = 0.2}
    Friend txtItem As New TextBox With {.Left = 0.5, .Width = 2, .Height = 0.2, .DataField = "Item", .Text = "Item"}
    Friend txtTotal As New TextBox With {.Left = 3, .Width = 1.5, .Height = 0.2, .OutputFormat = "#,##0.00"}
    Friend txtPage As New TextBox With {.Left = 6, .Width = 0.5, .Height = 0.2, .SummaryType = SummaryType.PageCount, .SummaryRunning = SummaryRunning.All}
    ''' <summary>Each Format as "section:Item" in the order raised.</summary>
    Friend Formats As New List(Of String)
    Friend Table As DataTable
    Friend CancelAtStart As Boolean

    Public Sub New(ByVal table As DataTable, ByVal subField As String)
        Me.Table = table
        ghSub.DataField = subField
        PageHeader.Controls.AddRange(New ARControl() {New Label With {.Text = "Orders", .Width = 2, .Height = 0.3}})
        ghGroup.Controls.AddRange(New ARControl() {txtGroup})
        Detail.Controls.AddRange(New ARControl() {txtItem, txtTotal})
        PageFooter.Controls.AddRange(New ARControl() {txtPage})
        Sections.AddRange(New Section() {PageHeader, ghGroup, ghSub, Detail, GroupFooter2, GroupFooter1, PageFooter})
    End Sub

    Private Sub arOrders_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        If CancelAtStart Then Me.Cancel() : Exit Sub
        Me.DataSource = Table
        Me.PageSettings.Margins.Top = 0.5 : Me.PageSettings.Margins.Bottom = 0.5
    End Sub

    Private Sub AnyFormat(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format, ghGroup.Format, ghSub.Format, Detail.Format, GroupFooter2.Format, GroupFooter1.Format, PageFooter.Format
        Formats.Add(CType(sender, Section).Name & ":" & CStr(Fields("Item").Value))
    End Sub

    Private Sub ghGroup_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ghGroup.Format
        txtGroup.Value = "Group " & CStr(Fields("Grp").Value)
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        If IsDBNull(Fields("Qty").Value) Then txtTotal.Value = "" Else txtTotal.Value = Fields("Qty").Value * Fields("Price").Value
    End Sub
End Class

Public Class ReportTests

    Private Shared Function Orders(ByVal ParamArray rows()() As Object) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Grp") : dt.Columns.Add("Sub") : dt.Columns.Add("Item")
        dt.Columns.Add("Qty", GetType(Integer)) : dt.Columns.Add("Price", GetType(Double))
        For Each r As Object() In rows
            dt.Rows.Add(r)
        Next
        Return dt
    End Function

    Private Shared Function PageText(ByVal rpt As SectionReport, ByVal index As Integer) As String
        Return String.Join("|", rpt.Document.Pages(index).Items.Select(Function(i) i.Text))
    End Function

    <Fact>
    Public Sub RunGroupsRowsFormatsValuesAndExportsPdf()
        ' The inner group keeps "x" across A and B, so only the outer break closes and reopens it.
        Dim rpt As New arOrders(Orders(New Object() {"A", "x", "Bolt", 3, 823.0}, New Object() {"A", "x", "Nut", 10, 0.5}, New Object() {"B", "x", "Gear", 1, 12.25}), "Sub")
        rpt.Run()

        Assert.Equal(1, rpt.Document.Pages.Count)
        Assert.Equal("PH:Bolt G1:Bolt G2:Bolt D:Bolt D:Nut F2:Nut F1:Nut G1:Gear G2:Gear D:Gear F2:Gear F1:Gear PF:Gear", String.Join(" ", rpt.Formats))
        Assert.Equal("Orders|Group A|Bolt|2,469.00|Nut|5.00|Group B|Gear|12.25|1", PageText(rpt, 0))

        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "ar-test-" & Guid.NewGuid().ToString("N") & ".pdf")
        Try
            Call New Export.Pdf.Section.PdfExport().Export(rpt.Document, path)
            Dim bytes() As Byte = File.ReadAllBytes(path)
            Assert.StartsWith("%PDF-", System.Text.Encoding.ASCII.GetString(bytes, 0, 5))
            Assert.Contains("%%EOF", System.Text.Encoding.ASCII.GetString(bytes, bytes.Length - 8, 8))
        Finally
            File.Delete(path)
        End Try
    End Sub

    <Fact>
    Public Sub CancelledOrEmptyReportHasNoPages()
        Dim cancelled As New arOrders(Orders(New Object() {"A", "x", "Bolt", 1, 1.0}), "Sub") With {.CancelAtStart = True}
        cancelled.Run(False)
        Assert.Equal(0, cancelled.Document.Pages.Count)
        Assert.Empty(cancelled.Formats)

        Dim empty As New arOrders(Orders(), "Sub")
        empty.Run()
        Assert.Equal(0, empty.Document.Pages.Count)
        Assert.Empty(empty.Formats)
    End Sub

    <Fact>
    Public Sub ExpressionGroupBreaksOnEitherFieldAndFullPagesBreak()
        Dim rows As New List(Of Object())
        For i As Integer = 0 To 29
            ' Sub changes every 10 rows while Grp stays "A"; a null Qty leaves the total blank.
            rows.Add(New Object() {"A", If(i < 10, "x", If(i < 20, "y", "z")), "Item" & i, If(i = 5, DBNull.Value, CObj(i)), 2.0})
        Next
        Dim rpt As New arOrders(Orders(rows.ToArray()), "=Grp+Sub")
        rpt.PageSettings.PaperHeight = 4
        rpt.Run()

        ' 30 rows take 7.5 inches and a 4 inch page holds 2.2 inches of body.
        Assert.True(rpt.Document.Pages.Count >= 4)
        Dim all As String = ""
        For p As Integer = 0 To rpt.Document.Pages.Count - 1
            Dim text As String = PageText(rpt, p)
            Assert.StartsWith("Orders|", text)
            Assert.EndsWith("|" & (p + 1), text)
            all &= text & "|"
        Next
        Assert.Equal(1, all.Split("|"c).Count(Function(s) s = "Group A"))
        Assert.Equal(3, rpt.Formats.Where(Function(f) f.StartsWith("G2:")).Count())
        Assert.Contains("G2:Item10", rpt.Formats)
        Assert.Contains("|Item5|Item6|12.00|", all)
        Assert.Contains("|Item29|58.00|", all)
    End Sub
End Class
