<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConsolidate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdBack = New System.Windows.Forms.LinkLabel()
        Me.cmdForward = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'cmdBack
        '
        Me.cmdBack.AutoSize = True
        Me.cmdBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBack.Location = New System.Drawing.Point(12, 417)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.TabStop = True
        Me.cmdBack.Text = "Back"
        '
        'cmdForward
        '
        Me.cmdForward.AutoSize = True
        Me.cmdForward.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdForward.Location = New System.Drawing.Point(600, 417)
        Me.cmdForward.Name = "cmdForward"
        Me.cmdForward.TabStop = True
        Me.cmdForward.Text = "Forward"
        '
        'frmConsolidate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(696, 446)
        Me.Controls.Add(Me.cmdForward)
        Me.Controls.Add(Me.cmdBack)
        Me.Name = "frmConsolidate"
        Me.Text = "Consolidate Snapshots"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdBack As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdForward As System.Windows.Forms.LinkLabel
End Class
