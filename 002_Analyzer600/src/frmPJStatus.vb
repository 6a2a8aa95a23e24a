''' <summary>
''' Progress of a print job: RunPrintJob moves pbReports and writes Label3 and Label4. An
''' interactive run leaves it open at the end; closing it also closes the hidden frmPJRun, whose
''' close handler and this form's bring the menu back.
''' </summary>
Public Class frmPJStatus

    Private Sub frmPJStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
    End Sub

    Private Sub frmPJStatus_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        If PJRunForm IsNot Nothing Then
            PJRunForm.Close()
        End If
    End Sub

End Class
