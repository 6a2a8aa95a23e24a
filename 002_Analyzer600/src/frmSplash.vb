''' <summary>
''' Shown while the program starts. It closes itself after a few seconds or on a click; its close
''' handler in dbaAnalyzer enables the menus and opens the main menu.
''' </summary>
Public Class frmSplash

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
        lblProgram.Text = AnalyzerProg & " " & AnalyzerVersion
        tmrClose.Start()
    End Sub

    Private Sub Splash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrClose.Tick, MyBase.Click, lblProgram.Click
        tmrClose.Stop()
        Me.Close()
    End Sub

End Class
