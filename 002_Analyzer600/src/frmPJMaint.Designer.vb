<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPJMaint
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
        Me.lstJobs = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboHost = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboDatabase = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboPrinter = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPDFdir = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lstLines = New System.Windows.Forms.ListBox()
        Me.cboReports = New System.Windows.Forms.ComboBox()
        Me.cmdAddLine = New System.Windows.Forms.Button()
        Me.cmdRemoveLine = New System.Windows.Forms.Button()
        Me.cmdNew = New System.Windows.Forms.LinkLabel()
        Me.cmdSave = New System.Windows.Forms.LinkLabel()
        Me.cmdDelete = New System.Windows.Forms.LinkLabel()
        Me.cmdMainMenu = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Print Jobs"
        '
        'lstJobs
        '
        Me.lstJobs.Location = New System.Drawing.Point(20, 35)
        Me.lstJobs.Name = "lstJobs"
        Me.lstJobs.Size = New System.Drawing.Size(200, 342)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(240, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(340, 12)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(320, 20)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(240, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Host"
        '
        'cboHost
        '
        Me.cboHost.Location = New System.Drawing.Point(340, 42)
        Me.cboHost.Name = "cboHost"
        Me.cboHost.Size = New System.Drawing.Size(320, 21)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(240, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Database"
        '
        'cboDatabase
        '
        Me.cboDatabase.Location = New System.Drawing.Point(340, 72)
        Me.cboDatabase.Name = "cboDatabase"
        Me.cboDatabase.Size = New System.Drawing.Size(320, 21)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(240, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Printer"
        '
        'cboPrinter
        '
        Me.cboPrinter.Location = New System.Drawing.Point(340, 102)
        Me.cboPrinter.Name = "cboPrinter"
        Me.cboPrinter.Size = New System.Drawing.Size(320, 21)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(240, 135)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "PDF Folder"
        '
        'txtPDFdir
        '
        Me.txtPDFdir.Location = New System.Drawing.Point(340, 132)
        Me.txtPDFdir.Name = "txtPDFdir"
        Me.txtPDFdir.Size = New System.Drawing.Size(320, 20)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(240, 165)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Reports (type,subtype name)"
        '
        'lstLines
        '
        Me.lstLines.Location = New System.Drawing.Point(240, 185)
        Me.lstLines.Name = "lstLines"
        Me.lstLines.Size = New System.Drawing.Size(420, 134)
        '
        'cboReports
        '
        Me.cboReports.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReports.Location = New System.Drawing.Point(240, 325)
        Me.cboReports.Name = "cboReports"
        Me.cboReports.Size = New System.Drawing.Size(260, 21)
        '
        'cmdAddLine
        '
        Me.cmdAddLine.Location = New System.Drawing.Point(510, 324)
        Me.cmdAddLine.Name = "cmdAddLine"
        Me.cmdAddLine.Size = New System.Drawing.Size(70, 23)
        Me.cmdAddLine.Text = "Add"
        '
        'cmdRemoveLine
        '
        Me.cmdRemoveLine.Location = New System.Drawing.Point(590, 324)
        Me.cmdRemoveLine.Name = "cmdRemoveLine"
        Me.cmdRemoveLine.Size = New System.Drawing.Size(70, 23)
        Me.cmdRemoveLine.Text = "Remove"
        '
        'cmdNew
        '
        Me.cmdNew.AutoSize = True
        Me.cmdNew.Location = New System.Drawing.Point(240, 405)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.TabStop = True
        Me.cmdNew.Text = "New Job"
        '
        'cmdSave
        '
        Me.cmdSave.AutoSize = True
        Me.cmdSave.Location = New System.Drawing.Point(330, 405)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.TabStop = True
        Me.cmdSave.Text = "Save Job"
        '
        'cmdDelete
        '
        Me.cmdDelete.AutoSize = True
        Me.cmdDelete.Location = New System.Drawing.Point(420, 405)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.TabStop = True
        Me.cmdDelete.Text = "Delete Job"
        '
        'cmdMainMenu
        '
        Me.cmdMainMenu.AutoSize = True
        Me.cmdMainMenu.Location = New System.Drawing.Point(590, 405)
        Me.cmdMainMenu.Name = "cmdMainMenu"
        Me.cmdMainMenu.TabStop = True
        Me.cmdMainMenu.Text = "Main Menu"
        '
        'frmPJMaint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(696, 446)
        Me.Controls.Add(Me.cmdMainMenu)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cmdRemoveLine)
        Me.Controls.Add(Me.cmdAddLine)
        Me.Controls.Add(Me.cboReports)
        Me.Controls.Add(Me.lstLines)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtPDFdir)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboPrinter)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboDatabase)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboHost)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstJobs)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmPJMaint"
        Me.Text = "Maintain Print Jobs"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstJobs As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboHost As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboDatabase As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPDFdir As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lstLines As System.Windows.Forms.ListBox
    Friend WithEvents cboReports As System.Windows.Forms.ComboBox
    Friend WithEvents cmdAddLine As System.Windows.Forms.Button
    Friend WithEvents cmdRemoveLine As System.Windows.Forms.Button
    Friend WithEvents cmdNew As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdSave As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdDelete As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdMainMenu As System.Windows.Forms.LinkLabel
End Class
