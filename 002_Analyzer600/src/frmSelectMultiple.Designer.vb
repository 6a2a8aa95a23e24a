<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectMultiple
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
        Me.lstReports = New System.Windows.Forms.ListBox()
        Me.cmdView = New System.Windows.Forms.LinkLabel()
        Me.cmdMainMenu = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Select a Multiple Database Report"
        '
        'lstReports
        '
        Me.lstReports.Location = New System.Drawing.Point(20, 45)
        Me.lstReports.Name = "lstReports"
        Me.lstReports.Size = New System.Drawing.Size(400, 342)
        '
        'cmdView
        '
        Me.cmdView.AutoSize = True
        Me.cmdView.Location = New System.Drawing.Point(450, 45)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.TabStop = True
        Me.cmdView.Text = "View Report"
        '
        'cmdMainMenu
        '
        Me.cmdMainMenu.AutoSize = True
        Me.cmdMainMenu.Location = New System.Drawing.Point(590, 405)
        Me.cmdMainMenu.Name = "cmdMainMenu"
        Me.cmdMainMenu.TabStop = True
        Me.cmdMainMenu.Text = "Main Menu"
        '
        'frmSelectMultiple
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(696, 446)
        Me.Controls.Add(Me.cmdMainMenu)
        Me.Controls.Add(Me.cmdView)
        Me.Controls.Add(Me.lstReports)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmSelectMultiple"
        Me.Text = "Multiple Database Reports"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstReports As System.Windows.Forms.ListBox
    Friend WithEvents cmdView As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdMainMenu As System.Windows.Forms.LinkLabel
End Class
