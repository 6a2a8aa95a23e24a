<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectDatabase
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
        Me.lvDatabases = New System.Windows.Forms.ListView()
        Me.colHost = New System.Windows.Forms.ColumnHeader()
        Me.colDatabase = New System.Windows.Forms.ColumnHeader()
        Me.cmdContinue = New System.Windows.Forms.LinkLabel()
        Me.cmdMainMenu = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(670, 24)
        Me.Label1.Text = "Select the Database"
        '
        'lvDatabases
        '
        Me.lvDatabases.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colHost, Me.colDatabase})
        Me.lvDatabases.FullRowSelect = True
        Me.lvDatabases.HideSelection = False
        Me.lvDatabases.MultiSelect = False
        Me.lvDatabases.Location = New System.Drawing.Point(12, 45)
        Me.lvDatabases.Name = "lvDatabases"
        Me.lvDatabases.Size = New System.Drawing.Size(670, 355)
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
        'cmdContinue
        '
        Me.cmdContinue.AutoSize = True
        Me.cmdContinue.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdContinue.Location = New System.Drawing.Point(12, 417)
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.TabStop = True
        Me.cmdContinue.Text = "Continue"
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
        'frmSelectDatabase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(696, 446)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lvDatabases)
        Me.Controls.Add(Me.cmdContinue)
        Me.Controls.Add(Me.cmdMainMenu)
        Me.Name = "frmSelectDatabase"
        Me.Text = "Select Database"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lvDatabases As System.Windows.Forms.ListView
    Friend WithEvents colHost As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDatabase As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdContinue As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdMainMenu As System.Windows.Forms.LinkLabel
End Class
