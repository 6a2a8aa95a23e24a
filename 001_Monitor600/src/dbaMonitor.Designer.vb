<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dbaMonitor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDirectory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpenDB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCloseDB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMonitor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStatus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLogical As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPhysical As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUsage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAlerts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTuning As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtilities As System.Windows.Forms.ToolStripMenuItem

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuDatabase = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDirectory = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpenDB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCloseDB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMonitor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLogical = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPhysical = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUsage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAlerts = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTuning = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtilities = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusBar1
        '
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.StatusBar1.ShowPanels = True
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDatabase, Me.mnuMonitor, Me.mnuAlerts, Me.mnuTuning, Me.mnuUtilities})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'mnuDatabase
        '
        Me.mnuDatabase.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDirectory, Me.mnuOpenDB, Me.mnuCloseDB, Me.mnuExit})
        Me.mnuDatabase.Text = "Database"
        Me.mnuDirectory.Text = "Database Directory"
        Me.mnuOpenDB.Text = "Open Database"
        Me.mnuCloseDB.Text = "Close Database"
        Me.mnuExit.Text = "Exit"
        '
        'mnuMonitor
        '
        Me.mnuMonitor.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStatus, Me.mnuLogical, Me.mnuPhysical, Me.mnuUsage})
        Me.mnuMonitor.Text = "Monitor"
        Me.mnuStatus.Text = "Database Status"
        Me.mnuLogical.Text = "Structure Logical I/O"
        Me.mnuPhysical.Text = "Structure Physical I/O"
        Me.mnuUsage.Text = "Structure Usage"
        Me.mnuAlerts.Text = "Alerts"
        Me.mnuTuning.Text = "Tuning"
        Me.mnuUtilities.Text = "Utilities"
        '
        'dbaMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "dbaMonitor"
        Me.Text = "Monitor 60.0"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
