''' <summary>
''' Lists the databases that have snapshots.
''' Shell: the form its callers open. The screen itself is still to be written.
''' </summary>
Public Class frmDatabases

    Private Sub frmDatabases_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
    End Sub

End Class
