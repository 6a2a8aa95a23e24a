''' <summary>
''' The monitor's MDI window. Load reads the data file; the menu opens the directory, the monitor
''' windows, alerts, tuning and utilities; Timer1 drives the refresh of the open windows and the
''' alert check while a database is open.
''' </summary>
Public Class dbaMonitor

    Friend WithEvents DBDirectory As frmDBDirectory
    Friend WithEvents TuningMain As frmTuningMain
    ''' <summary>
    ''' Set while a tick runs, so a tick that fires while one of its message boxes is open waits.
    ''' </summary>
    Private Busy As Boolean

    Private Sub dbaMonitor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MonitorForm = Me
        InitPoint = New Point(0, 0)
        DatabasesTitle = IO.Path.Combine(Application.StartupPath, "Monitor.xml")
        LoadDataFile()
        StatusBarPanel1.Text = "No database open"
        Timer1.Start()
    End Sub

    Private Sub dbaMonitor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        CloseDatabase()
    End Sub

    Private Sub mnuDirectory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDirectory.Click, mnuOpenDB.Click
        ' Open Database shows the same directory as a picker.
        OpeningDB = sender Is mnuOpenDB
        DBDirectory = New frmDBDirectory
        DBDirectory.MdiParent = Me
        DBDirectory.Show()
    End Sub

    Private Sub DBDirectory_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles DBDirectory.FormClosed
        If Not ConnectionRequested Then Exit Sub
        StatusBarPanel1.Text = "Opening " & SelectedDBName & " on " & SelectedHost
        If OpenDatabase() Then
            StatusBarPanel1.Text = "Database " & SelectedDBName & " on " & SelectedHost
            RefreshWindows()
        Else
            StatusBarPanel1.Text = "No database open"
        End If
    End Sub

    Private Sub mnuCloseDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseDB.Click
        CloseDatabase()
        StatusBarPanel1.Text = "No database open"
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A window already open under Key (its Load registers it in myForms) is brought forward
    ''' instead of opening a second one under the same key.
    ''' </summary>
    Private Function FoundWindow(ByVal Key As String) As Boolean
        If Not myForms.Contains(Key) Then Return False
        CType(myForms(Key), Form).Activate()
        Return True
    End Function

    Private Sub mnuStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStatus.Click
        If FoundWindow("dbstatus") Then Exit Sub
        Dim StatusForm As New frmDBStatus
        StatusForm.MdiParent = Me
        ' Under ADM the status window joins the refresh and loses its Refresh link.
        If admActive Then
            admForms.Add(StatusForm, "dbstatus")
            admDBStatus = True
        End If
        StatusForm.Show()
    End Sub

    ''' <summary>
    ''' Opening a structure window starts ADM: the window joins admForms and Timer1 refreshes it.
    ''' </summary>
    Private Sub StartADM(ByVal Window As Form, ByVal Key As String)
        Window.MdiParent = Me
        Window.Show()
        admForms.Add(Window, Key)
        admActive = True
        RefreshWindows()
    End Sub

    Private Sub mnuLogical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLogical.Click
        If FoundWindow("structlog") Then Exit Sub
        admLogical = True
        StartADM(New frmStructLog, "structlog")
    End Sub

    Private Sub mnuPhysical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPhysical.Click
        If FoundWindow("structphy") Then Exit Sub
        admPhysical = True
        StartADM(New frmStructPhy, "structphy")
    End Sub

    Private Sub mnuUsage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUsage.Click
        If FoundWindow("structuse") Then Exit Sub
        admUsage = True
        StartADM(New frmStructUse, "structuse")
    End Sub

    Private Sub mnuAlerts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAlerts.Click
        Dim AlertsForm As New frmAlerts
        AlertsForm.MdiParent = Me
        AlertsForm.Show()
    End Sub

    Private Sub mnuTuning_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTuning.Click
        ' An open tuning menu, shown or hidden behind one of its windows, is not loaded twice: a
        ' second Load would save the flags the first one already cleared.
        If TuningMain IsNot Nothing AndAlso Not TuningMain.IsDisposed Then TuningMain.Activate() : Exit Sub
        TuningMain = New frmTuningMain
        TuningMain.MdiParent = Me
        TuningMain.Show()
    End Sub

    ''' <summary>
    ''' The tuning menu cleared the background flags and stopped Timer1 when it loaded; both come
    ''' back when it closes.
    ''' </summary>
    Private Sub TuningMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles TuningMain.FormClosed
        alActive = TunalActive
        admActive = TunadmActive
        grphActive = TungrphActive
        psActive = TunpsActive
        Timer1.Start()
    End Sub

    Private Sub mnuUtilities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUtilities.Click
        Dim UtilitiesForm As New frmUtilities
        UtilitiesForm.MdiParent = Me
        UtilitiesForm.Show()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Busy Then Exit Sub
        Busy = True
        RefreshWindows()
        Busy = False
    End Sub

End Class
