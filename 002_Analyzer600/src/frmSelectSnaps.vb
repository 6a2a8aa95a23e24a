''' <summary>
''' Plain screen: no line of the program tells what it does, so it holds only what its callers
''' use.
''' </summary>
Public Class frmSelectSnaps

    Private Sub frmSelectSnaps_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
    End Sub

End Class
