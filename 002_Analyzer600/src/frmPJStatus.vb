''' <summary>
''' Progress of a print job: RunPrintJob moves pbReports and writes Label3 and Label4.
''' Shell: the form its callers open. The screen itself is still to be written.
''' </summary>
Public Class frmPJStatus

    Private Sub frmPJStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
    End Sub

End Class
