<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectStructure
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
        Me.lvStructures = New System.Windows.Forms.ListView()
        Me.colNumber = New System.Windows.Forms.ColumnHeader()
        Me.colSection = New System.Windows.Forms.ColumnHeader()
        Me.colName = New System.Windows.Forms.ColumnHeader()
        Me.colType = New System.Windows.Forms.ColumnHeader()
        Me.cmdSelectDB = New System.Windows.Forms.LinkLabel()
        Me.cmdView = New System.Windows.Forms.LinkLabel()
        Me.cmdMainMenu = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'txtHeading
        '
        Me.txtHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeading.Location = New System.Drawing.Point(12, 12)
        Me.txtHeading.Name = "txtHeading"
        Me.txtHeading.Size = New System.Drawing.Size(670, 24)
        Me.txtHeading.Text = "Select the Structure"
        '
        'lvStructures
        '
        Me.lvStructures.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colNumber, Me.colSection, Me.colName, Me.colType})
        Me.lvStructures.FullRowSelect = True
        Me.lvStructures.HideSelection = False
        Me.lvStructures.MultiSelect = False
        Me.lvStructures.Location = New System.Drawing.Point(12, 45)
        Me.lvStructures.Name = "lvStructures"
        Me.lvStructures.Size = New System.Drawing.Size(670, 355)
        Me.lvStructures.UseCompatibleStateImageBehavior = False
        Me.lvStructures.View = System.Windows.Forms.View.Details
        '
        'colNumber
        '
        Me.colNumber.Text = "Number"
        Me.colNumber.Width = 70
        '
        'colSection
        '
        Me.colSection.Text = "Section"
        Me.colSection.Width = 70
        '
        'colName
        '
        Me.colName.Text = "Name"
        Me.colName.Width = 380
        '
        'colType
        '
        Me.colType.Text = "Type"
        Me.colType.Width = 120
        '
        'cmdSelectDB
        '
        Me.cmdSelectDB.AutoSize = True
        Me.cmdSelectDB.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelectDB.Location = New System.Drawing.Point(12, 417)
        Me.cmdSelectDB.Name = "cmdSelectDB"
        Me.cmdSelectDB.TabStop = True
        Me.cmdSelectDB.Text = "Select Database"
        '
        'cmdView
        '
        Me.cmdView.AutoSize = True
        Me.cmdView.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.Location = New System.Drawing.Point(300, 417)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.TabStop = True
        Me.cmdView.Text = "View Structure"
        '
        'cmdMainMenu
        '
        Me.cmdMainMenu.AutoSize = True
        Me.cmdMainMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMainMenu.Location = New System.Drawing.Point(590, 417)
        Me.cmdMainMenu.Name = "cmdMainMenu"
        Me.cmdMainMenu.TabStop = True
        Me.cmdMainMenu.Text = "Main Menu"
        '
        'frmSelectStructure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(696, 446)
        Me.Controls.Add(Me.txtHeading)
        Me.Controls.Add(Me.lvStructures)
        Me.Controls.Add(Me.cmdSelectDB)
        Me.Controls.Add(Me.cmdView)
        Me.Controls.Add(Me.cmdMainMenu)
        Me.Name = "frmSelectStructure"
        Me.Text = "Select Structure"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtHeading As System.Windows.Forms.Label
    Friend WithEvents lvStructures As System.Windows.Forms.ListView
    Friend WithEvents colNumber As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSection As System.Windows.Forms.ColumnHeader
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colType As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdSelectDB As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdView As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdMainMenu As System.Windows.Forms.LinkLabel
End Class
