''' <summary>
''' Lists the structures of the chosen database and opens their view.
''' Shell: the form its callers open. The screen itself is still to be written.
''' </summary>
Public Class frmSelectStructure

    Private Sub frmSelectStructure_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
    End Sub

End Class
