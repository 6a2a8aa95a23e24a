<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSiteName = New System.Windows.Forms.TextBox()
        Me.cboPaperSize = New System.Windows.Forms.ComboBox()
        Me.ckEmptyReport = New System.Windows.Forms.CheckBox()
        Me.txtPoprptdays = New System.Windows.Forms.TextBox()
        Me.txtLeftMargin = New System.Windows.Forms.TextBox()
        Me.txtRightMargin = New System.Windows.Forms.TextBox()
        Me.cmdSave = New System.Windows.Forms.LinkLabel()
        Me.cmdCancel = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Site Name:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Paper Size:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Days used to Project Growth:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 143)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Left Margin (inches):"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 173)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Right Margin (inches):"
        '
        'txtSiteName
        '
        Me.txtSiteName.Location = New System.Drawing.Point(190, 20)
        Me.txtSiteName.Name = "txtSiteName"
        Me.txtSiteName.Size = New System.Drawing.Size(250, 20)
        '
        'cboPaperSize
        '
        Me.cboPaperSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaperSize.Items.AddRange(New Object() {"US", "A4"})
        Me.cboPaperSize.Location = New System.Drawing.Point(190, 50)
        Me.cboPaperSize.Name = "cboPaperSize"
        Me.cboPaperSize.Size = New System.Drawing.Size(80, 21)
        '
        'ckEmptyReport
        '
        Me.ckEmptyReport.Text = "Produce a page for reports without data"
        Me.ckEmptyReport.Location = New System.Drawing.Point(190, 80)
        Me.ckEmptyReport.Name = "ckEmptyReport"
        Me.ckEmptyReport.Size = New System.Drawing.Size(250, 20)
        '
        'txtPoprptdays
        '
        Me.txtPoprptdays.Location = New System.Drawing.Point(190, 110)
        Me.txtPoprptdays.Name = "txtPoprptdays"
        Me.txtPoprptdays.Size = New System.Drawing.Size(60, 20)
        '
        'txtLeftMargin
        '
        Me.txtLeftMargin.Location = New System.Drawing.Point(190, 140)
        Me.txtLeftMargin.Name = "txtLeftMargin"
        Me.txtLeftMargin.Size = New System.Drawing.Size(60, 20)
        '
        'txtRightMargin
        '
        Me.txtRightMargin.Location = New System.Drawing.Point(190, 170)
        Me.txtRightMargin.Name = "txtRightMargin"
        Me.txtRightMargin.Size = New System.Drawing.Size(60, 20)
        '
        'cmdSave
        '
        Me.cmdSave.AutoSize = True
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(340, 215)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.TabStop = True
        Me.cmdSave.Text = "Save"
        '
        'cmdCancel
        '
        Me.cmdCancel.AutoSize = True
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(420, 215)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.TabStop = True
        Me.cmdCancel.Text = "Cancel"
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 250)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtRightMargin)
        Me.Controls.Add(Me.txtLeftMargin)
        Me.Controls.Add(Me.txtPoprptdays)
        Me.Controls.Add(Me.ckEmptyReport)
        Me.Controls.Add(Me.cboPaperSize)
        Me.Controls.Add(Me.txtSiteName)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmOptions"
        Me.Text = "Set Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSiteName As System.Windows.Forms.TextBox
    Friend WithEvents cboPaperSize As System.Windows.Forms.ComboBox
    Friend WithEvents ckEmptyReport As System.Windows.Forms.CheckBox
    Friend WithEvents txtPoprptdays As System.Windows.Forms.TextBox
    Friend WithEvents txtLeftMargin As System.Windows.Forms.TextBox
    Friend WithEvents txtRightMargin As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdCancel As System.Windows.Forms.LinkLabel
End Class
