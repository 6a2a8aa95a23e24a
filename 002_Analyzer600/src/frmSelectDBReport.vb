''' <summary>
''' Lists the reports of Print_Report's types 0 to 4 for the database chosen in frmSelectDatabase
''' and shows the chosen one in a preview. Back returns to database selection through the menu's
''' close handler; any other close returns to the menu and closes the hidden database selection.
''' </summary>
Public Class frmSelectDBReport
    ''' <summary>
    ''' The ReportList entry of each line of lstReports, in the same order.
    ''' </summary>
    Dim Entries As List(Of String)

    Private Sub frmSelectDBReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
        lblDatabase.Text = DBName & " on " & HostName
        Entries = ListReports(lstReports, "01234")
    End Sub

    Private Sub cmdView_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdView.LinkClicked
        PreviewReport(Entries, lstReports.SelectedIndex)
    End Sub

    Private Sub cmdBack_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdBack.LinkClicked
        ' Set before Close: the menu's handler reads it to show database selection again.
        SelectDBReportBack = True
        Me.Close()
    End Sub

    Private Sub cmdMainMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdMainMenu.LinkClicked
        Me.Close()
    End Sub

    Private Sub frmSelectDBReport_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' This runs before the menu's handler. The menu's handler does not close the hidden
        ' database selection on the way back to the menu, so it is closed here.
        If Not SelectDBReportBack Then
            MainMenuForm.SelectDatabase.Close()
        End If
    End Sub

End Class
