Namespace AccessLog_60._0
''' <summary>
''' Shows a report in rptViewer. The report has run when this window loads: with no rows the user
''' is told and the window closes unseen; otherwise ReportInUse marks the report open until the
''' window closes.
''' </summary>
Public Class frmPrintPreview
    Dim RptType As Integer
    Dim RptSubType As Integer

    Private Sub frmPrintPreview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RptType = ReportType
        RptSubType = ReportSubType
        If ReportNoData Then
            ReportNoData = False
            MessageBox.Show("No log entries match the report's criteria", "No Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Close()
            Return
        End If
        ReportInUse(RptType, RptSubType) = True
    End Sub

    Private Sub frmPrintPreview_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ReportInUse(RptType, RptSubType) = False
    End Sub

End Class
End Namespace
