Namespace AccessLog_60._0
''' <summary>
''' Reports menu. The query report's first step opens in its place; RptState and RptLoc keep this
''' form's window state and location for whichever step brings it back.
''' </summary>
Public Class frmReports
    Friend RptState As Integer
    Friend RptLoc As System.Drawing.Point = New System.Drawing.Point(5, 5)
    Friend WithEvents QryRpt1 As frmQryRpt1

    Private Sub frmReports_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Location = InitPoint
    End Sub

    Private Sub btnQuery_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnQuery.LinkClicked
        QryRpt1 = New frmQryRpt1
        QryRpt1Form = QryRpt1
        QryRpt1.MdiParent = MdiParent
        RptState = CInt(WindowState)
        RptLoc = Location
        Hide()
        QryRpt1.Show()
    End Sub

    Private Sub QryRpt1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles QryRpt1.FormClosed
        Show()
        If RptState = FormWindowState.Normal Then
            Location = RptLoc
        ElseIf RptState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Minimized
        Else
            WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub btnReturn_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnReturn.LinkClicked
        Close()
    End Sub

End Class
End Namespace
