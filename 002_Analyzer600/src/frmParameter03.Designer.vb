<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParameter03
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstTypes = New System.Windows.Forms.ListBox()
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.btnDone = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Select the type of the next command:"
        '
        'lstTypes
        '
        Me.lstTypes.Items.AddRange(New Object() {"ANALYZE", "LEVELS", "LOADING", "POP", "SEGS", "STATS", "BIGBUFFER", "OPEN", "CLOSE", "WFL", "VDBS", "DMUTIL"})
        Me.lstTypes.Location = New System.Drawing.Point(20, 40)
        Me.lstTypes.Name = "lstTypes"
        Me.lstTypes.Size = New System.Drawing.Size(180, 212)
        '
        'btnContinue
        '
        Me.btnContinue.Location = New System.Drawing.Point(220, 40)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(75, 23)
        Me.btnContinue.Text = "Continue"
        '
        'btnDone
        '
        Me.btnDone.Location = New System.Drawing.Point(220, 229)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(75, 23)
        Me.btnDone.Text = "Finish"
        '
        'frmParameter03
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 300)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.btnContinue)
        Me.Controls.Add(Me.lstTypes)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmParameter03"
        Me.Text = "Select Parameter Command"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstTypes As System.Windows.Forms.ListBox
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents btnDone As System.Windows.Forms.Button
End Class
