<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmViewDS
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
        Me.txtHeading = New System.Windows.Forms.Label()
        Me.lvView = New System.Windows.Forms.ListView()
        Me.colItem = New System.Windows.Forms.ColumnHeader()
        Me.colValue = New System.Windows.Forms.ColumnHeader()
        Me.txtWarnMsg = New System.Windows.Forms.Label()
        Me.cmdSelectStrut = New System.Windows.Forms.LinkLabel()
        Me.cmdCalc = New System.Windows.Forms.LinkLabel()
        Me.cmdMainMenu = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'txtHeading
        '
        Me.txtHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeading.Location = New System.Drawing.Point(12, 12)
        Me.txtHeading.Name = "txtHeading"
        Me.txtHeading.Size = New System.Drawing.Size(670, 24)
        Me.txtHeading.Text = "Data Set Structure View"
        '
        'lvView
        '
        Me.lvView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colItem, Me.colValue})
        Me.lvView.FullRowSelect = True
        Me.lvView.HideSelection = False
        Me.lvView.MultiSelect = False
        Me.lvView.Location = New System.Drawing.Point(12, 45)
        Me.lvView.Name = "lvView"
        Me.lvView.Size = New System.Drawing.Size(670, 450)
        Me.lvView.UseCompatibleStateImageBehavior = False
        Me.lvView.View = System.Windows.Forms.View.Details
        '
        'colItem
        '
        Me.colItem.Text = "Item"
        Me.colItem.Width = 300
        '
        'colValue
        '
        Me.colValue.Text = "Value"
        Me.colValue.Width = 340
        '
        'txtWarnMsg
        '
        Me.txtWarnMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWarnMsg.Location = New System.Drawing.Point(12, 500)
        Me.txtWarnMsg.Name = "txtWarnMsg"
        Me.txtWarnMsg.Size = New System.Drawing.Size(670, 45)
        '
        'cmdSelectStrut
        '
        Me.cmdSelectStrut.AutoSize = True
        Me.cmdSelectStrut.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelectStrut.Location = New System.Drawing.Point(12, 565)
        Me.cmdSelectStrut.Name = "cmdSelectStrut"
        Me.cmdSelectStrut.TabStop = True
        Me.cmdSelectStrut.Text = "Select Structure"
        '
        'cmdCalc
        '
        Me.cmdCalc.AutoSize = True
        Me.cmdCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCalc.Location = New System.Drawing.Point(300, 565)
        Me.cmdCalc.Name = "cmdCalc"
        Me.cmdCalc.TabStop = True
        Me.cmdCalc.Text = "Blocksize Calc"
        '
        'cmdMainMenu
        '
        Me.cmdMainMenu.AutoSize = True
        Me.cmdMainMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMainMenu.Location = New System.Drawing.Point(590, 565)
        Me.cmdMainMenu.Name = "cmdMainMenu"
        Me.cmdMainMenu.TabStop = True
        Me.cmdMainMenu.Text = "Main Menu"
        '
        'frmViewDS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(696, 600)
        Me.Controls.Add(Me.txtHeading)
        Me.Controls.Add(Me.lvView)
        Me.Controls.Add(Me.txtWarnMsg)
        Me.Controls.Add(Me.cmdSelectStrut)
        Me.Controls.Add(Me.cmdCalc)
        Me.Controls.Add(Me.cmdMainMenu)
        Me.Name = "frmViewDS"
        Me.Text = "View Data Set"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtHeading As System.Windows.Forms.Label
    Friend WithEvents lvView As System.Windows.Forms.ListView
    Friend WithEvents colItem As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtWarnMsg As System.Windows.Forms.Label
    Friend WithEvents cmdSelectStrut As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdCalc As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdMainMenu As System.Windows.Forms.LinkLabel
End Class
