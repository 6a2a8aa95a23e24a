Partial Class frmStructPhy
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents miPrint As System.Windows.Forms.MenuItem
    Friend WithEvents fg As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents miExcel As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStructPhy))
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.miPrint = New System.Windows.Forms.MenuItem()
        Me.miExcel = New System.Windows.Forms.MenuItem()
        Me.fg = New C1.Win.C1FlexGrid.C1FlexGrid()
        CType(Me.fg,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miPrint, Me.miExcel})
        '
        'miPrint
        '
        Me.miPrint.Index = 0
        Me.miPrint.Text = "Print"
        '
        'miExcel
        '
        Me.miExcel.Index = 1
        Me.miExcel.Text = "Save to Excel"
        '
        'fg
        '
        Me.fg.AllowEditing = false
        Me.fg.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.fg.ColumnInfo = "11,0,0,0,0,85,Columns:"
        Me.fg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fg.Location = New System.Drawing.Point(0, 0)
        Me.fg.Name = "fg"
        Me.fg.Rows.DefaultSize = 17
        Me.fg.Size = New System.Drawing.Size(696, 446)
        Me.fg.TabIndex = 0
        '
        'frmStructPhy
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(696, 446)
        Me.Controls.Add(Me.fg)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Name = "frmStructPhy"
        Me.Text = "Physical I/O"
        CType(Me.fg,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub

End Class
