''' <summary>
''' Lists the structures of the chosen database's statistics snapshot and opens the view of the
''' chosen one (frmViewSet for a set, frmViewDS for a data set), or its graph on the structure
''' graph path. It hides meanwhile, so that the next screen can come Back to it.
''' </summary>
Public Class frmSelectStructure

    Private Sub frmSelectStructure_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Item As ListViewItem
        Me.Location = InitPoint
        txtHeading.Text = " Structures of " & DBName & " on " & HostName
        For Each r As DataRow In ProcTable("ListStructures", "@DBNbr", StatsNbr).Rows
            Item = New ListViewItem(New String() {CStr(r("Phy_StrNbr")), CStr(r("Phy_Section")), CStr(r("Phy_StrName")), IIf(CStr(r("Phy_StrType")) = "S", "Set", "Data Set")})
            Item.Tag = CStr(r("Phy_StrType"))
            lvStructures.Items.Add(Item)
        Next
        If lvStructures.Items.Count = 0 Then
            txtHeading.Text = txtHeading.Text & " - Statistics Data Does Not Exist"
        End If
    End Sub

    Private Sub cmdView_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.LinkClicked, lvStructures.DoubleClick
        Dim NextForm As Form
        If lvStructures.SelectedItems.Count = 0 Then
            MessageBox.Show("Select a Structure")
            Exit Sub
        End If
        SelectedStructNbr = CLng(lvStructures.SelectedItems(0).Text)
        SelectedStructSection = CInt(lvStructures.SelectedItems(0).SubItems(1).Text)
        With MainMenuForm
            If StructureGraph Then
                ' GraphControl 2 brings Back from the graph to this screen.
                GraphControl = 2
                .ShowGraph = New frmGraph
                ShowGraphForm = .ShowGraph
                NextForm = .ShowGraph
            ElseIf CStr(lvStructures.SelectedItems(0).Tag) = "S" Then
                .ViewSet = New frmViewSet
                ViewSetForm = .ViewSet
                NextForm = .ViewSet
            Else
                .ViewDS = New frmViewDS
                ViewDSForm = .ViewDS
                NextForm = .ViewDS
            End If
            NextForm.MdiParent = .MdiParent
        End With
        Hide()
        NextForm.Show()
    End Sub

    Private Sub cmdSelectDB_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdSelectDB.LinkClicked
        SelectStructBack = True
        Me.Close()
    End Sub

    Private Sub cmdMainMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdMainMenu.LinkClicked
        ' The hidden database selection ends with this path, and so do its flags.
        SelectStructBack = False
        ViewStructure = False
        StructureGraph = False
        Me.Close()
        MainMenuForm.SelectDatabase.Close()
    End Sub

End Class
