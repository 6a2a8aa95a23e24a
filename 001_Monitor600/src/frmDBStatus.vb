''' <summary>
''' Displays live database statistics by calling GetDBDynamicData and then formatting the shared DB_
''' values into the form's labels, once on load and again on each Refresh click. Load registers the
''' form in myForms under the key "dbstatus", and Closed removes that same key, so the two must stay
''' in step. The del fields persist between GetData calls. Each call shows the change since the
''' previous call and then stores the current counters and time for the next one.
''' </summary>
Public Class frmDBStatus
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Refresh is hidden when admActive is set, so GetData then runs only this once from the form
    ''' itself.
    ''' </summary>
    Private Sub frmDBStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Location = InitPoint
        WindowState = FormWindowState.Maximized
        myForms.Add(Me, "dbstatus")
        If admActive Then
            cmdRefresh.Visible = False
        End If
        GetData()
    End Sub

    Friend Sub GetData()

        ' Must come first, because every label below reads the DB_ values it loads.
        GetDBDynamicData()

        lblDBOpen.Text = DB_OpenDateTime.ToShortDateString & " " & DB_OpenDateTime.ToShortTimeString
        '**************
        lblInquiry.Text = Format(DB_Inquiry, "#,###,##0")
        lblUpdate.Text = Format(DB_Update, "#,###,##0")
        lblTotalOpens.Text = Format(DB_Inquiry + DB_Update, "#,###,##0")
        '**************
        lblAllowedCore.Text = Format(DB_AllowedCore, "#,###,##0")
        lblMaxCore.Text = Format(DB_MaxCore, "#,###,##0")
        lblCurrentCore.Text = Format(DB_CurrentCore, "#,###,##0")
        '*************
        lblMaxBuffers.Text = Format(DB_MaxBuffers, "#,###,##0")
        lblOverlayGoal.Text = Format(DB_OverlayGoal, "#0.0#####")
        lblOverlayRate.Text = Format(DB_OverlayRate, "#0.0#####")
        '*************
        lblAllowedResident.Text = Format(DB_AllowedResident, "#,###,##0")
        lblResidentCurrent.Text = Format(DB_ResidentCurrent, "#,###,##0")
        lblForcedOverlays.Text = Format(DB_ForcedOverlays, "#,###,##0")
        lblNormalOverlays.Text = Format(DB_NormalOverlays, "#,###,##0")
        '*************
        lblStartTime.Text = DB_StatsStart.ToShortDateString & " " & DB_StatsStart.ToShortTimeString
        lblElapseTime.Text = CalculateDBElapse()

        '*************
        lblAFN.Text = Format(DB_AFN, "#,###,##0")
        lblABSN.Text = Format(DB_ABSN, "#,###,##0")
        lblAuditWrites.Text = Format(DB_AuditWrites, "#,###,##0")
        lblAuditWaitTime.Text = Format(DB_AuditWaitTime, "#,###,##0")
        lblTransactionCount.Text = Format(DB_TransactionCount, "#,###,##0")
        Dim Rate As Double
        ' Guards the division against zero hours and zero transactions. For example, 1,200
        ' transactions over 2.5 hours gives 480, shown as "480.00" by the Standard format.
        If DB_TransactionCount > 0 And DB_Elapse.TotalHours > 0 Then
            Rate = CDbl(CDec(DB_TransactionCount) / CDec(DB_Elapse.TotalHours))
        Else
            Rate = 0#
        End If
        lblTransactionsperHour.Text = Format(Rate, "Standard")
        lblSyncPoints.Text = Format(DB_SyncPoints, "#,###,##0")
        lblControlPoints.Text = Format(DB_ControlPoints, "#,###,##0")
        '******************
        lblAuditBlockSize.Text = Format(DB_AuditBlockSize, "#,###,##0")
        lblAvgBlockSize.Text = Format(DB_AvgBlockSize, "#,###,##0")
        ' When a divisor is zero, the label is left unassigned and keeps whatever text it had
        ' before. For example, a CP time of 50 over 20 control points shows 2.50. The
        ' flushed-buffers figure is scaled by 100, so 3 flushed buffers over 20 control points
        ' shows 15.00.
        If DB_ControlPoints <> 0 Then
            lblCPTimeAvg.Text = Format(DB_CPTime / DB_ControlPoints, "##0.00")
            lblBufferFlushAvg.Text = Format(DB_CPFlushedBuffs / DB_ControlPoints * 100.0, "##0.00")
        End If
        If DB_BTRWaits <> 0 Then
            lblWaitTimeBtrAvg.Text = Format(DB_BTRWaitTime / DB_BTRWaits, "##0.00")
        End If

        ' Deltas subtract the counters stored by the previous GetData call. For example, 5,000
        ' transactions now against 4,200 stored shows 800. They must be computed before the del
        ' fields are overwritten below.
        lblTransDel.Text = Format(DB_TransactionCount - delTransactions, "#,###,##0")
        lblAuditDel.Text = Format(DB_AuditWrites - delAuditWrites, "#,###,##0")
        lblForcedDel.Text = Format(DB_ForcedOverlays - delForced, "#,###,##0")
        lblNormalDel.Text = Format(DB_NormalOverlays - delNormal, "#,###,##0")
        ' Shows the raw TimeSpan text since delLastTime was last stored.
        DeltaTime.Text = Date.Now.Subtract(delLastTime).ToString
        delNormal = DB_NormalOverlays
        delForced = DB_ForcedOverlays
        delAuditWrites = DB_AuditWrites
        delTransactions = DB_TransactionCount
        delLastTime = Date.Now
    End Sub

    Private Sub cmdRefresh_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdRefresh.LinkClicked
        GetData()
        ' FatalError is checked only after a Refresh click, not after the load-time GetData.
        If FatalError Then FatalErrorProcess()
    End Sub

    Private Sub btnClose_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnClose.LinkClicked
        Close()
    End Sub

    ''' <summary>
    ''' The admForms entry is removed only while admDBStatus is set, and the flag is cleared so this
    ''' runs once.
    ''' </summary>
    Private Sub frmDBStatus_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        myForms.Remove("dbstatus")
        If admDBStatus Then
            admDBStatus = False
            admForms.Remove("dbstatus")
        End If
    End Sub

    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click

    End Sub

    Private Sub lblStartTime_Click(sender As Object, e As EventArgs) Handles lblStartTime.Click

    End Sub

    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click

    End Sub

    Private Sub lblElapseTime_Click(sender As Object, e As EventArgs) Handles lblElapseTime.Click

    End Sub
End Class
