''' <summary>
''' Chooses a print job (from the list or typed) and runs it, with or without recalculating the
''' growth figures first. The job runs under frmPJStatus while this screen stays hidden; closing
''' the status form closes this one and brings the menu back.
''' </summary>
Public Class frmPJRun

    Private Sub frmPJRun_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
        For Each Row As DataRow In ProcTable("GetPJNames").Rows
            cboJobs.Items.Add(Row.Item(0).ToString)
        Next
    End Sub

    Private Sub cmdRun_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdRun.LinkClicked
        If cboJobs.Text.Trim = "" Then
            MessageBox.Show("You must select a Print Job", "No Print Job", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        PrintJobName = cboJobs.Text.Trim
        ReCalcRequest = ckReCalc.Checked
        ' The status form goes into the menu's field, so that its close handler brings the menu
        ' back; RunPrintJob writes to it through PJStatusForm.
        MainMenuForm.PJStatus = New frmPJStatus
        PJStatusForm = MainMenuForm.PJStatus
        PJStatusForm.MdiParent = MainMenuForm.MdiParent
        Me.Hide()
        PJStatusForm.Show()
        RunPrintJob()
    End Sub

    Private Sub cmdMainMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdMainMenu.LinkClicked
        Me.Close()
    End Sub

End Class
