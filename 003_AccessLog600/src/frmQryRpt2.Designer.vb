Namespace AccessLog_60._0
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmQryRpt2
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
        Me.cboField = New System.Windows.Forms.ComboBox()
        Me.cboCondition = New System.Windows.Forms.ComboBox()
        Me.txtValue1 = New System.Windows.Forms.TextBox()
        Me.txtValue2 = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.lblError = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.LinkLabel()
        Me.btnBack = New System.Windows.Forms.LinkLabel()
        Me.btnNext = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Add any further conditions; the report lists the entries meeting all of them."
        '
        'cboField
        '
        Me.cboField.Location = New System.Drawing.Point(30, 60)
        Me.cboField.Name = "cboField"
        Me.cboField.Size = New System.Drawing.Size(160, 21)
        Me.cboField.TabIndex = 1
        Me.cboField.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cboCondition
        '
        Me.cboCondition.Location = New System.Drawing.Point(200, 60)
        Me.cboCondition.Name = "cboCondition"
        Me.cboCondition.Size = New System.Drawing.Size(140, 21)
        Me.cboCondition.TabIndex = 2
        Me.cboCondition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'txtValue1
        '
        Me.txtValue1.Location = New System.Drawing.Point(350, 60)
        Me.txtValue1.Name = "txtValue1"
        Me.txtValue1.Size = New System.Drawing.Size(120, 20)
        Me.txtValue1.TabIndex = 3
        '
        'txtValue2
        '
        Me.txtValue2.Location = New System.Drawing.Point(480, 60)
        Me.txtValue2.Name = "txtValue2"
        Me.txtValue2.Size = New System.Drawing.Size(120, 20)
        Me.txtValue2.TabIndex = 4
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(30, 95)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(90, 26)
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "Add"
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(130, 95)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(90, 26)
        Me.btnRemove.TabIndex = 6
        Me.btnRemove.Text = "Remove"
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(30, 135)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(570, 160)
        Me.ListBox1.TabIndex = 7
        '
        'lblError
        '
        Me.lblError.AutoSize = True
        Me.lblError.Location = New System.Drawing.Point(30, 305)
        Me.lblError.Name = "lblError"
        Me.lblError.TabIndex = 8
        Me.lblError.Text = ""
        Me.lblError.ForeColor = System.Drawing.Color.Red
        '
        'btnCancel
        '
        Me.btnCancel.AutoSize = True
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Location = New System.Drawing.Point(30, 380)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.TabStop = True
        Me.btnCancel.Text = "Cancel/Exit"
        '
        'btnBack
        '
        Me.btnBack.AutoSize = True
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnBack.Location = New System.Drawing.Point(270, 380)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.TabIndex = 10
        Me.btnBack.TabStop = True
        Me.btnBack.Text = "Back"
        '
        'btnNext
        '
        Me.btnNext.AutoSize = True
        Me.btnNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnNext.Location = New System.Drawing.Point(480, 380)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.TabIndex = 11
        Me.btnNext.TabStop = True
        Me.btnNext.Text = "Next"
        '
        'frmQryRpt2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 440)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboField)
        Me.Controls.Add(Me.cboCondition)
        Me.Controls.Add(Me.txtValue1)
        Me.Controls.Add(Me.txtValue2)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.lblError)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnNext)
        Me.Name = "frmQryRpt2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Report Conditions"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents cboField As ComboBox
    Friend WithEvents cboCondition As ComboBox
    Friend WithEvents txtValue1 As TextBox
    Friend WithEvents txtValue2 As TextBox
    Friend WithEvents btnAdd As Button
    Friend WithEvents btnRemove As Button
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents lblError As Label
    Friend WithEvents btnCancel As LinkLabel
    Friend WithEvents btnBack As LinkLabel
    Friend WithEvents btnNext As LinkLabel
End Class
End Namespace
