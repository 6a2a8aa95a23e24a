''' <summary>
''' Shows the file LoadData loads, its progress and the count of sections loaded and skipped.
''' </summary>
Public Class frmLoadSingle

    Private Sub frmLoadSingle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
    End Sub

    Private Sub cmdMainMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdMainMenu.LinkClicked
        Me.Close()
    End Sub

End Class
