Namespace AccessLog_60._0
''' <summary>
''' Detailed query report: one line per log entry, in the query's sort order.
''' </summary>
Public Class arQueryReport2

    Private Sub arQueryReport2_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        SetQuerySource(Me)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        txtSortOrder.Value = ReportSortOrder
    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        txtPrinted.Value = Now
    End Sub
End Class
End Namespace
