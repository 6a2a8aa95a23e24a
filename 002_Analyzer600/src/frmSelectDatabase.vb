''' <summary>
''' Lists host and database of the loaded snapshots. The choice sets HostName, DBName and, through
''' SetDefaultSnaps, the newest snapshot of each type; the screen then hides and opens the next
''' screen of the path the menu set, through the menu's fields so that its Back handlers run.
''' </summary>
Public Class frmSelectDatabase
    ''' <summary>
    ''' Taken when the screen opens and cleared there, because nothing else clears the flag. A Back
    ''' shows this same screen again, which keeps its path.
    ''' </summary>
    Dim ToConsolidate As Boolean

    Private Sub frmSelectDatabase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
        ToConsolidate = Consolidate
        Consolidate = False
        For Each r As DataRow In ProcTable("ListSnapDatabases").Rows
            lvDatabases.Items.Add(New ListViewItem(New String() {CStr(r("HostName")), CStr(r("DBName"))}))
        Next
    End Sub

    Private Sub cmdContinue_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinue.LinkClicked, lvDatabases.DoubleClick
        Dim NextForm As Form
        If lvDatabases.SelectedItems.Count = 0 Then
            MessageBox.Show("Select a Database")
            Exit Sub
        End If
        HostName = lvDatabases.SelectedItems(0).Text
        DBName = lvDatabases.SelectedItems(0).SubItems(1).Text
        SetDefaultSnaps(HostName, DBName)
        With MainMenuForm
            If ViewStructure Or StructureGraph Then
                .SelectStructure = New frmSelectStructure
                SelectStructureForm = .SelectStructure
                NextForm = .SelectStructure
            ElseIf DatabaseGraph Then
                GraphControl = 1
                .ShowGraph = New frmGraph
                ShowGraphForm = .ShowGraph
                NextForm = .ShowGraph
            ElseIf ToConsolidate Then
                .ConsolidateSnaps = New frmConsolidate
                ConsolidateSnapsForm = .ConsolidateSnaps
                NextForm = .ConsolidateSnaps
            Else
                .SelectDBReport = New frmSelectDBReport
                SelectDBReportForm = .SelectDBReport
                NextForm = .SelectDBReport
            End If
            NextForm.MdiParent = .MdiParent
        End With
        Hide()
        NextForm.Show()
    End Sub

    Private Sub cmdMainMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdMainMenu.LinkClicked
        ' The path ends here, so its flag must not choose the path of the next visit.
        ViewStructure = False
        StructureGraph = False
        DatabaseGraph = False
        Me.Close()
    End Sub

End Class
