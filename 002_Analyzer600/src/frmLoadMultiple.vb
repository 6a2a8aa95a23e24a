''' <summary>
''' Lists the files MultiFileLoadStart loads, each with its count of sections loaded and skipped,
''' and the progress of the file being loaded.
''' </summary>
Public Class frmLoadMultiple

    Private Sub frmLoadMultiple_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
    End Sub

    Private Sub cmdMainMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdMainMenu.LinkClicked
        Me.Close()
    End Sub

End Class
