Namespace AccessLog_60._0
''' <summary>
''' The program's MDI container. It reads the settings, then opens the main menu inside itself;
''' closing the menu ends the program.
''' </summary>
Public Class dbaAccess

    Friend WithEvents MainMenu As frmMainMenu

    Private Sub dbaAccess_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        AccessForm = Me
        Me.Text = "bridaVex/" & AccessLogProg & " " & dbaAccessVersion
        ' AppPath is joined without a separator, so it ends with a backslash; the log and the
        ' settings file sit beside the exe.
        AppPath = Application.StartupPath & "\"
        DMSLogFileName = AppPath & "AccessLog600.log"
        AccessLogInfoTitle = AppPath & AccessLogInfoFileVersion
        AccessLogInfo.Open()

        MainMenu = New frmMainMenu
        MainMenu.MdiParent = Me
        MainMenu.Show()
    End Sub

    Private Sub MainMenu_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MainMenu.FormClosed
        MainMenuForm = Nothing
        Me.Close()
    End Sub

End Class
End Namespace
