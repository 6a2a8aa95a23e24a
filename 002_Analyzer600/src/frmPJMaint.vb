''' <summary>
''' Adds, changes and deletes print jobs.
''' Shell: the form its callers open. The screen itself is still to be written.
''' </summary>
Public Class frmPJMaint

    Private Sub frmPJMaint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
    End Sub

End Class
