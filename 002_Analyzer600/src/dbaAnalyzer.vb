' Acts as the program's MDI parent window and drives startup and shutdown. Load disables the menus
' and runs InitializeAnalyzer, then either queues the requested print job or shows the splash
' screen. When the splash closes, the menus are enabled and the main menu opens. When the main
' menu closes, settings are saved and this window closes, which writes MyDataSet to disk. The menu
' handlers open calculators in place of the main menu, or they show help, the About box and
' external links.
Imports System.Security.Permissions
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms


Public Class dbaAnalyzer

    Friend WithEvents Splash As frmSplash
    Friend WithEvents MainMenu As frmMainMenu

    Friend WithEvents About As frmAbout
    Friend WithEvents UpdateDB As frmUpdateDB

    Private Sub dbaAnalyzer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Writes the dataset together with its schema to the path held in SiteInfoTitle, so the
        ' tables and column types can be rebuilt later; this runs on every close of this window.
        MyDataSet.WriteXml(SiteInfoTitle, XmlWriteMode.WriteSchema)
    End Sub

    Private Sub dbaAnalyzer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Publishes this instance through AnalyzerForm before InitializeAnalyzer runs, so other
        ' code can reach the window.
        AnalyzerForm = Me
        Me.Text = "bridaVex/Analyzer 60.0"
        ' These four menus stay disabled until Splash_FormClosed; on the print-job path they are
        ' never enabled.
        mnuTools.Enabled = False
        mnuSupport.Enabled = False
        mnuAbout.Enabled = False
        mnuHelp.Enabled = False
        StatusBarPanel1.Text = "Please Wait ... Initializing Analyzer"
        StatusBarPanel2.Text = Format(Now, "short date")
        InitializeAnalyzer()
        StatusBarPanel1.Text = "Analyzer Initialized"
        ' A print job named on the command line skips the splash and the menus; it runs once the
        ' window is up.
        If PrintJobRequest Then
            BeginInvoke(New MethodInvoker(AddressOf RunRequestedPrintJob))
            Exit Sub
        End If


        ' Showing the splash only starts startup; its FormClosed event continues it.
        Splash = New frmSplash
        Splash.MdiParent = Me
        Splash.Show()
    End Sub

    Private Sub Splash_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Splash.FormClosed
        StatusBarPanel1.Text = ""
        StatusBarPanel2.Text = Format(Now, "short date")
        ' Re-enables exactly the four menus that Load disabled.
        mnuTools.Enabled = True
        mnuSupport.Enabled = True
        mnuAbout.Enabled = True
        mnuHelp.Enabled = True
        MainMenu = New frmMainMenu
        MainMenu.MdiParent = Me
        MainMenu.Show()
    End Sub

    Private Sub MainMenu_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MainMenu.FormClosed
        My.Settings.Save()
        ' Closing the main menu ends the program: this window closes too, and its FormClosing
        ' writes the dataset.
        MainMenuForm = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' Swaps the main menu for the dataset calculator: the menu's window state and location are
    ''' stored in MyState and MyLoc before it is hidden, and BlocksizeReturn is reset to 0 before
    ''' the calculator appears. This requires MainMenuForm to be set, since it is dereferenced at
    ''' once.
    ''' </summary>
    Private Sub mnuDatasetCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatasetCalc.Click
        MainMenuForm.BlocksizeDS = New frmBlocksizeDS

        BlocksizeDSForm = MainMenuForm.BlocksizeDS

        MainMenuForm.BlocksizeDS.MdiParent = MainMenuForm.MdiParent
        MainMenuForm.MyState = MainMenuForm.WindowState
        MainMenuForm.MyLoc = MainMenuForm.Location
        MainMenuForm.Hide()
        BlocksizeReturn = 0
        MainMenuForm.BlocksizeDS.Show()

    End Sub

    ''' <summary>
    ''' Follows the same sequence as mnuDatasetCalc_Click, with frmBlocksizeSet as the calculator.
    ''' </summary>
    Private Sub mnuSetCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSetCalc.Click
        MainMenuForm.BlocksizeSet = New frmBlocksizeSet
        BlocksizeSetForm = MainMenuForm.BlocksizeSet

        MainMenuForm.BlocksizeSet.MdiParent = MainMenuForm.MdiParent
        MainMenuForm.MyState = MainMenuForm.WindowState
        MainMenuForm.MyLoc = MainMenuForm.Location
        MainMenuForm.Hide()
        BlocksizeReturn = 0
        MainMenuForm.BlocksizeSet.Show()
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        About = New frmAbout

        ' The dialog is modal, so this window's menus are blocked until About closes.
        About.ShowDialog()
    End Sub

    Private Sub mnuCheckUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCheckUpdates.Click

        System.Diagnostics.Process.Start("http://www.vendor.example/supportupdates.html")

    End Sub

    Private Sub mnuWebSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebSite.Click

        System.Diagnostics.Process.Start("http://www.vendor.example")

    End Sub

    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click

        ' AppPath is joined without a separator, so it must already end in one for the help file
        ' to be found.
        Help.ShowHelp(Me, AppPath & "Help Files\Analyzer600.chm")

    End Sub

    Private Sub ReportAProblemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportAProblemToolStripMenuItem.Click
        System.Diagnostics.Process.Start("mailto:support@vendor.example")

    End Sub

End Class
