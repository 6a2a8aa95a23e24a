''' <summary>
''' Lists the databases that have snapshots, with their number of snapshots and the newest one.
''' </summary>
Public Class frmDatabases

    Private Sub frmDatabases_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
        For Each r As DataRow In ProcTable("ListSnapDatabases").Rows
            lvDatabases.Items.Add(New ListViewItem(New String() {CStr(r("HostName")), CStr(r("DBName")), CStr(r("Snapshots")), Format(r("Newest"), "yyyy-MM-dd HH:mm")}))
        Next
    End Sub

    Private Sub cmdMainMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdMainMenu.LinkClicked
        Me.Close()
    End Sub

End Class
