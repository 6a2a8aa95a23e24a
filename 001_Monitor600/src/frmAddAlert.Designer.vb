<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddAlert
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboLevel As System.Windows.Forms.ComboBox
    Friend WithEvents cboStructure As System.Windows.Forms.ComboBox
    Friend WithEvents cboElement As System.Windows.Forms.ComboBox
    Friend WithEvents cboCondition As System.Windows.Forms.ComboBox
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents cboCalcType As System.Windows.Forms.ComboBox
    Friend WithEvents ckActive As System.Windows.Forms.CheckBox
    Friend WithEvents btnAdd As System.Windows.Forms.LinkLabel
    Friend WithEvents btnCancel As System.Windows.Forms.LinkLabel
    Friend WithEvents EP As System.Windows.Forms.ErrorProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboLevel = New System.Windows.Forms.ComboBox()
        Me.cboStructure = New System.Windows.Forms.ComboBox()
        Me.cboElement = New System.Windows.Forms.ComboBox()
        Me.cboCondition = New System.Windows.Forms.ComboBox()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.cboCalcType = New System.Windows.Forms.ComboBox()
        Me.ckActive = New System.Windows.Forms.CheckBox()
        Me.btnAdd = New System.Windows.Forms.LinkLabel()
        Me.btnCancel = New System.Windows.Forms.LinkLabel()
        Me.EP = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.EP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(13, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Level"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(125, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Structure"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(287, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Element"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(13, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Condition"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(125, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.AutoSize = True
        Me.Label5.Text = "Value"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(237, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.AutoSize = True
        Me.Label6.Text = "Calc Type"
        '
        'cboLevel
        '
        Me.cboLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLevel.Location = New System.Drawing.Point(17, 56)
        Me.cboLevel.Name = "cboLevel"
        Me.cboLevel.Size = New System.Drawing.Size(100, 26)
        Me.cboLevel.TabIndex = 0
        '
        'cboStructure
        '
        Me.cboStructure.Location = New System.Drawing.Point(129, 56)
        Me.cboStructure.Name = "cboStructure"
        Me.cboStructure.Size = New System.Drawing.Size(150, 26)
        Me.cboStructure.TabIndex = 1
        '
        'cboElement
        '
        Me.cboElement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboElement.Location = New System.Drawing.Point(291, 56)
        Me.cboElement.Name = "cboElement"
        Me.cboElement.Size = New System.Drawing.Size(150, 26)
        Me.cboElement.TabIndex = 2
        '
        'cboCondition
        '
        Me.cboCondition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCondition.Location = New System.Drawing.Point(17, 124)
        Me.cboCondition.Name = "cboCondition"
        Me.cboCondition.Size = New System.Drawing.Size(100, 26)
        Me.cboCondition.TabIndex = 3
        '
        'txtValue
        '
        Me.txtValue.Location = New System.Drawing.Point(129, 124)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(100, 26)
        Me.txtValue.TabIndex = 4
        '
        'cboCalcType
        '
        Me.cboCalcType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCalcType.Location = New System.Drawing.Point(241, 124)
        Me.cboCalcType.Name = "cboCalcType"
        Me.cboCalcType.Size = New System.Drawing.Size(100, 26)
        Me.cboCalcType.TabIndex = 5
        '
        'ckActive
        '
        Me.ckActive.Checked = True
        Me.ckActive.Location = New System.Drawing.Point(17, 170)
        Me.ckActive.Name = "ckActive"
        Me.ckActive.Size = New System.Drawing.Size(100, 24)
        Me.ckActive.TabIndex = 6
        Me.ckActive.Text = "Active"
        '
        'btnAdd
        '
        Me.btnAdd.AutoSize = True
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(406, 217)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.TabIndex = 7
        Me.btnAdd.TabStop = True
        Me.btnAdd.Text = "Add"
        '
        'btnCancel
        '
        Me.btnCancel.AutoSize = True
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(44, 217)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.TabStop = True
        Me.btnCancel.Text = "Cancel"
        '
        'EP
        '
        Me.EP.ContainerControl = Me
        '
        'frmAddAlert
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientSize = New System.Drawing.Size(500, 260)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.cboLevel, Me.cboStructure, Me.cboElement, Me.cboCondition, Me.txtValue, Me.cboCalcType, Me.ckActive, Me.btnAdd, Me.btnCancel})
        Me.Name = "frmAddAlert"
        Me.Text = "Add Alert"
        CType(Me.EP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
