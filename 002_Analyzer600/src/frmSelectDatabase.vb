''' <summary>
''' Chooses the host and database of the loaded snapshots for the path the menu set.
''' Shell: the form its callers open. The screen itself is still to be written.
''' </summary>
Public Class frmSelectDatabase

    Private Sub frmSelectDatabase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
    End Sub

End Class
