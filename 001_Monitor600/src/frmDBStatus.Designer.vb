Partial Class frmDBStatus
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents lblInquiry As System.Windows.Forms.Label
    Friend WithEvents lblUpdate As System.Windows.Forms.Label
    Friend WithEvents lblTotalOpens As System.Windows.Forms.Label
    Friend WithEvents lblMaxCore As System.Windows.Forms.Label
    Friend WithEvents lblCurrentCore As System.Windows.Forms.Label
    Friend WithEvents lblMaxBuffers As System.Windows.Forms.Label
    Friend WithEvents lblOverlayGoal As System.Windows.Forms.Label
    Friend WithEvents lblOverlayRate As System.Windows.Forms.Label
    Friend WithEvents lblAFN As System.Windows.Forms.Label
    Friend WithEvents lblABSN As System.Windows.Forms.Label
    Friend WithEvents lblAuditWrites As System.Windows.Forms.Label
    Friend WithEvents lblTransactionCount As System.Windows.Forms.Label
    Friend WithEvents lblAuditWaitTime As System.Windows.Forms.Label
    Friend WithEvents lblTransactionsperHour As System.Windows.Forms.Label
    Friend WithEvents lblSyncPoints As System.Windows.Forms.Label
    Friend WithEvents lblControlPoints As System.Windows.Forms.Label
    Friend WithEvents lblForcedOverlays As System.Windows.Forms.Label
    Friend WithEvents lblNormalOverlays As System.Windows.Forms.Label
    Friend WithEvents lblAllowedCore As System.Windows.Forms.Label
    Friend WithEvents lblAllowedResident As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblResidentCurrent As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblStartTime As System.Windows.Forms.Label
    Friend WithEvents lblElapseTime As System.Windows.Forms.Label
    Friend WithEvents lblDummy As System.Windows.Forms.Label
    Friend WithEvents lblDBOpen As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblCPTimeAvg As System.Windows.Forms.Label
    Friend WithEvents lblBufferFlushAvg As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblWaitTimeBtrAvg As System.Windows.Forms.Label
    Friend WithEvents lblAuditBlockSize As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblAvgBlockSize As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents lblTransDel As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents lblAuditDel As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents lblForcedDel As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents lblNormalDel As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents cmdRefresh As System.Windows.Forms.LinkLabel
    Friend WithEvents btnClose As System.Windows.Forms.LinkLabel
    Friend WithEvents DeltaTime As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDBStatus))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblInquiry = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblUpdate = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTotalOpens = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblAllowedCore = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblMaxCore = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblCurrentCore = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblMaxBuffers = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblOverlayGoal = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblOverlayRate = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblAFN = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lblABSN = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblAuditWrites = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblTransactionCount = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lblAuditWaitTime = New System.Windows.Forms.Label()
        Me.lblTransactionsperHour = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lblSyncPoints = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.lblControlPoints = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lblForcedOverlays = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lblNormalOverlays = New System.Windows.Forms.Label()
        Me.lblAllowedResident = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblResidentCurrent = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblStartTime = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblElapseTime = New System.Windows.Forms.Label()
        Me.lblDummy = New System.Windows.Forms.Label()
        Me.lblDBOpen = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblCPTimeAvg = New System.Windows.Forms.Label()
        Me.lblBufferFlushAvg = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblWaitTimeBtrAvg = New System.Windows.Forms.Label()
        Me.lblAuditBlockSize = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblAvgBlockSize = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.lblTransDel = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.lblAuditDel = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.lblForcedDel = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.lblNormalDel = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.DeltaTime = New System.Windows.Forms.Label()
        Me.cmdRefresh = New System.Windows.Forms.LinkLabel()
        Me.btnClose = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Users"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Inquiry:"
        '
        'lblInquiry
        '
        Me.lblInquiry.Location = New System.Drawing.Point(96, 82)
        Me.lblInquiry.Name = "lblInquiry"
        Me.lblInquiry.Size = New System.Drawing.Size(72, 16)
        Me.lblInquiry.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(192, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Update:"
        '
        'lblUpdate
        '
        Me.lblUpdate.Location = New System.Drawing.Point(264, 82)
        Me.lblUpdate.Name = "lblUpdate"
        Me.lblUpdate.Size = New System.Drawing.Size(72, 16)
        Me.lblUpdate.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(368, 82)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Totals:"
        '
        'lblTotalOpens
        '
        Me.lblTotalOpens.Location = New System.Drawing.Point(424, 82)
        Me.lblTotalOpens.Name = "lblTotalOpens"
        Me.lblTotalOpens.Size = New System.Drawing.Size(72, 16)
        Me.lblTotalOpens.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 16)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Core Usage"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(24, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 16)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Allowed:"
        '
        'lblAllowedCore
        '
        Me.lblAllowedCore.Location = New System.Drawing.Point(77, 128)
        Me.lblAllowedCore.Name = "lblAllowedCore"
        Me.lblAllowedCore.Size = New System.Drawing.Size(109, 16)
        Me.lblAllowedCore.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(192, 128)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 16)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Maximum:"
        '
        'lblMaxCore
        '
        Me.lblMaxCore.Location = New System.Drawing.Point(251, 128)
        Me.lblMaxCore.Name = "lblMaxCore"
        Me.lblMaxCore.Size = New System.Drawing.Size(111, 16)
        Me.lblMaxCore.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(368, 128)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 16)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Current:"
        '
        'lblCurrentCore
        '
        Me.lblCurrentCore.Location = New System.Drawing.Point(424, 128)
        Me.lblCurrentCore.Name = "lblCurrentCore"
        Me.lblCurrentCore.Size = New System.Drawing.Size(92, 16)
        Me.lblCurrentCore.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(384, 176)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 16)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "Buffers"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(400, 200)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 16)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "Maximum:"
        '
        'lblMaxBuffers
        '
        Me.lblMaxBuffers.Location = New System.Drawing.Point(472, 200)
        Me.lblMaxBuffers.Name = "lblMaxBuffers"
        Me.lblMaxBuffers.Size = New System.Drawing.Size(72, 16)
        Me.lblMaxBuffers.TabIndex = 16
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 176)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(100, 16)
        Me.Label18.TabIndex = 17
        Me.Label18.Text = "Overlay"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(24, 200)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(34, 16)
        Me.Label19.TabIndex = 18
        Me.Label19.Text = "Goal:"
        '
        'lblOverlayGoal
        '
        Me.lblOverlayGoal.Location = New System.Drawing.Point(80, 200)
        Me.lblOverlayGoal.Name = "lblOverlayGoal"
        Me.lblOverlayGoal.Size = New System.Drawing.Size(98, 16)
        Me.lblOverlayGoal.TabIndex = 19
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(192, 200)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 16)
        Me.Label21.TabIndex = 20
        Me.Label21.Text = "Rate:"
        '
        'lblOverlayRate
        '
        Me.lblOverlayRate.Location = New System.Drawing.Point(264, 200)
        Me.lblOverlayRate.Name = "lblOverlayRate"
        Me.lblOverlayRate.Size = New System.Drawing.Size(100, 16)
        Me.lblOverlayRate.TabIndex = 21
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 224)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 16)
        Me.Label23.TabIndex = 22
        Me.Label23.Text = "Audit"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(24, 248)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 16)
        Me.Label24.TabIndex = 23
        Me.Label24.Text = "AFN:"
        '
        'lblAFN
        '
        Me.lblAFN.Location = New System.Drawing.Point(128, 248)
        Me.lblAFN.Name = "lblAFN"
        Me.lblAFN.Size = New System.Drawing.Size(72, 16)
        Me.lblAFN.TabIndex = 24
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(232, 248)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(48, 16)
        Me.Label26.TabIndex = 25
        Me.Label26.Text = "ABSN:"
        '
        'lblABSN
        '
        Me.lblABSN.Location = New System.Drawing.Point(352, 248)
        Me.lblABSN.Name = "lblABSN"
        Me.lblABSN.Size = New System.Drawing.Size(72, 16)
        Me.lblABSN.TabIndex = 26
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(24, 272)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(56, 16)
        Me.Label28.TabIndex = 27
        Me.Label28.Text = "Writes:"
        '
        'lblAuditWrites
        '
        Me.lblAuditWrites.Location = New System.Drawing.Point(128, 272)
        Me.lblAuditWrites.Name = "lblAuditWrites"
        Me.lblAuditWrites.Size = New System.Drawing.Size(72, 16)
        Me.lblAuditWrites.TabIndex = 28
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(232, 272)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(100, 16)
        Me.Label30.TabIndex = 29
        Me.Label30.Text = "Write Wait Time:"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(24, 296)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(80, 16)
        Me.Label31.TabIndex = 30
        Me.Label31.Text = "Transactions:"
        '
        'lblTransactionCount
        '
        Me.lblTransactionCount.Location = New System.Drawing.Point(128, 296)
        Me.lblTransactionCount.Name = "lblTransactionCount"
        Me.lblTransactionCount.Size = New System.Drawing.Size(72, 16)
        Me.lblTransactionCount.TabIndex = 31
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(232, 296)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(88, 16)
        Me.Label33.TabIndex = 32
        Me.Label33.Text = "Per Hour (Avg):"
        '
        'lblAuditWaitTime
        '
        Me.lblAuditWaitTime.Location = New System.Drawing.Point(352, 272)
        Me.lblAuditWaitTime.Name = "lblAuditWaitTime"
        Me.lblAuditWaitTime.Size = New System.Drawing.Size(72, 16)
        Me.lblAuditWaitTime.TabIndex = 33
        '
        'lblTransactionsperHour
        '
        Me.lblTransactionsperHour.Location = New System.Drawing.Point(352, 296)
        Me.lblTransactionsperHour.Name = "lblTransactionsperHour"
        Me.lblTransactionsperHour.Size = New System.Drawing.Size(72, 16)
        Me.lblTransactionsperHour.TabIndex = 34
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(24, 320)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(88, 16)
        Me.Label36.TabIndex = 35
        Me.Label36.Text = "Sync Points:"
        '
        'lblSyncPoints
        '
        Me.lblSyncPoints.Location = New System.Drawing.Point(128, 320)
        Me.lblSyncPoints.Name = "lblSyncPoints"
        Me.lblSyncPoints.Size = New System.Drawing.Size(72, 16)
        Me.lblSyncPoints.TabIndex = 36
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(232, 320)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(100, 16)
        Me.Label38.TabIndex = 37
        Me.Label38.Text = "Control Points:"
        '
        'lblControlPoints
        '
        Me.lblControlPoints.Location = New System.Drawing.Point(352, 320)
        Me.lblControlPoints.Name = "lblControlPoints"
        Me.lblControlPoints.Size = New System.Drawing.Size(72, 16)
        Me.lblControlPoints.TabIndex = 38
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(24, 344)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(100, 16)
        Me.Label40.TabIndex = 39
        Me.Label40.Text = "Forced Overlays:"
        '
        'lblForcedOverlays
        '
        Me.lblForcedOverlays.Location = New System.Drawing.Point(128, 344)
        Me.lblForcedOverlays.Name = "lblForcedOverlays"
        Me.lblForcedOverlays.Size = New System.Drawing.Size(72, 16)
        Me.lblForcedOverlays.TabIndex = 40
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(232, 344)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(100, 16)
        Me.Label42.TabIndex = 41
        Me.Label42.Text = "Normal Overlays:"
        '
        'lblNormalOverlays
        '
        Me.lblNormalOverlays.Location = New System.Drawing.Point(352, 344)
        Me.lblNormalOverlays.Name = "lblNormalOverlays"
        Me.lblNormalOverlays.Size = New System.Drawing.Size(72, 16)
        Me.lblNormalOverlays.TabIndex = 42
        '
        'lblAllowedResident
        '
        Me.lblAllowedResident.Location = New System.Drawing.Point(160, 152)
        Me.lblAllowedResident.Name = "lblAllowedResident"
        Me.lblAllowedResident.Size = New System.Drawing.Size(96, 16)
        Me.lblAllowedResident.TabIndex = 43
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(24, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 16)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Resident Allowedcore:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(264, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 16)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "Resident Current:"
        '
        'lblResidentCurrent
        '
        Me.lblResidentCurrent.Location = New System.Drawing.Point(368, 152)
        Me.lblResidentCurrent.Name = "lblResidentCurrent"
        Me.lblResidentCurrent.Size = New System.Drawing.Size(96, 16)
        Me.lblResidentCurrent.TabIndex = 46
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 16)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Start Time:"
        '
        'lblStartTime
        '
        Me.lblStartTime.Location = New System.Drawing.Point(128, 32)
        Me.lblStartTime.Name = "lblStartTime"
        Me.lblStartTime.Size = New System.Drawing.Size(152, 16)
        Me.lblStartTime.TabIndex = 49
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(312, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 16)
        Me.Label12.TabIndex = 50
        Me.Label12.Text = "Elapse Time:"
        '
        'lblElapseTime
        '
        Me.lblElapseTime.Location = New System.Drawing.Point(424, 32)
        Me.lblElapseTime.Name = "lblElapseTime"
        Me.lblElapseTime.Size = New System.Drawing.Size(240, 16)
        Me.lblElapseTime.TabIndex = 51
        '
        'lblDummy
        '
        Me.lblDummy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDummy.Location = New System.Drawing.Point(8, 8)
        Me.lblDummy.Name = "lblDummy"
        Me.lblDummy.Size = New System.Drawing.Size(104, 16)
        Me.lblDummy.TabIndex = 52
        Me.lblDummy.Text = "Database Opened:"
        '
        'lblDBOpen
        '
        Me.lblDBOpen.Location = New System.Drawing.Point(128, 8)
        Me.lblDBOpen.Name = "lblDBOpen"
        Me.lblDBOpen.Size = New System.Drawing.Size(152, 16)
        Me.lblDBOpen.TabIndex = 53
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(440, 248)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 16)
        Me.Label10.TabIndex = 55
        Me.Label10.Text = "CP Time (Avg):"
        '
        'lblCPTimeAvg
        '
        Me.lblCPTimeAvg.Location = New System.Drawing.Point(584, 248)
        Me.lblCPTimeAvg.Name = "lblCPTimeAvg"
        Me.lblCPTimeAvg.Size = New System.Drawing.Size(72, 16)
        Me.lblCPTimeAvg.TabIndex = 56
        '
        'lblBufferFlushAvg
        '
        Me.lblBufferFlushAvg.Location = New System.Drawing.Point(584, 272)
        Me.lblBufferFlushAvg.Name = "lblBufferFlushAvg"
        Me.lblBufferFlushAvg.Size = New System.Drawing.Size(72, 16)
        Me.lblBufferFlushAvg.TabIndex = 58
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(440, 272)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(120, 16)
        Me.Label20.TabIndex = 57
        Me.Label20.Text = "Buffers Flushed (Avg):"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(440, 296)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 16)
        Me.Label14.TabIndex = 59
        Me.Label14.Text = "Wait Time BTR (Avg):"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(24, 368)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 16)
        Me.Label17.TabIndex = 60
        Me.Label17.Text = "BlockSize"
        '
        'lblWaitTimeBtrAvg
        '
        Me.lblWaitTimeBtrAvg.Location = New System.Drawing.Point(584, 296)
        Me.lblWaitTimeBtrAvg.Name = "lblWaitTimeBtrAvg"
        Me.lblWaitTimeBtrAvg.Size = New System.Drawing.Size(72, 16)
        Me.lblWaitTimeBtrAvg.TabIndex = 61
        '
        'lblAuditBlockSize
        '
        Me.lblAuditBlockSize.Location = New System.Drawing.Point(128, 368)
        Me.lblAuditBlockSize.Name = "lblAuditBlockSize"
        Me.lblAuditBlockSize.Size = New System.Drawing.Size(72, 16)
        Me.lblAuditBlockSize.TabIndex = 62
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(232, 368)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(80, 16)
        Me.Label22.TabIndex = 63
        Me.Label22.Text = "Avg BlockSize:"
        '
        'lblAvgBlockSize
        '
        Me.lblAvgBlockSize.Location = New System.Drawing.Point(352, 368)
        Me.lblAvgBlockSize.Name = "lblAvgBlockSize"
        Me.lblAvgBlockSize.Size = New System.Drawing.Size(72, 16)
        Me.lblAvgBlockSize.TabIndex = 64
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(16, 416)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(72, 16)
        Me.Label50.TabIndex = 65
        Me.Label50.Text = "Trans Delta:"
        '
        'lblTransDel
        '
        Me.lblTransDel.Location = New System.Drawing.Point(96, 416)
        Me.lblTransDel.Name = "lblTransDel"
        Me.lblTransDel.Size = New System.Drawing.Size(72, 16)
        Me.lblTransDel.TabIndex = 66
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(8, 392)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(100, 16)
        Me.Label54.TabIndex = 67
        Me.Label54.Text = "Deltas"
        '
        'lblAuditDel
        '
        Me.lblAuditDel.Location = New System.Drawing.Point(256, 416)
        Me.lblAuditDel.Name = "lblAuditDel"
        Me.lblAuditDel.Size = New System.Drawing.Size(72, 16)
        Me.lblAuditDel.TabIndex = 69
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(176, 416)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(72, 16)
        Me.Label51.TabIndex = 68
        Me.Label51.Text = "Audit Writes:"
        '
        'lblForcedDel
        '
        Me.lblForcedDel.Location = New System.Drawing.Point(432, 416)
        Me.lblForcedDel.Name = "lblForcedDel"
        Me.lblForcedDel.Size = New System.Drawing.Size(72, 16)
        Me.lblForcedDel.TabIndex = 71
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(344, 416)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(80, 16)
        Me.Label52.TabIndex = 70
        Me.Label52.Text = "Forced Ovlys:"
        '
        'lblNormalDel
        '
        Me.lblNormalDel.Location = New System.Drawing.Point(616, 416)
        Me.lblNormalDel.Name = "lblNormalDel"
        Me.lblNormalDel.Size = New System.Drawing.Size(72, 16)
        Me.lblNormalDel.TabIndex = 73
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(528, 416)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(80, 16)
        Me.Label53.TabIndex = 72
        Me.Label53.Text = "Normal Ovlys:"
        '
        'DeltaTime
        '
        Me.DeltaTime.Location = New System.Drawing.Point(112, 392)
        Me.DeltaTime.Name = "DeltaTime"
        Me.DeltaTime.Size = New System.Drawing.Size(240, 16)
        Me.DeltaTime.TabIndex = 74
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdRefresh.AutoSize = True
        Me.cmdRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRefresh.Location = New System.Drawing.Point(23, 452)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(75, 24)
        Me.cmdRefresh.TabIndex = 75
        Me.cmdRefresh.TabStop = True
        Me.cmdRefresh.Text = "Refresh"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.AutoSize = True
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(606, 452)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(58, 24)
        Me.btnClose.TabIndex = 76
        Me.btnClose.TabStop = True
        Me.btnClose.Text = "Close"
        '
        'frmDBStatus
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(696, 485)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Controls.Add(Me.DeltaTime)
        Me.Controls.Add(Me.lblNormalDel)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.lblForcedDel)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.lblAuditDel)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.lblTransDel)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.lblAvgBlockSize)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.lblAuditBlockSize)
        Me.Controls.Add(Me.lblWaitTimeBtrAvg)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblBufferFlushAvg)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lblCPTimeAvg)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblDBOpen)
        Me.Controls.Add(Me.lblDummy)
        Me.Controls.Add(Me.lblElapseTime)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblStartTime)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblResidentCurrent)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblAllowedResident)
        Me.Controls.Add(Me.lblNormalOverlays)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.lblForcedOverlays)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.lblControlPoints)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.lblSyncPoints)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.lblTransactionsperHour)
        Me.Controls.Add(Me.lblAuditWaitTime)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.lblTransactionCount)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.lblAuditWrites)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.lblABSN)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.lblAFN)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.lblOverlayRate)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.lblOverlayGoal)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.lblMaxBuffers)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lblCurrentCore)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblMaxCore)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblAllowedCore)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblTotalOpens)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblUpdate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblInquiry)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDBStatus"
        Me.Text = "Database Status"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
