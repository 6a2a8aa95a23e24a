''' <summary>
''' Chooses a print job and runs it.
''' Shell: the form its callers open. The screen itself is still to be written.
''' </summary>
Public Class frmPJRun

    Private Sub frmPJRun_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
    End Sub

End Class
