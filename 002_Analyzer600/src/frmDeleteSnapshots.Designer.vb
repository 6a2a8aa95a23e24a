<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeleteSnapshots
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
        Me.lvDatabases = New System.Windows.Forms.ListView()
        Me.colHost = New System.Windows.Forms.ColumnHeader()
        Me.colDatabase = New System.Windows.Forms.ColumnHeader()
        Me.lvSnaps = New System.Windows.Forms.ListView()
        Me.colType = New System.Windows.Forms.ColumnHeader()
        Me.colNumber = New System.Windows.Forms.ColumnHeader()
        Me.colDateTime = New System.Windows.Forms.ColumnHeader()
        Me.cmdDelete = New System.Windows.Forms.LinkLabel()
        Me.cmdMainMenu = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'lvDatabases
        '
        Me.lvDatabases.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colHost, Me.colDatabase})
        Me.lvDatabases.FullRowSelect = True
        Me.lvDatabases.HideSelection = False
        Me.lvDatabases.MultiSelect = False
        Me.lvDatabases.Location = New System.Drawing.Point(12, 12)
        Me.lvDatabases.Name = "lvDatabases"
        Me.lvDatabases.Size = New System.Drawing.Size(670, 150)
        Me.lvDatabases.UseCompatibleStateImageBehavior = False
        Me.lvDatabases.View = System.Windows.Forms.View.Details
        '
        'colHost
        '
        Me.colHost.Text = "Host"
        Me.colHost.Width = 200
        '
        'colDatabase
        '
        Me.colDatabase.Text = "Database"
        Me.colDatabase.Width = 440
        '
        'lvSnaps
        '
        Me.lvSnaps.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colType, Me.colNumber, Me.colDateTime})
        Me.lvSnaps.CheckBoxes = True
        Me.lvSnaps.FullRowSelect = True
        Me.lvSnaps.HideSelection = False
        Me.lvSnaps.Location = New System.Drawing.Point(12, 172)
        Me.lvSnaps.Name = "lvSnaps"
        Me.lvSnaps.Size = New System.Drawing.Size(670, 230)
        Me.lvSnaps.UseCompatibleStateImageBehavior = False
        Me.lvSnaps.View = System.Windows.Forms.View.Details
        '
        'colType
        '
        Me.colType.Text = "Type"
        Me.colType.Width = 120
        '
        'colNumber
        '
        Me.colNumber.Text = "Number"
        Me.colNumber.Width = 100
        '
        'colDateTime
        '
        Me.colDateTime.Text = "Date / Time"
        Me.colDateTime.Width = 200
        '
        'cmdDelete
        '
        Me.cmdDelete.AutoSize = True
        Me.cmdDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.Location = New System.Drawing.Point(12, 417)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.TabStop = True
        Me.cmdDelete.Text = "Delete Checked"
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
        'frmDeleteSnapshots
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(696, 446)
        Me.Controls.Add(Me.lvDatabases)
        Me.Controls.Add(Me.lvSnaps)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdMainMenu)
        Me.Name = "frmDeleteSnapshots"
        Me.Text = "Delete Snapshots"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvDatabases As System.Windows.Forms.ListView
    Friend WithEvents colHost As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDatabase As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvSnaps As System.Windows.Forms.ListView
    Friend WithEvents colType As System.Windows.Forms.ColumnHeader
    Friend WithEvents colNumber As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDateTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdDelete As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdMainMenu As System.Windows.Forms.LinkLabel
End Class
