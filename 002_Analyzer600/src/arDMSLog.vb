Imports System.IO

''' <summary>
''' The log file as a report: one detail row per line that LoginDMS wrote. An empty or missing log
''' sets ReportNoData and cancels the run, so ViewLogRpt shows no preview.
''' </summary>
Public Class arDMSLog
    Dim dt As DataTable

    Private Sub arDMSLog_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        dt = New DataTable
        dt.Columns.Add("LogLine", GetType(String))
        If File.Exists(DMSLogFileName) Then
            For Each LogLine As String In File.ReadAllLines(DMSLogFileName)
                dt.Rows.Add(LogLine)
            Next
        End If
        If dt.Rows.Count = 0 Then
            ReportNoData = True
            Me.Cancel()
            Exit Sub
        End If
        Me.DataSource = dt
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

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        txtDate.Value = Now.ToString
        txtSiteName.Value = SiteInfo.SiteName
    End Sub
End Class
