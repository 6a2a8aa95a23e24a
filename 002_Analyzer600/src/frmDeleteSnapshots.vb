''' <summary>
''' Lists the databases that have snapshots and the snapshots of the chosen one; deletes the
''' checked snapshots with all their rows, writing its progress on the status line.
''' </summary>
Public Class frmDeleteSnapshots

    Private Sub frmDeleteSnapshots_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
        ListDatabases()
    End Sub

    Private Sub ListDatabases()
        lvDatabases.Items.Clear()
        lvSnaps.Items.Clear()
        For Each r As DataRow In ProcTable("ListSnapDatabases").Rows
            lvDatabases.Items.Add(New ListViewItem(New String() {CStr(r("HostName")), CStr(r("DBName"))}))
        Next
    End Sub

    Private Sub lvDatabases_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvDatabases.SelectedIndexChanged
        lvSnaps.Items.Clear()
        If lvDatabases.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        For Each r As DataRow In ProcTable("ListSnapshots", "@HostName", lvDatabases.SelectedItems(0).Text, "@DBName", lvDatabases.SelectedItems(0).SubItems(1).Text).Rows
            lvSnaps.Items.Add(New ListViewItem(New String() {CStr(r("SnapType")), CStr(r("DBNbr")), Format(r("SnapDateTime"), "yyyy-MM-dd HH:mm:ss")}))
        Next
    End Sub

    Private Sub cmdDelete_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdDelete.LinkClicked
        Dim Count As Integer = 0
        Dim Desc As String
        If lvSnaps.CheckedItems.Count = 0 Then
            MessageBox.Show("Check the Snapshots to Delete")
            Exit Sub
        End If
        Dim Host As String = lvDatabases.SelectedItems(0).Text
        Dim DB As String = lvDatabases.SelectedItems(0).SubItems(1).Text
        For Each Item As ListViewItem In lvSnaps.CheckedItems
            Desc = Item.Text & " Snapshot # " & Item.SubItems(1).Text & " of " & DB & " at " & Item.SubItems(2).Text
            DisplayStatusLine("Deleting " & Desc)
            ProcTable("DeleteSnapshot", "@SnapType", Item.Text, "@DBNbr", CLng(Item.SubItems(1).Text))
            LoginDMS(Desc & " deleted")
            Count += 1
        Next
        DisplayStatusLine(Count & " Snapshots Deleted")
        ' Lists again from the database, so a database without snapshots drops out; one that
        ' keeps some is chosen again and shows what is left.
        ListDatabases()
        For Each Item As ListViewItem In lvDatabases.Items
            Item.Selected = (Item.Text = Host And Item.SubItems(1).Text = DB)
        Next
    End Sub

    Private Sub cmdMainMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdMainMenu.LinkClicked
        Me.Close()
    End Sub

End Class
