''' <summary>
''' Lists the multi-database reports (Print_Report's type 6) and shows the chosen one in a
''' preview. Closing returns to the menu through its close handler.
''' </summary>
Public Class frmSelectMultiple
    ''' <summary>
    ''' The ReportList entry of each line of lstReports, in the same order.
    ''' </summary>
    Dim Entries As List(Of String)

    Private Sub frmSelectMultiple_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
        Entries = ListReports(lstReports, "6")
    End Sub

    Private Sub cmdView_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdView.LinkClicked
        PreviewReport(Entries, lstReports.SelectedIndex)
    End Sub

    Private Sub cmdMainMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdMainMenu.LinkClicked
        Me.Close()
    End Sub

End Class
