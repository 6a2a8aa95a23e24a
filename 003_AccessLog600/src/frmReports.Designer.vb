Namespace AccessLog_60._0
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmReports
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btnQuery = New System.Windows.Forms.LinkLabel()
        Me.btnReturn = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'btnQuery
        '
        Me.btnQuery.AutoSize = True
        Me.btnQuery.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnQuery.Location = New System.Drawing.Point(60, 40)
        Me.btnQuery.Name = "btnQuery"
        Me.btnQuery.TabIndex = 0
        Me.btnQuery.TabStop = True
        Me.btnQuery.Text = "Access Log Query Report"
        '
        'btnReturn
        '
        Me.btnReturn.AutoSize = True
        Me.btnReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnReturn.Location = New System.Drawing.Point(60, 120)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.TabIndex = 1
        Me.btnReturn.TabStop = True
        Me.btnReturn.Text = "Return"
        '
        'frmReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 200)
        Me.Controls.Add(Me.btnQuery)
        Me.Controls.Add(Me.btnReturn)
        Me.Name = "frmReports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Reports"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnQuery As LinkLabel
    Friend WithEvents btnReturn As LinkLabel
End Class
End Namespace
