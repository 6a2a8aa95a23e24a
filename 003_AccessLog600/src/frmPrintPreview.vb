Namespace AccessLog_60._0
''' <summary>
''' Shows a report in rptViewer. The report has run before this window is shown: with no rows the
''' user is told and the window is dropped unseen; otherwise ReportInUse marks the report open
''' until the window closes.
''' </summary>
Public Class frmPrintPreview
    Dim RptType As Integer
    Dim RptSubType As Integer

    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        If value AndAlso ReportNoData Then
            ReportNoData = False
            MessageBox.Show("No log entries match the report's criteria", "No Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Dispose()
            Return
        End If
        MyBase.SetVisibleCore(value)
    End Sub

    Private Sub frmPrintPreview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RptType = ReportType
        RptSubType = ReportSubType
        ReportInUse(RptType, RptSubType) = True
    End Sub

    Private Sub frmPrintPreview_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ReportInUse(RptType, RptSubType) = False
    End Sub

End Class
End Namespace
