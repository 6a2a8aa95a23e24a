''' <summary>
''' The placeholder page a print job produces for a report without data: the banner
''' BlankRptLine, the report's name BlankReportName and the reason BlankReportAddInfo (empty when
''' the report simply found no rows). It has no data source, so its sections are laid out once.
''' </summary>
Public Class arBlankReport

    Private Sub arBlankReport_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        If SiteInfo.PaperSize = "US" Then
            Me.PageSettings.PaperHeight = 11
            Me.PageSettings.PaperWidth = 8.5
        Else
            Me.PageSettings.PaperHeight = 11.7
            Me.PageSettings.PaperWidth = 8.3
        End If
        Me.PageSettings.Margins.Right = RightMargin
        Me.PageSettings.Margins.Left = LeftMargin
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        txtDBStatusLine.Value = BlankRptLine
        txtReportName.Value = BlankReportName
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        txtAddInfo.Value = BlankReportAddInfo
    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        txtDate.Value = Now.ToString
        txtSiteName.Value = SiteInfo.SiteName
    End Sub
End Class
