<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBlocksizeDS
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
        Me.txtRecSize = New System.Windows.Forms.TextBox()
        Me.chkChecksum = New System.Windows.Forms.CheckBox()
        Me.chkAddressCheck = New System.Windows.Forms.CheckBox()
        Me.cmdCalc = New System.Windows.Forms.LinkLabel()
        Me.lvFactors = New System.Windows.Forms.ListView()
        Me.colFactor = New System.Windows.Forms.ColumnHeader()
        Me.colSize = New System.Windows.Forms.ColumnHeader()
        Me.colWasted = New System.Windows.Forms.ColumnHeader()
        Me.lblBest = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 20)
        Me.Label1.Text = "Record Size (Words)"
        '
        'txtRecSize
        '
        Me.txtRecSize.Location = New System.Drawing.Point(145, 12)
        Me.txtRecSize.Name = "txtRecSize"
        Me.txtRecSize.Size = New System.Drawing.Size(80, 20)
        '
        'chkChecksum
        '
        Me.chkChecksum.Location = New System.Drawing.Point(245, 12)
        Me.chkChecksum.Name = "chkChecksum"
        Me.chkChecksum.Size = New System.Drawing.Size(90, 24)
        Me.chkChecksum.Text = "Checksum"
        '
        'chkAddressCheck
        '
        Me.chkAddressCheck.Location = New System.Drawing.Point(340, 12)
        Me.chkAddressCheck.Name = "chkAddressCheck"
        Me.chkAddressCheck.Size = New System.Drawing.Size(120, 24)
        Me.chkAddressCheck.Text = "Address Check"
        '
        'cmdCalc
        '
        Me.cmdCalc.AutoSize = True
        Me.cmdCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCalc.Location = New System.Drawing.Point(480, 12)
        Me.cmdCalc.Name = "cmdCalc"
        Me.cmdCalc.TabStop = True
        Me.cmdCalc.Text = "Calculate"
        '
        'lvFactors
        '
        Me.lvFactors.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFactor, Me.colSize, Me.colWasted})
        Me.lvFactors.FullRowSelect = True
        Me.lvFactors.HideSelection = False
        Me.lvFactors.MultiSelect = False
        Me.lvFactors.Location = New System.Drawing.Point(12, 45)
        Me.lvFactors.Name = "lvFactors"
        Me.lvFactors.Size = New System.Drawing.Size(670, 320)
        Me.lvFactors.UseCompatibleStateImageBehavior = False
        Me.lvFactors.View = System.Windows.Forms.View.Details
        '
        'colFactor
        '
        Me.colFactor.Text = "Blocking Factor"
        Me.colFactor.Width = 150
        '
        'colSize
        '
        Me.colSize.Text = "Blocksize (Words)"
        Me.colSize.Width = 150
        '
        'colWasted
        '
        Me.colWasted.Text = "Wasted (Words)"
        Me.colWasted.Width = 150
        '
        'lblBest
        '
        Me.lblBest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBest.Location = New System.Drawing.Point(12, 375)
        Me.lblBest.Name = "lblBest"
        Me.lblBest.Size = New System.Drawing.Size(670, 24)
        '
        'cmdClose
        '
        Me.cmdClose.AutoSize = True
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(590, 417)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.TabStop = True
        Me.cmdClose.Text = "Close"
        '
        'frmBlocksizeDS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(696, 446)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtRecSize)
        Me.Controls.Add(Me.chkChecksum)
        Me.Controls.Add(Me.chkAddressCheck)
        Me.Controls.Add(Me.cmdCalc)
        Me.Controls.Add(Me.lvFactors)
        Me.Controls.Add(Me.lblBest)
        Me.Controls.Add(Me.cmdClose)
        Me.Name = "frmBlocksizeDS"
        Me.Text = "Dataset Blocksize Calculator"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtRecSize As System.Windows.Forms.TextBox
    Friend WithEvents chkChecksum As System.Windows.Forms.CheckBox
    Friend WithEvents chkAddressCheck As System.Windows.Forms.CheckBox
    Friend WithEvents cmdCalc As System.Windows.Forms.LinkLabel
    Friend WithEvents lvFactors As System.Windows.Forms.ListView
    Friend WithEvents colFactor As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents colWasted As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblBest As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.LinkLabel
End Class
