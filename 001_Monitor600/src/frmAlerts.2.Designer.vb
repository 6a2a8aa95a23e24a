Partial Class frmAlerts
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlerts))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.fg = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtInterval = New System.Windows.Forms.TextBox()
        Me.ckAlertsEnabled = New System.Windows.Forms.CheckBox()
        Me.EP = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtWarnTime = New System.Windows.Forms.TextBox()
        Me.ckEmail = New System.Windows.Forms.CheckBox()
        Me.ckPopUp = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtEmailAddr = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSMTPServer = New System.Windows.Forms.TextBox()
        Me.txtUserId = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ckAuthReq = New System.Windows.Forms.CheckBox()
        Me.btnAdd = New System.Windows.Forms.LinkLabel()
        Me.btnEdit = New System.Windows.Forms.LinkLabel()
        Me.btnDelete = New System.Windows.Forms.LinkLabel()
        Me.btnCancel = New System.Windows.Forms.LinkLabel()
        Me.btnDone = New System.Windows.Forms.LinkLabel()
        Me.cmdTestEmail = New System.Windows.Forms.LinkLabel()
        CType(Me.fg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fg
        '
        Me.fg.AllowEditing = False
        Me.fg.ColumnInfo = "8,0,0,0,0,75,Columns:"
        Me.fg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.fg.Location = New System.Drawing.Point(16, 15)
        Me.fg.Name = "fg"
        Me.fg.Rows.DefaultSize = 31
        Me.fg.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fg.Size = New System.Drawing.Size(1024, 1034)
        Me.fg.StyleInfo = resources.GetString("fg.StyleInfo")
        Me.fg.TabIndex = 7
        Me.fg.Tree.Indent = 18
        Me.fg.Tree.LineColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1070, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(272, 79)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Alert Time Check Interval (Minutes)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtInterval
        '
        Me.txtInterval.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterval.Location = New System.Drawing.Point(1078, 157)
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.Size = New System.Drawing.Size(192, 44)
        Me.txtInterval.TabIndex = 9
        Me.txtInterval.Text = "10"
        '
        'ckAlertsEnabled
        '
        Me.ckAlertsEnabled.Checked = True
        Me.ckAlertsEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckAlertsEnabled.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckAlertsEnabled.Location = New System.Drawing.Point(1078, 22)
        Me.ckAlertsEnabled.Name = "ckAlertsEnabled"
        Me.ckAlertsEnabled.Size = New System.Drawing.Size(208, 44)
        Me.ckAlertsEnabled.TabIndex = 10
        Me.ckAlertsEnabled.Text = "Alerts Enabled"
        '
        'EP
        '
        Me.EP.ContainerControl = Me
        Me.EP.DataMember = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(1070, 227)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(272, 83)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Warning Time Interval (Minutes)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtWarnTime
        '
        Me.txtWarnTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWarnTime.Location = New System.Drawing.Point(1078, 316)
        Me.txtWarnTime.Name = "txtWarnTime"
        Me.txtWarnTime.Size = New System.Drawing.Size(192, 44)
        Me.txtWarnTime.TabIndex = 12
        Me.txtWarnTime.Text = "30"
        '
        'ckEmail
        '
        Me.ckEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckEmail.Location = New System.Drawing.Point(1078, 393)
        Me.ckEmail.Name = "ckEmail"
        Me.ckEmail.Size = New System.Drawing.Size(208, 45)
        Me.ckEmail.TabIndex = 13
        Me.ckEmail.Text = "Email Warnings"
        '
        'ckPopUp
        '
        Me.ckPopUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckPopUp.Location = New System.Drawing.Point(1078, 936)
        Me.ckPopUp.Name = "ckPopUp"
        Me.ckPopUp.Size = New System.Drawing.Size(208, 44)
        Me.ckPopUp.TabIndex = 14
        Me.ckPopUp.Text = "PopUp Warning"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(1070, 443)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(224, 30)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Email Addresses"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEmailAddr
        '
        Me.txtEmailAddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailAddr.Location = New System.Drawing.Point(1078, 478)
        Me.txtEmailAddr.Name = "txtEmailAddr"
        Me.txtEmailAddr.Size = New System.Drawing.Size(272, 44)
        Me.txtEmailAddr.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(1070, 548)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(224, 30)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "SMTP Server"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSMTPServer
        '
        Me.txtSMTPServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMTPServer.Location = New System.Drawing.Point(1078, 583)
        Me.txtSMTPServer.Name = "txtSMTPServer"
        Me.txtSMTPServer.Size = New System.Drawing.Size(272, 44)
        Me.txtSMTPServer.TabIndex = 19
        '
        'txtUserId
        '
        Me.txtUserId.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserId.Location = New System.Drawing.Point(1078, 753)
        Me.txtUserId.Name = "txtUserId"
        Me.txtUserId.Size = New System.Drawing.Size(272, 44)
        Me.txtUserId.TabIndex = 20
        '
        'txtPassword
        '
        Me.txtPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(1078, 860)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(272, 44)
        Me.txtPassword.TabIndex = 21
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(1070, 711)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(224, 29)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "SMTP User ID"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(1070, 825)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(224, 30)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "SMTP Password"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckAuthReq
        '
        Me.ckAuthReq.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckAuthReq.Location = New System.Drawing.Point(1078, 642)
        Me.ckAuthReq.Name = "ckAuthReq"
        Me.ckAuthReq.Size = New System.Drawing.Size(280, 45)
        Me.ckAuthReq.TabIndex = 24
        Me.ckAuthReq.Text = "Authorization Required"
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.AutoSize = True
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(24, 571)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(176, 44)
        Me.btnAdd.TabIndex = 26
        Me.btnAdd.TabStop = True
        Me.btnAdd.Text = "Add Alert"
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.AutoSize = True
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.Location = New System.Drawing.Point(212, 571)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(175, 44)
        Me.btnEdit.TabIndex = 27
        Me.btnEdit.TabStop = True
        Me.btnEdit.Text = "Edit Alert"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.AutoSize = True
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(394, 571)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(219, 44)
        Me.btnDelete.TabIndex = 28
        Me.btnDelete.TabStop = True
        Me.btnDelete.Text = "Delete Alert"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.AutoSize = True
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(778, 571)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(138, 44)
        Me.btnCancel.TabIndex = 29
        Me.btnCancel.TabStop = True
        Me.btnCancel.Text = "Cancel"
        '
        'btnDone
        '
        Me.btnDone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDone.AutoSize = True
        Me.btnDone.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDone.Location = New System.Drawing.Point(928, 571)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(110, 44)
        Me.btnDone.TabIndex = 30
        Me.btnDone.TabStop = True
        Me.btnDone.Text = "Done"
        '
        'cmdTestEmail
        '
        Me.cmdTestEmail.AutoSize = True
        Me.cmdTestEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTestEmail.Location = New System.Drawing.Point(1070, 1004)
        Me.cmdTestEmail.Name = "cmdTestEmail"
        Me.cmdTestEmail.Size = New System.Drawing.Size(201, 44)
        Me.cmdTestEmail.TabIndex = 31
        Me.cmdTestEmail.TabStop = True
        Me.cmdTestEmail.Text = "Test Email"
        '
        'frmAlerts
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(10, 24)
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(696, 661)
        Me.Controls.Add(Me.cmdTestEmail)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.ckAuthReq)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtUserId)
        Me.Controls.Add(Me.txtSMTPServer)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtEmailAddr)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ckPopUp)
        Me.Controls.Add(Me.ckEmail)
        Me.Controls.Add(Me.txtWarnTime)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ckAlertsEnabled)
        Me.Controls.Add(Me.txtInterval)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.fg)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAlerts"
        Me.Text = "Alerts"
        CType(Me.fg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
