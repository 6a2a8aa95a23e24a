<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dbaAnalyzer
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents HP As System.Windows.Forms.HelpProvider
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDatasetCalc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSetCalc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSupport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCheckUpdates As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWebSite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportAProblemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private components As System.ComponentModel.IContainer

#End Region


    <DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dbaAnalyzer))
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel()
        Me.HP = New System.Windows.Forms.HelpProvider()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDatasetCalc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetCalc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSupport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCheckUpdates = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWebSite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportAProblemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 1421)
        Me.StatusBar1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(1504, 42)
        Me.StatusBar1.TabIndex = 2
        Me.StatusBar1.Text = "StatusBar1"
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Text = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 1291
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.StatusBarPanel2.Name = "StatusBarPanel2"
        Me.StatusBarPanel2.Text = "StatusBarPanel2"
        Me.StatusBarPanel2.Width = 180
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTools, Me.mnuSupport, Me.mnuHelp, Me.mnuAbout})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(12, 4, 0, 4)
        Me.MenuStrip1.Size = New System.Drawing.Size(1504, 57)
        Me.MenuStrip1.TabIndex = 4
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDatasetCalc, Me.mnuSetCalc})
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Size = New System.Drawing.Size(106, 49)
        Me.mnuTools.Text = "Tools"
        '
        'mnuDatasetCalc
        '
        Me.mnuDatasetCalc.Name = "mnuDatasetCalc"
        Me.mnuDatasetCalc.Size = New System.Drawing.Size(521, 50)
        Me.mnuDatasetCalc.Text = "Dataset Blocksize Calculator"
        '
        'mnuSetCalc
        '
        Me.mnuSetCalc.Name = "mnuSetCalc"
        Me.mnuSetCalc.Size = New System.Drawing.Size(521, 50)
        Me.mnuSetCalc.Text = "Set Blocksize Calculator"
        '
        'mnuSupport
        '
        Me.mnuSupport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCheckUpdates, Me.mnuWebSite, Me.ReportAProblemToolStripMenuItem})
        Me.mnuSupport.Name = "mnuSupport"
        Me.mnuSupport.Size = New System.Drawing.Size(146, 49)
        Me.mnuSupport.Text = "Support"
        '
        'mnuCheckUpdates
        '
        Me.mnuCheckUpdates.Name = "mnuCheckUpdates"
        Me.mnuCheckUpdates.Size = New System.Drawing.Size(411, 50)
        Me.mnuCheckUpdates.Text = "Check for Updates"
        '
        'mnuWebSite
        '
        Me.mnuWebSite.Name = "mnuWebSite"
        Me.mnuWebSite.Size = New System.Drawing.Size(411, 50)
        Me.mnuWebSite.Text = "bridaVex Web Site"
        '
        'ReportAProblemToolStripMenuItem
        '
        Me.ReportAProblemToolStripMenuItem.Name = "ReportAProblemToolStripMenuItem"
        Me.ReportAProblemToolStripMenuItem.Size = New System.Drawing.Size(411, 50)
        Me.ReportAProblemToolStripMenuItem.Text = "Report a Problem"
        '
        'mnuHelp
        '
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(99, 49)
        Me.mnuHelp.Text = "Help"
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(120, 49)
        Me.mnuAbout.Text = "About"
        '
        'dbaAnalyzer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1504, 1463)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Name = "dbaAnalyzer"
        Me.Text = "bridaVex/Analyzer 60.0"
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
