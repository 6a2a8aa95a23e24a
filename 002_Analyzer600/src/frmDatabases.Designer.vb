<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDatabases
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
        Me.colSnapshots = New System.Windows.Forms.ColumnHeader()
        Me.colNewest = New System.Windows.Forms.ColumnHeader()
        Me.cmdMainMenu = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'lvDatabases
        '
        Me.lvDatabases.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colHost, Me.colDatabase, Me.colSnapshots, Me.colNewest})
        Me.lvDatabases.FullRowSelect = True
        Me.lvDatabases.HideSelection = False
        Me.lvDatabases.MultiSelect = False
        Me.lvDatabases.Location = New System.Drawing.Point(12, 12)
        Me.lvDatabases.Name = "lvDatabases"
        Me.lvDatabases.Size = New System.Drawing.Size(670, 390)
        Me.lvDatabases.UseCompatibleStateImageBehavior = False
        Me.lvDatabases.View = System.Windows.Forms.View.Details
        '
        'colHost
        '
        Me.colHost.Text = "Host"
        Me.colHost.Width = 160
        '
        'colDatabase
        '
        Me.colDatabase.Text = "Database"
        Me.colDatabase.Width = 260
        '
        'colSnapshots
        '
        Me.colSnapshots.Text = "Snapshots"
        Me.colSnapshots.Width = 80
        '
        'colNewest
        '
        Me.colNewest.Text = "Newest Snapshot"
        Me.colNewest.Width = 140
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
        'frmDatabases
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(696, 446)
        Me.Controls.Add(Me.lvDatabases)
        Me.Controls.Add(Me.cmdMainMenu)
        Me.Name = "frmDatabases"
        Me.Text = "Database List"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvDatabases As System.Windows.Forms.ListView
    Friend WithEvents colHost As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDatabase As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSnapshots As System.Windows.Forms.ColumnHeader
    Friend WithEvents colNewest As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdMainMenu As System.Windows.Forms.LinkLabel
End Class
