Namespace AccessLog_60._0
''' <summary>
''' Main menu, an MDI child of dbaAccess. Each screen it opens is shown in its place: the menu
''' records its window state and location, hides, and comes back when the screen closes.
''' </summary>
Public Class frmMainMenu
    ''' <summary>
    ''' WindowState saved as an Integer before the menu hides; Normal is restored by location,
    ''' Minimized as minimized, any other value as Maximized.
    ''' </summary>
    Friend MyState As Integer
    Friend MyLoc As System.Drawing.Point = New System.Drawing.Point(5, 5)

    ''' <summary>
    ''' Every screen is held in a WithEvents field so that Screen_FormClosed below brings the menu
    ''' back.
    ''' </summary>
    Friend WithEvents LoadSingle As frmLoadSingle
    Friend WithEvents LoadMultiple As frmLoadMultiple
    Friend WithEvents Reports As frmReports
    Friend WithEvents SetOptions As frmOptions
    Friend WithEvents SQLCon As frmSQLConnection

    Private Sub frmMainMenu_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = AccessLogProg & " " & AccessLogVersion
        Me.Location = InitPoint
        ' The loader and the reports reach the menu through MainMenuForm; the previews take its
        ' MDI parent.
        MainMenuForm = Me
    End Sub

    ''' <summary>
    ''' The screen joins the menu's MDI parent, and the menu saves its state and location before it
    ''' hides.
    ''' </summary>
    Private Sub OpenScreen(ByVal Screen As Form)
        Screen.MdiParent = MdiParent
        MyState = CInt(WindowState)
        MyLoc = Location
        Hide()
        Screen.Show()
    End Sub

    Private Sub btnLoadSingle_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnLoadSingle.LinkClicked
        LoadSingle = New frmLoadSingle
        LoadSingleForm = LoadSingle
        OpenScreen(LoadSingle)
    End Sub

    Private Sub btnLoadMultiple_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnLoadMultiple.LinkClicked
        LoadMultiple = New frmLoadMultiple
        LoadMultipleForm = LoadMultiple
        OpenScreen(LoadMultiple)
    End Sub

    Private Sub btnReports_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnReports.LinkClicked
        Reports = New frmReports
        ReportsForm = Reports
        QryReportsForm = Reports
        OpenScreen(Reports)
    End Sub

    Private Sub btnOptions_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnOptions.LinkClicked
        SetOptions = New frmOptions
        SetOptionsForm = SetOptions
        OpenScreen(SetOptions)
    End Sub

    Private Sub btnSQLCon_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnSQLCon.LinkClicked
        SQLCon = New frmSQLConnection
        SQLConForm = SQLCon
        OpenScreen(SQLCon)
    End Sub

    Private Sub btnExit_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnExit.LinkClicked
        Me.Close()
    End Sub

    Private Sub Screen_FormClosed(sender As Object, e As FormClosedEventArgs) Handles LoadSingle.FormClosed, LoadMultiple.FormClosed, Reports.FormClosed, SetOptions.FormClosed, SQLCon.FormClosed
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Minimized
        Else
            WindowState = FormWindowState.Maximized
        End If
    End Sub

End Class
End Namespace
