''' <summary>
''' Lists the multi-database reports (Print_Report's type 6) and shows the chosen one in a
''' preview. Closing returns to the menu through its close handler.
''' </summary>
Public Class frmSelectMultiple
    ''' <summary>
    ''' The ReportList entry of each line of lstReports, in the same order.
    ''' </summary>
    Dim Entries As New List(Of String)

    Private Sub frmSelectMultiple_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
        For Each Entry As String In ReportList
            If Entry.StartsWith("6,") Then
                Entries.Add(Entry)
                lstReports.Items.Add(Entry.Split(","c)(3))
            End If
        Next
    End Sub

    Private Sub cmdView_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdView.LinkClicked
        If lstReports.SelectedIndex = -1 Then
            MessageBox.Show("You must select a Report", "No Report", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        PreviewReport(Entries(lstReports.SelectedIndex))
    End Sub

    Private Sub cmdMainMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdMainMenu.LinkClicked
        Me.Close()
    End Sub

End Class
