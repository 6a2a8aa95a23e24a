<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMainMenu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMainMenu))
        Me.btnColl = New System.Windows.Forms.Button()
        Me.lblSelectChoices = New System.Windows.Forms.Label()
        Me.OpenFileDialogMM = New System.Windows.Forms.OpenFileDialog()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.btnDBReports = New System.Windows.Forms.LinkLabel()
        Me.btnMultDB = New System.Windows.Forms.LinkLabel()
        Me.btnGraphs = New System.Windows.Forms.LinkLabel()
        Me.btnView = New System.Windows.Forms.LinkLabel()
        Me.btnPrint = New System.Windows.Forms.LinkLabel()
        Me.btnSnaps = New System.Windows.Forms.LinkLabel()
        Me.btnChoice1 = New System.Windows.Forms.LinkLabel()
        Me.btnExit = New System.Windows.Forms.LinkLabel()
        Me.btnUtil = New System.Windows.Forms.LinkLabel()
        Me.btnChoice2 = New System.Windows.Forms.LinkLabel()
        Me.btnChoice3 = New System.Windows.Forms.LinkLabel()
        Me.btnChoice4 = New System.Windows.Forms.LinkLabel()
        Me.btnChoice5 = New System.Windows.Forms.LinkLabel()
        Me.btnChoice6 = New System.Windows.Forms.LinkLabel()
        Me.btnDBStatus = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'btnColl
        '
        Me.btnColl.BackColor = System.Drawing.SystemColors.Info
        Me.btnColl.Enabled = False
        Me.btnColl.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.ControlDark
        Me.btnColl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnColl.Location = New System.Drawing.Point(560, 1194)
        Me.btnColl.Margin = New System.Windows.Forms.Padding(6)
        Me.btnColl.Name = "btnColl"
        Me.btnColl.Size = New System.Drawing.Size(544, 62)
        Me.btnColl.TabIndex = 7
        Me.btnColl.Text = "Build Parameter File"
        Me.btnColl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnColl.UseVisualStyleBackColor = False
        Me.btnColl.Visible = False
        '
        'lblSelectChoices
        '
        Me.lblSelectChoices.AutoSize = True
        Me.lblSelectChoices.Enabled = False
        Me.lblSelectChoices.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectChoices.Location = New System.Drawing.Point(780, 75)
        Me.lblSelectChoices.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblSelectChoices.Name = "lblSelectChoices"
        Me.lblSelectChoices.Size = New System.Drawing.Size(267, 44)
        Me.lblSelectChoices.TabIndex = 9
        Me.lblSelectChoices.Text = "Select Choice"
        Me.lblSelectChoices.Visible = False
        '
        'OpenFileDialogMM
        '
        Me.OpenFileDialogMM.FileName = "OpenFileDialog1"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1180, 1204)
        Me.Button1.Margin = New System.Windows.Forms.Padding(6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(150, 44)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'btnDBReports
        '
        Me.btnDBReports.AutoSize = True
        Me.btnDBReports.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDBReports.Location = New System.Drawing.Point(66, 152)
        Me.btnDBReports.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.btnDBReports.Name = "btnDBReports"
        Me.btnDBReports.Size = New System.Drawing.Size(325, 44)
        Me.btnDBReports.TabIndex = 17
        Me.btnDBReports.TabStop = True
        Me.btnDBReports.Text = "Database Reports"
        '
        'btnMultDB
        '
        Me.btnMultDB.AutoSize = True
        Me.btnMultDB.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMultDB.Location = New System.Drawing.Point(66, 225)
        Me.btnMultDB.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.btnMultDB.Name = "btnMultDB"
        Me.btnMultDB.Size = New System.Drawing.Size(468, 44)
        Me.btnMultDB.TabIndex = 18
        Me.btnMultDB.TabStop = True
        Me.btnMultDB.Text = "Multiple Database Reports"
        '
        'btnGraphs
        '
        Me.btnGraphs.AutoSize = True
        Me.btnGraphs.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGraphs.Location = New System.Drawing.Point(68, 296)
        Me.btnGraphs.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.btnGraphs.Name = "btnGraphs"
        Me.btnGraphs.Size = New System.Drawing.Size(145, 44)
        Me.btnGraphs.TabIndex = 19
        Me.btnGraphs.TabStop = True
        Me.btnGraphs.Text = "Graphs"
        '
        'btnView
        '
        Me.btnView.AutoSize = True
        Me.btnView.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnView.Location = New System.Drawing.Point(68, 371)
        Me.btnView.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(267, 44)
        Me.btnView.TabIndex = 21
        Me.btnView.TabStop = True
        Me.btnView.Text = "Structure View"
        '
        'btnPrint
        '
        Me.btnPrint.AutoSize = True
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(68, 446)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(189, 44)
        Me.btnPrint.TabIndex = 22
        Me.btnPrint.TabStop = True
        Me.btnPrint.Text = "Print Jobs"
        '
        'btnSnaps
        '
        Me.btnSnaps.AutoSize = True
        Me.btnSnaps.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSnaps.Location = New System.Drawing.Point(68, 521)
        Me.btnSnaps.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.btnSnaps.Name = "btnSnaps"
        Me.btnSnaps.Size = New System.Drawing.Size(199, 44)
        Me.btnSnaps.TabIndex = 23
        Me.btnSnaps.TabStop = True
        Me.btnSnaps.Text = "Snapshots"
        '
        'btnChoice1
        '
        Me.btnChoice1.AutoSize = True
        Me.btnChoice1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChoice1.Location = New System.Drawing.Point(778, 154)
        Me.btnChoice1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.btnChoice1.Name = "btnChoice1"
        Me.btnChoice1.Size = New System.Drawing.Size(159, 44)
        Me.btnChoice1.TabIndex = 24
        Me.btnChoice1.TabStop = True
        Me.btnChoice1.Text = "Choice1"
        '
        'btnExit
        '
        Me.btnExit.AutoSize = True
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(66, 912)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(84, 44)
        Me.btnExit.TabIndex = 25
        Me.btnExit.TabStop = True
        Me.btnExit.Text = "Exit"
        '
        'btnUtil
        '
        Me.btnUtil.AutoSize = True
        Me.btnUtil.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUtil.Location = New System.Drawing.Point(68, 600)
        Me.btnUtil.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.btnUtil.Name = "btnUtil"
        Me.btnUtil.Size = New System.Drawing.Size(145, 44)
        Me.btnUtil.TabIndex = 26
        Me.btnUtil.TabStop = True
        Me.btnUtil.Text = "Utilities"
        '
        'btnChoice2
        '
        Me.btnChoice2.AutoSize = True
        Me.btnChoice2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChoice2.Location = New System.Drawing.Point(778, 225)
        Me.btnChoice2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.btnChoice2.Name = "btnChoice2"
        Me.btnChoice2.Size = New System.Drawing.Size(169, 44)
        Me.btnChoice2.TabIndex = 27
        Me.btnChoice2.TabStop = True
        Me.btnChoice2.Text = "Choice 2"
        '
        'btnChoice3
        '
        Me.btnChoice3.AutoSize = True
        Me.btnChoice3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChoice3.Location = New System.Drawing.Point(778, 300)
        Me.btnChoice3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.btnChoice3.Name = "btnChoice3"
        Me.btnChoice3.Size = New System.Drawing.Size(169, 44)
        Me.btnChoice3.TabIndex = 28
        Me.btnChoice3.TabStop = True
        Me.btnChoice3.Text = "Choice 3"
        '
        'btnChoice4
        '
        Me.btnChoice4.AutoSize = True
        Me.btnChoice4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChoice4.Location = New System.Drawing.Point(778, 375)
        Me.btnChoice4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.btnChoice4.Name = "btnChoice4"
        Me.btnChoice4.Size = New System.Drawing.Size(169, 44)
        Me.btnChoice4.TabIndex = 29
        Me.btnChoice4.TabStop = True
        Me.btnChoice4.Text = "Choice 4"
        '
        'btnChoice5
        '
        Me.btnChoice5.AutoSize = True
        Me.btnChoice5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChoice5.Location = New System.Drawing.Point(778, 450)
        Me.btnChoice5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.btnChoice5.Name = "btnChoice5"
        Me.btnChoice5.Size = New System.Drawing.Size(169, 44)
        Me.btnChoice5.TabIndex = 30
        Me.btnChoice5.TabStop = True
        Me.btnChoice5.Text = "Choice 5"
        '
        'btnChoice6
        '
        Me.btnChoice6.AutoSize = True
        Me.btnChoice6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChoice6.Location = New System.Drawing.Point(778, 529)
        Me.btnChoice6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.btnChoice6.Name = "btnChoice6"
        Me.btnChoice6.Size = New System.Drawing.Size(169, 44)
        Me.btnChoice6.TabIndex = 31
        Me.btnChoice6.TabStop = True
        Me.btnChoice6.Text = "Choice 6"
        '
        'btnDBStatus
        '
        Me.btnDBStatus.AutoSize = True
        Me.btnDBStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDBStatus.Location = New System.Drawing.Point(68, 75)
        Me.btnDBStatus.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.btnDBStatus.Name = "btnDBStatus"
        Me.btnDBStatus.Size = New System.Drawing.Size(417, 44)
        Me.btnDBStatus.TabIndex = 32
        Me.btnDBStatus.TabStop = True
        Me.btnDBStatus.Text = "Database Status Check"
        '
        'frmMainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1392, 1271)
        Me.Controls.Add(Me.btnDBStatus)
        Me.Controls.Add(Me.btnChoice6)
        Me.Controls.Add(Me.btnChoice5)
        Me.Controls.Add(Me.btnChoice4)
        Me.Controls.Add(Me.btnChoice3)
        Me.Controls.Add(Me.btnChoice2)
        Me.Controls.Add(Me.btnUtil)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnChoice1)
        Me.Controls.Add(Me.btnSnaps)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.btnGraphs)
        Me.Controls.Add(Me.btnMultDB)
        Me.Controls.Add(Me.btnDBReports)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblSelectChoices)
        Me.Controls.Add(Me.btnColl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(5, 5)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "frmMainMenu"
        Me.Text = "Analyzer 13.0"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnColl As System.Windows.Forms.Button
    Friend WithEvents lblSelectChoices As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialogMM As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents btnDBReports As System.Windows.Forms.LinkLabel
    Friend WithEvents btnMultDB As System.Windows.Forms.LinkLabel
    Friend WithEvents btnGraphs As System.Windows.Forms.LinkLabel
    Friend WithEvents btnView As System.Windows.Forms.LinkLabel
    Friend WithEvents btnPrint As System.Windows.Forms.LinkLabel
    Friend WithEvents btnSnaps As System.Windows.Forms.LinkLabel
    Friend WithEvents btnChoice1 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnExit As System.Windows.Forms.LinkLabel
    Friend WithEvents btnUtil As System.Windows.Forms.LinkLabel
    Friend WithEvents btnChoice2 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnChoice3 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnChoice4 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnChoice5 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnChoice6 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnDBStatus As System.Windows.Forms.LinkLabel

End Class
