''' <summary>
''' Blocksize calculator for data sets.
''' Shell: the form its callers open. The screen itself is still to be written.
''' </summary>
Public Class frmBlocksizeDS

    Private Sub frmBlocksizeDS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
    End Sub

End Class
