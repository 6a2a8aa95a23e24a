''' <summary>
''' Plain screen: no line of the program tells what it does, so it holds only what its callers
''' use.
''' Back returns to database selection; Forward goes on to snapshot selection.
''' </summary>
Public Class frmConsolidate

    Private Sub frmConsolidate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
    End Sub

    Private Sub cmdBack_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdBack.LinkClicked
        ConsolidateBack = True
        Me.Close()
    End Sub

    Private Sub cmdForward_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdForward.LinkClicked
        ' The menu stays hidden; it comes back when the snapshot selection closes.
        ConsolidateForward = True
        MainMenuForm.SelectSnaps = New frmSelectSnaps
        SelectSnapsForm = MainMenuForm.SelectSnaps
        SelectSnapsForm.MdiParent = MainMenuForm.MdiParent
        SelectSnapsForm.Show()
        Me.Close()
    End Sub

End Class
