Namespace AccessLog_60._0
''' <summary>
''' Summary query report: one line per program within each host and database, with its number of
''' entries and the first and last entry time. The query is sorted by program after host and
''' database (frmQryRpt3 asks for Program Name first), so each program's rows form one group.
''' </summary>
Public Class arQueryReport1
    ''' <summary>
    ''' Entries, first and last entry time of the program group being laid out; its group footer
    ''' prints them and starts the next group afresh.
    ''' </summary>
    Dim EntCount As Long
    Dim FirstEnt As Date
    Dim LastEnt As Date

    Private Sub arQueryReport1_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        EntCount = 0
        SetQuerySource(Me)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        txtSortOrder.Value = ReportSortOrder
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim EntTime As Date = Fields("EntDateTime").Value
        If EntCount = 0 OrElse EntTime < FirstEnt Then FirstEnt = EntTime
        If EntCount = 0 OrElse EntTime > LastEnt Then LastEnt = EntTime
        EntCount += 1
    End Sub

    Private Sub GroupFooter3_Format(sender As Object, e As EventArgs) Handles GroupFooter3.Format
        txtCount.Value = EntCount
        txtFirst.Value = FirstEnt
        txtLast.Value = LastEnt
        EntCount = 0
    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        txtPrinted.Value = Now
    End Sub
End Class
End Namespace
