<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBlocksizeSet
    Inherits frmBlocksizeDS

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        '
        'frmBlocksizeSet
        '
        Me.Name = "frmBlocksizeSet"
        Me.Text = "Set Blocksize Calculator"

    End Sub
End Class
