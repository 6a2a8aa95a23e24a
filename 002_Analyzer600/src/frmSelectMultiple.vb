''' <summary>
''' Lists the multi-database reports and shows the chosen one.
''' Shell: the form its callers open. The screen itself is still to be written.
''' </summary>
Public Class frmSelectMultiple

    Private Sub frmSelectMultiple_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
    End Sub

End Class
