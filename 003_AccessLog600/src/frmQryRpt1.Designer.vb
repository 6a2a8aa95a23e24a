Namespace AccessLog_60._0
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmQryRpt1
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboHost = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboDatabase = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboProgram = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtFrom = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTo = New System.Windows.Forms.TextBox()
        Me.lblError = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.LinkLabel()
        Me.btnNext = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Choose what the report covers; leave (All) or an empty date for no limit."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Host"
        '
        'cboHost
        '
        Me.cboHost.Location = New System.Drawing.Point(180, 57)
        Me.cboHost.Name = "cboHost"
        Me.cboHost.Size = New System.Drawing.Size(400, 21)
        Me.cboHost.TabIndex = 2
        Me.cboHost.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Database"
        '
        'cboDatabase
        '
        Me.cboDatabase.Location = New System.Drawing.Point(180, 97)
        Me.cboDatabase.Name = "cboDatabase"
        Me.cboDatabase.Size = New System.Drawing.Size(400, 21)
        Me.cboDatabase.TabIndex = 4
        Me.cboDatabase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(30, 140)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Program Name"
        '
        'cboProgram
        '
        Me.cboProgram.Location = New System.Drawing.Point(180, 137)
        Me.cboProgram.Name = "cboProgram"
        Me.cboProgram.Size = New System.Drawing.Size(400, 21)
        Me.cboProgram.TabIndex = 6
        Me.cboProgram.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(30, 180)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "From Date Time"
        '
        'txtFrom
        '
        Me.txtFrom.Location = New System.Drawing.Point(180, 177)
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(200, 20)
        Me.txtFrom.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(30, 220)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "To Date Time"
        '
        'txtTo
        '
        Me.txtTo.Location = New System.Drawing.Point(180, 217)
        Me.txtTo.Name = "txtTo"
        Me.txtTo.Size = New System.Drawing.Size(200, 20)
        Me.txtTo.TabIndex = 10
        '
        'lblError
        '
        Me.lblError.AutoSize = True
        Me.lblError.Location = New System.Drawing.Point(30, 260)
        Me.lblError.Name = "lblError"
        Me.lblError.TabIndex = 11
        Me.lblError.Text = ""
        Me.lblError.ForeColor = System.Drawing.Color.Red
        '
        'btnCancel
        '
        Me.btnCancel.AutoSize = True
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Location = New System.Drawing.Point(30, 320)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.TabStop = True
        Me.btnCancel.Text = "Cancel/Exit"
        '
        'btnNext
        '
        Me.btnNext.AutoSize = True
        Me.btnNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnNext.Location = New System.Drawing.Point(480, 320)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.TabIndex = 13
        Me.btnNext.TabStop = True
        Me.btnNext.Text = "Next"
        '
        'frmQryRpt1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 380)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboHost)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboDatabase)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboProgram)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtFrom)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtTo)
        Me.Controls.Add(Me.lblError)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnNext)
        Me.Name = "frmQryRpt1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Report Selection"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents cboHost As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cboDatabase As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cboProgram As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtFrom As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtTo As TextBox
    Friend WithEvents lblError As Label
    Friend WithEvents btnCancel As LinkLabel
    Friend WithEvents btnNext As LinkLabel
End Class
End Namespace
