''' <summary>
''' Hosts a tuning menu that, on load, takes the main monitor form's place: it stops that form's
''' timer, copies four activity flags into Tun-prefixed variables and clears them. Its links open
''' child tuning forms under the same MDI parent as this menu, and each first records this menu's
''' window state and location. When a child closes, its closed handler shows this menu again and
''' puts back the recorded location or state.
''' </summary>
Public Class frmTuningMain
    Friend WithEvents Tuning As frmTuning
    Friend WithEvents Tuning01 As frmTuning01
    Friend WithEvents TuningEdit As frmTuning02
    Private MyState As Integer
    Private MyLoc As Point = New System.Drawing.Point(5, 5)

    Private Sub frmTuningMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        'the following is to disable other tests active when Tuning runs
        Me.Location = InitPoint 'sets the tuning menu in the exact same point as the main monitor form
        Me.WindowState = FormWindowState.Maximized
        MonitorForm.Timer1.Stop()
        ' Each flag's value is copied into its Tun-prefixed variable before it is cleared, so the
        ' value held before tuning started stays available.
        TunalActive = alActive
        alActive = False
        TunadmActive = admActive
        admActive = False
        TungrphActive = grphActive
        grphActive = False
        TunpsActive = psActive
        psActive = False
    End Sub

    Private Sub btnExit_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnExit.LinkClicked
        Me.Close()
    End Sub

    Private Sub btnTuneDB_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnTuneDB.LinkClicked
        Tuning = New frmTuning
        Tuning.MdiParent = Me.MdiParent 'sets the Child Tuning menu in the proper MdiParent
        ' The state and location are saved before the child opens, so the closed handlers can put
        ' this menu back where it was after it is hidden below.
        MyState = Me.WindowState
        MyLoc = Me.Location
        Tuning.Show()
        Me.Hide()
    End Sub

    Private Sub btnReplay_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnReplay.LinkClicked
        TuningEdit = New frmTuning02
        TuningEdit.MdiParent = Me.MdiParent
        MyState = Me.WindowState
        MyLoc = Me.Location
        ' Unlike the database tuning link, this leaves the menu visible while the replay form is
        ' open.
        TuningEdit.Show()
    End Sub

    Private Sub TuningEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles TuningEdit.FormClosed
        Me.Show()
        ' For a normal window only the saved location is restored; a minimized state is restored
        ' as minimized, and every other state comes back maximized.
        If MyState = FormWindowState.Normal Then
            Me.Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Minimized
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub
    Private Sub Tuning_Closed(sender As Object, e As EventArgs) Handles Tuning.Closed
        ' While ContinueTuning is set, this menu stays hidden and none of the saved state is
        ' restored.
        If ContinueTuning Then Exit Sub
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Me.Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Minimized
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
        ' The link is disabled once a database tuning session ends this way.
        btnTuneDB.Enabled = False
    End Sub

    Private Sub Tuning01_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Tuning01.FormClosed
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Me.Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Minimized
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub
End Class
