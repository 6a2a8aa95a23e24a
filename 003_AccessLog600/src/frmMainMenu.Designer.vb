Namespace AccessLog_60._0
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMainMenu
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
        Me.btnLoadSingle = New System.Windows.Forms.LinkLabel()
        Me.btnLoadMultiple = New System.Windows.Forms.LinkLabel()
        Me.btnReports = New System.Windows.Forms.LinkLabel()
        Me.btnOptions = New System.Windows.Forms.LinkLabel()
        Me.btnSQLCon = New System.Windows.Forms.LinkLabel()
        Me.btnExit = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'btnLoadSingle
        '
        Me.btnLoadSingle.AutoSize = True
        Me.btnLoadSingle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnLoadSingle.Location = New System.Drawing.Point(60, 40)
        Me.btnLoadSingle.Name = "btnLoadSingle"
        Me.btnLoadSingle.TabIndex = 0
        Me.btnLoadSingle.TabStop = True
        Me.btnLoadSingle.Text = "Load Single Log File"
        '
        'btnLoadMultiple
        '
        Me.btnLoadMultiple.AutoSize = True
        Me.btnLoadMultiple.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnLoadMultiple.Location = New System.Drawing.Point(60, 90)
        Me.btnLoadMultiple.Name = "btnLoadMultiple"
        Me.btnLoadMultiple.TabIndex = 1
        Me.btnLoadMultiple.TabStop = True
        Me.btnLoadMultiple.Text = "Load Multiple Log Files"
        '
        'btnReports
        '
        Me.btnReports.AutoSize = True
        Me.btnReports.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnReports.Location = New System.Drawing.Point(60, 140)
        Me.btnReports.Name = "btnReports"
        Me.btnReports.TabIndex = 2
        Me.btnReports.TabStop = True
        Me.btnReports.Text = "Reports"
        '
        'btnOptions
        '
        Me.btnOptions.AutoSize = True
        Me.btnOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnOptions.Location = New System.Drawing.Point(60, 190)
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.TabIndex = 3
        Me.btnOptions.TabStop = True
        Me.btnOptions.Text = "Set Options"
        '
        'btnSQLCon
        '
        Me.btnSQLCon.AutoSize = True
        Me.btnSQLCon.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnSQLCon.Location = New System.Drawing.Point(60, 240)
        Me.btnSQLCon.Name = "btnSQLCon"
        Me.btnSQLCon.TabIndex = 4
        Me.btnSQLCon.TabStop = True
        Me.btnSQLCon.Text = "Change SQL Connection"
        '
        'btnExit
        '
        Me.btnExit.AutoSize = True
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnExit.Location = New System.Drawing.Point(60, 320)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.TabIndex = 5
        Me.btnExit.TabStop = True
        Me.btnExit.Text = "Exit"
        '
        'frmMainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 380)
        Me.Controls.Add(Me.btnLoadSingle)
        Me.Controls.Add(Me.btnLoadMultiple)
        Me.Controls.Add(Me.btnReports)
        Me.Controls.Add(Me.btnOptions)
        Me.Controls.Add(Me.btnSQLCon)
        Me.Controls.Add(Me.btnExit)
        Me.Name = "frmMainMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Main Menu"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnLoadSingle As LinkLabel
    Friend WithEvents btnLoadMultiple As LinkLabel
    Friend WithEvents btnReports As LinkLabel
    Friend WithEvents btnOptions As LinkLabel
    Friend WithEvents btnSQLCon As LinkLabel
    Friend WithEvents btnExit As LinkLabel
End Class
End Namespace
