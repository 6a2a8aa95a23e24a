<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParameter04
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParameter04))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.lblDB1 = New System.Windows.Forms.Label()
        Me.txtDBName = New System.Windows.Forms.TextBox()
        Me.lblDB2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDBPath = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.rbNow = New System.Windows.Forms.RadioButton()
        Me.rbTime = New System.Windows.Forms.RadioButton()
        Me.dtRunTime = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ckTimeIncr = New System.Windows.Forms.CheckBox()
        Me.dtTimeIncr = New System.Windows.Forms.DateTimePicker()
        Me.ckTimeStop = New System.Windows.Forms.CheckBox()
        Me.dtTimeStop = New System.Windows.Forms.DateTimePicker()
        Me.ckStrIncl = New System.Windows.Forms.CheckBox()
        Me.ckStrExcl = New System.Windows.Forms.CheckBox()
        Me.ckTypesIncl = New System.Windows.Forms.CheckBox()
        Me.ckTypesExcl = New System.Windows.Forms.CheckBox()
        Me.txtCommand = New System.Windows.Forms.TextBox()
        Me.btnTypes = New System.Windows.Forms.Button()
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.btnDone = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.txtBuffer = New System.Windows.Forms.TextBox()
        Me.txtStructList = New System.Windows.Forms.TextBox()
        Me.ckRelative2 = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Type:"
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.Location = New System.Drawing.Point(61, 9)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(69, 16)
        Me.lblType.TabIndex = 1
        Me.lblType.Text = "ANALYZE"
        '
        'lblDB1
        '
        Me.lblDB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDB1.Location = New System.Drawing.Point(12, 52)
        Me.lblDB1.Name = "lblDB1"
        Me.lblDB1.Size = New System.Drawing.Size(206, 19)
        Me.lblDB1.TabIndex = 4
        Me.lblDB1.Text = "Database Name:"
        '
        'txtDBName
        '
        Me.txtDBName.Location = New System.Drawing.Point(224, 51)
        Me.txtDBName.Name = "txtDBName"
        Me.txtDBName.Size = New System.Drawing.Size(294, 20)
        Me.txtDBName.TabIndex = 5
        '
        'lblDB2
        '
        Me.lblDB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDB2.Location = New System.Drawing.Point(12, 71)
        Me.lblDB2.Name = "lblDB2"
        Me.lblDB2.Size = New System.Drawing.Size(245, 19)
        Me.lblDB2.TabIndex = 7
        Me.lblDB2.Text = "(Include Usercode and Family)"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(206, 19)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "DBPath:"
        '
        'txtDBPath
        '
        Me.txtDBPath.Location = New System.Drawing.Point(224, 89)
        Me.txtDBPath.Name = "txtDBPath"
        Me.txtDBPath.Size = New System.Drawing.Size(294, 20)
        Me.txtDBPath.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 118)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 16)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "What Time"
        '
        'rbNow
        '
        Me.rbNow.AutoSize = True
        Me.rbNow.Checked = True
        Me.rbNow.Location = New System.Drawing.Point(40, 137)
        Me.rbNow.Name = "rbNow"
        Me.rbNow.Size = New System.Drawing.Size(150, 17)
        Me.rbNow.TabIndex = 11
        Me.rbNow.TabStop = True
        Me.rbNow.Text = "As Soon as Analyzer Runs"
        Me.rbNow.UseVisualStyleBackColor = True
        '
        'rbTime
        '
        Me.rbTime.AutoSize = True
        Me.rbTime.Location = New System.Drawing.Point(40, 160)
        Me.rbTime.Name = "rbTime"
        Me.rbTime.Size = New System.Drawing.Size(86, 17)
        Me.rbTime.TabIndex = 12
        Me.rbTime.Text = "Specify Time"
        Me.rbTime.UseVisualStyleBackColor = True
        '
        'dtRunTime
        '
        Me.dtRunTime.CustomFormat = "HH:mm"
        Me.dtRunTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtRunTime.Location = New System.Drawing.Point(257, 160)
        Me.dtRunTime.Name = "dtRunTime"
        Me.dtRunTime.ShowUpDown = True
        Me.dtRunTime.Size = New System.Drawing.Size(60, 20)
        Me.dtRunTime.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 191)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(139, 16)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Collect Multiple Times"
        '
        'ckTimeIncr
        '
        Me.ckTimeIncr.AutoSize = True
        Me.ckTimeIncr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckTimeIncr.Location = New System.Drawing.Point(40, 210)
        Me.ckTimeIncr.Name = "ckTimeIncr"
        Me.ckTimeIncr.Size = New System.Drawing.Size(119, 20)
        Me.ckTimeIncr.TabIndex = 15
        Me.ckTimeIncr.Text = "Time Increment"
        Me.ckTimeIncr.UseVisualStyleBackColor = True
        '
        'dtTimeIncr
        '
        Me.dtTimeIncr.CustomFormat = "HH:mm"
        Me.dtTimeIncr.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTimeIncr.Location = New System.Drawing.Point(257, 209)
        Me.dtTimeIncr.Name = "dtTimeIncr"
        Me.dtTimeIncr.ShowUpDown = True
        Me.dtTimeIncr.Size = New System.Drawing.Size(60, 20)
        Me.dtTimeIncr.TabIndex = 16
        '
        'ckTimeStop
        '
        Me.ckTimeStop.AutoSize = True
        Me.ckTimeStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckTimeStop.Location = New System.Drawing.Point(40, 236)
        Me.ckTimeStop.Name = "ckTimeStop"
        Me.ckTimeStop.Size = New System.Drawing.Size(89, 20)
        Me.ckTimeStop.TabIndex = 17
        Me.ckTimeStop.Text = "Time Stop"
        Me.ckTimeStop.UseVisualStyleBackColor = True
        '
        'dtTimeStop
        '
        Me.dtTimeStop.CustomFormat = "HH:mm"
        Me.dtTimeStop.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTimeStop.Location = New System.Drawing.Point(257, 235)
        Me.dtTimeStop.Name = "dtTimeStop"
        Me.dtTimeStop.ShowUpDown = True
        Me.dtTimeStop.Size = New System.Drawing.Size(60, 20)
        Me.dtTimeStop.TabIndex = 19
        '
        'ckStrIncl
        '
        Me.ckStrIncl.AutoSize = True
        Me.ckStrIncl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckStrIncl.Location = New System.Drawing.Point(40, 271)
        Me.ckStrIncl.Name = "ckStrIncl"
        Me.ckStrIncl.Size = New System.Drawing.Size(146, 20)
        Me.ckStrIncl.TabIndex = 20
        Me.ckStrIncl.Text = "Structures to Include"
        Me.ckStrIncl.UseVisualStyleBackColor = True
        '
        'ckStrExcl
        '
        Me.ckStrExcl.AutoSize = True
        Me.ckStrExcl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckStrExcl.Location = New System.Drawing.Point(257, 271)
        Me.ckStrExcl.Name = "ckStrExcl"
        Me.ckStrExcl.Size = New System.Drawing.Size(151, 20)
        Me.ckStrExcl.TabIndex = 21
        Me.ckStrExcl.Text = "Structures to Exclude"
        Me.ckStrExcl.UseVisualStyleBackColor = True
        '
        'ckTypesIncl
        '
        Me.ckTypesIncl.AutoSize = True
        Me.ckTypesIncl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckTypesIncl.Location = New System.Drawing.Point(40, 297)
        Me.ckTypesIncl.Name = "ckTypesIncl"
        Me.ckTypesIncl.Size = New System.Drawing.Size(126, 20)
        Me.ckTypesIncl.TabIndex = 22
        Me.ckTypesIncl.Text = "Types to Include"
        Me.ckTypesIncl.UseVisualStyleBackColor = True
        '
        'ckTypesExcl
        '
        Me.ckTypesExcl.AutoSize = True
        Me.ckTypesExcl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckTypesExcl.Location = New System.Drawing.Point(257, 297)
        Me.ckTypesExcl.Name = "ckTypesExcl"
        Me.ckTypesExcl.Size = New System.Drawing.Size(131, 20)
        Me.ckTypesExcl.TabIndex = 23
        Me.ckTypesExcl.Text = "Types to Exclude"
        Me.ckTypesExcl.UseVisualStyleBackColor = True
        '
        'txtCommand
        '
        Me.txtCommand.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommand.Location = New System.Drawing.Point(40, 271)
        Me.txtCommand.Multiline = True
        Me.txtCommand.Name = "txtCommand"
        Me.txtCommand.Size = New System.Drawing.Size(497, 82)
        Me.txtCommand.TabIndex = 24
        '
        'btnTypes
        '
        Me.btnTypes.BackColor = System.Drawing.SystemColors.Info
        Me.btnTypes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTypes.Location = New System.Drawing.Point(543, 295)
        Me.btnTypes.Name = "btnTypes"
        Me.btnTypes.Size = New System.Drawing.Size(79, 23)
        Me.btnTypes.TabIndex = 25
        Me.btnTypes.Text = "Select Types"
        Me.btnTypes.UseVisualStyleBackColor = False
        '
        'btnContinue
        '
        Me.btnContinue.BackColor = System.Drawing.SystemColors.Info
        Me.btnContinue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnContinue.Location = New System.Drawing.Point(40, 392)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(75, 23)
        Me.btnContinue.TabIndex = 26
        Me.btnContinue.Text = "Continue"
        Me.btnContinue.UseVisualStyleBackColor = False
        '
        'btnDone
        '
        Me.btnDone.BackColor = System.Drawing.SystemColors.Info
        Me.btnDone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDone.Location = New System.Drawing.Point(206, 392)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(75, 23)
        Me.btnDone.TabIndex = 27
        Me.btnDone.Text = "Done"
        Me.btnDone.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Info
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(383, 392)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 28
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'txtBuffer
        '
        Me.txtBuffer.Location = New System.Drawing.Point(224, 51)
        Me.txtBuffer.Name = "txtBuffer"
        Me.txtBuffer.Size = New System.Drawing.Size(61, 20)
        Me.txtBuffer.TabIndex = 29
        '
        'txtStructList
        '
        Me.txtStructList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStructList.Location = New System.Drawing.Point(447, 271)
        Me.txtStructList.Name = "txtStructList"
        Me.txtStructList.Size = New System.Drawing.Size(191, 22)
        Me.txtStructList.TabIndex = 30
        '
        'ckRelative2
        '
        Me.ckRelative2.AutoSize = True
        Me.ckRelative2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckRelative2.Location = New System.Drawing.Point(368, 235)
        Me.ckRelative2.Name = "ckRelative2"
        Me.ckRelative2.Size = New System.Drawing.Size(77, 20)
        Me.ckRelative2.TabIndex = 31
        Me.ckRelative2.Text = "Relative"
        Me.ckRelative2.UseVisualStyleBackColor = True
        '
        'frmParameter04
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(696, 446)
        Me.Controls.Add(Me.ckRelative2)
        Me.Controls.Add(Me.txtStructList)
        Me.Controls.Add(Me.txtBuffer)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.btnContinue)
        Me.Controls.Add(Me.btnTypes)
        Me.Controls.Add(Me.ckTypesExcl)
        Me.Controls.Add(Me.ckTypesIncl)
        Me.Controls.Add(Me.ckStrExcl)
        Me.Controls.Add(Me.ckStrIncl)
        Me.Controls.Add(Me.dtTimeStop)
        Me.Controls.Add(Me.ckTimeStop)
        Me.Controls.Add(Me.dtTimeIncr)
        Me.Controls.Add(Me.ckTimeIncr)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.dtRunTime)
        Me.Controls.Add(Me.rbTime)
        Me.Controls.Add(Me.rbNow)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtDBPath)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblDB2)
        Me.Controls.Add(Me.txtDBName)
        Me.Controls.Add(Me.lblDB1)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCommand)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmParameter04"
        Me.Text = "Define Parameter Command"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblDB1 As System.Windows.Forms.Label
    Friend WithEvents txtDBName As System.Windows.Forms.TextBox
    Friend WithEvents lblDB2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDBPath As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents rbNow As System.Windows.Forms.RadioButton
    Friend WithEvents rbTime As System.Windows.Forms.RadioButton
    Friend WithEvents dtRunTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ckTimeIncr As System.Windows.Forms.CheckBox
    Friend WithEvents dtTimeIncr As System.Windows.Forms.DateTimePicker
    Friend WithEvents ckTimeStop As System.Windows.Forms.CheckBox
    Friend WithEvents dtTimeStop As System.Windows.Forms.DateTimePicker
    Friend WithEvents ckStrIncl As System.Windows.Forms.CheckBox
    Friend WithEvents ckStrExcl As System.Windows.Forms.CheckBox
    Friend WithEvents ckTypesIncl As System.Windows.Forms.CheckBox
    Friend WithEvents ckTypesExcl As System.Windows.Forms.CheckBox
    Friend WithEvents txtCommand As System.Windows.Forms.TextBox
    Friend WithEvents btnTypes As System.Windows.Forms.Button
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents btnDone As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtBuffer As System.Windows.Forms.TextBox
    Friend WithEvents txtStructList As System.Windows.Forms.TextBox
    Friend WithEvents ckRelative2 As System.Windows.Forms.CheckBox
End Class
