Namespace AccessLog_60._0
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmLoadMultiple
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
        Me.btnFolder = New System.Windows.Forms.LinkLabel()
        Me.btnFiles = New System.Windows.Forms.LinkLabel()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.btnLoad = New System.Windows.Forms.LinkLabel()
        Me.btnReturn = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'btnFolder
        '
        Me.btnFolder.AutoSize = True
        Me.btnFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnFolder.Location = New System.Drawing.Point(30, 20)
        Me.btnFolder.Name = "btnFolder"
        Me.btnFolder.TabIndex = 0
        Me.btnFolder.TabStop = True
        Me.btnFolder.Text = "Select Folder"
        '
        'btnFiles
        '
        Me.btnFiles.AutoSize = True
        Me.btnFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnFiles.Location = New System.Drawing.Point(250, 20)
        Me.btnFiles.Name = "btnFiles"
        Me.btnFiles.TabIndex = 1
        Me.btnFiles.TabStop = True
        Me.btnFiles.Text = "Select Files"
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(30, 60)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(580, 200)
        Me.ListBox1.TabIndex = 2
        Me.ListBox1.HorizontalScrollbar = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(30, 275)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(580, 28)
        Me.ProgressBar1.TabIndex = 3
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(30, 315)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.TabIndex = 4
        Me.lblStatus.Text = "Select a folder or the files to load"
        '
        'btnLoad
        '
        Me.btnLoad.AutoSize = True
        Me.btnLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnLoad.Location = New System.Drawing.Point(30, 370)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.TabIndex = 5
        Me.btnLoad.TabStop = True
        Me.btnLoad.Text = "Load"
        '
        'btnReturn
        '
        Me.btnReturn.AutoSize = True
        Me.btnReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnReturn.Location = New System.Drawing.Point(250, 370)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.TabIndex = 6
        Me.btnReturn.TabStop = True
        Me.btnReturn.Text = "Return"
        '
        'frmLoadMultiple
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 430)
        Me.Controls.Add(Me.btnFolder)
        Me.Controls.Add(Me.btnFiles)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.btnReturn)
        Me.Name = "frmLoadMultiple"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Load Multiple Log Files"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnFolder As LinkLabel
    Friend WithEvents btnFiles As LinkLabel
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents lblStatus As Label
    Friend WithEvents btnLoad As LinkLabel
    Friend WithEvents btnReturn As LinkLabel
End Class
End Namespace
