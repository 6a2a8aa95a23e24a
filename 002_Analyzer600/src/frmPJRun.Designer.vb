<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPJRun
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
        Me.cboJobs = New System.Windows.Forms.ComboBox()
        Me.ckReCalc = New System.Windows.Forms.CheckBox()
        Me.cmdRun = New System.Windows.Forms.LinkLabel()
        Me.cmdMainMenu = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Print Job:"
        '
        'cboJobs
        '
        Me.cboJobs.Location = New System.Drawing.Point(20, 40)
        Me.cboJobs.Name = "cboJobs"
        Me.cboJobs.Size = New System.Drawing.Size(300, 21)
        '
        'ckReCalc
        '
        Me.ckReCalc.AutoSize = True
        Me.ckReCalc.Location = New System.Drawing.Point(20, 75)
        Me.ckReCalc.Name = "ckReCalc"
        Me.ckReCalc.Text = "Recalculate growth first"
        '
        'cmdRun
        '
        Me.cmdRun.AutoSize = True
        Me.cmdRun.Location = New System.Drawing.Point(20, 120)
        Me.cmdRun.Name = "cmdRun"
        Me.cmdRun.TabStop = True
        Me.cmdRun.Text = "Run Print Job"
        '
        'cmdMainMenu
        '
        Me.cmdMainMenu.AutoSize = True
        Me.cmdMainMenu.Location = New System.Drawing.Point(250, 120)
        Me.cmdMainMenu.Name = "cmdMainMenu"
        Me.cmdMainMenu.TabStop = True
        Me.cmdMainMenu.Text = "Main Menu"
        '
        'frmPJRun
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(350, 160)
        Me.Controls.Add(Me.cmdMainMenu)
        Me.Controls.Add(Me.cmdRun)
        Me.Controls.Add(Me.ckReCalc)
        Me.Controls.Add(Me.cboJobs)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmPJRun"
        Me.Text = "Run Print Job"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboJobs As System.Windows.Forms.ComboBox
    Friend WithEvents ckReCalc As System.Windows.Forms.CheckBox
    Friend WithEvents cmdRun As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdMainMenu As System.Windows.Forms.LinkLabel
End Class
