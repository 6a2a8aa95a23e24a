Imports System.IO

''' <summary>
''' The jobs of the main menu's Utilities and Snapshots groups, driven through the menu as a user
''' does: options and connection, the log, combining snapshot files and building a parameter file.
''' </summary>
Public Class AnalyzerTests

    Private Shared Function NewFolder() As String
        Dim Dir As String = Path.Combine(Path.GetTempPath, "antest" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Dir)
        Return Dir
    End Function

    ''' <summary>
    ''' One snapshot file of one section: its header, then per key a 2,0 block with a 2,1 line.
    ''' </summary>
    Private Shared Sub WriteSnap(ByVal FileName As String, ByVal Time As String, ByVal DB As String, ParamArray Keys As Integer())
        Dim Lines As New List(Of String) From {"0,0,SNAPSHOT", "1,0,2026-01-10," & Time & ",HOSTA," & DB & ",0,STATS"}
        For Each K As Integer In Keys
            Lines.Add("2,0," & K & ",DS" & K)
            Lines.Add("2,1," & K & "," & K * 100)
        Next
        File.WriteAllLines(FileName, Lines)
    End Sub

    <Fact>
    Public Sub OptionsAndConnectionAreKeptAfterRestart()
        FirstStart()
        Assert.Equal("Data Source=localhost;Initial Catalog=Analyzer;User ID=dba;Password=dba", DBConString)
        Assert.Equal("US", SiteInfo.PaperSize)
        Dim Menu As frmMainMenu = NewMenu()
        Click(Menu, "btnUtil")
        Click(Menu, "btnChoice1")
        Dim Opt As frmOptions = Menu.SetOptions
        Assert.False(Menu.Visible)
        Opt.txtSiteName.Text = "Acme Data Centre"
        Opt.cboPaperSize.Text = "A4"
        Opt.ckEmptyReport.Checked = True
        Opt.txtPoprptdays.Text = "ten"
        Assert.Equal({"Set Options: Days and margins must be numbers"}, WithDialogs(Sub() Click(Opt, "cmdSave")))
        Assert.Equal("", SiteInfo.SiteName)
        Opt.txtPoprptdays.Text = "45"
        Opt.txtLeftMargin.Text = "0.75"
        Click(Opt, "cmdSave")
        Assert.True(Menu.Visible)

        Click(Menu, "btnUtil")
        Click(Menu, "btnChoice5")
        Menu.SQLCon.txtConString.Text = "Data Source=localhost,14330;Initial Catalog=Analyzer;User ID=dba;Password=dba"
        Click(Menu.SQLCon, "cmdSave")
        Menu.Close()

        InitializeAnalyzer()
        Assert.Equal("Acme Data Centre", SiteInfo.SiteName)
        Assert.Equal("A4", SiteInfo.PaperSize)
        Assert.True(SiteInfo.EmptyReport)
        Assert.Equal(45, SiteInfo.Poprptdays)
        Assert.Equal(0.75F, LeftMargin)
        Assert.Equal(0.5F, RightMargin)
        Assert.Equal("Data Source=localhost,14330;Initial Catalog=Analyzer;User ID=dba;Password=dba", DBConString)
    End Sub

    ''' <summary>
    ''' View Log holds the report key 5,0 while its preview is open; an empty log shows no preview.
    ''' </summary>
    <Fact>
    Public Sub LogIsAppendedShownAndEmptied()
        FirstStart()
        ClearLogFile()
        LoginDMS("Print Job - NIGHTLY Started")
        LoginDMS("Recalc requested")
        Dim Lines As String() = File.ReadAllLines(DMSLogFileName)
        Assert.Equal(2, Lines.Length)
        Assert.Matches("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d Recalc requested$", Lines(1))

        Dim Menu As frmMainMenu = NewMenu()
        Click(Menu, "btnUtil")
        Click(Menu, "btnChoice2")
        Dim Preview As frmPrintPreview = Application.OpenForms.OfType(Of frmPrintPreview).Single
        Assert.Equal(1, Preview.rptViewer.Document.Pages.Count)
        Assert.True(ReportInUse(5, 0))
        Assert.Equal({"Report Already Open: Report is already Open" & vbCrLf & "Please Close"}, WithDialogs(Sub() Click(Menu, "btnChoice2")))
        Preview.Close()
        Assert.False(ReportInUse(5, 0))

        Click(Menu, "btnChoice3")
        Assert.Equal(0, New FileInfo(DMSLogFileName).Length)
        Click(Menu, "btnUtil")
        Assert.Equal({"Empty Log File: Log File is Empty"}, WithDialogs(Sub() Click(Menu, "btnChoice2")))
        Assert.Empty(Application.OpenForms.OfType(Of frmPrintPreview))
        Assert.False(ReportNoData)
        Menu.Close()
    End Sub

    ''' <summary>
    ''' Three sections merge by block key whatever their order, under the header of the first with
    ''' the chosen date and time; the work folder is removed. Three more files would pass five in
    ''' all and are refused.
    ''' </summary>
    <Fact>
    Public Sub ThreeSnapshotsAreCombinedInKeyOrder()
        FirstStart()
        Dim Dir As String = NewFolder()
        WriteSnap(Path.Combine(Dir, "snapA.txt"), "08:00", "PRODDB", 1, 4)
        WriteSnap(Path.Combine(Dir, "snapB.txt"), "09:00", "PRODDB", 2, 5)
        WriteSnap(Path.Combine(Dir, "snapC.txt"), "10:00", "PRODDB", 3, 6)
        Dim Menu As frmMainMenu = NewMenu()
        Click(Menu, "btnSnaps")
        Click(Menu, "btnChoice5")
        Dim CS As frmCombSnap = Menu.CombineSnaps
        WithDialogs(Sub() Click(CS, "cmdSelect"), Sub(F) Choose(F, Dir, "snapA.txt", "snapB.txt", "snapC.txt"))
        Assert.Equal(3, CS.lstFiles.Items.Count)
        Assert.Equal(": Maximum number of files that can be combined is 5", WithDialogs(Sub() Click(CS, "cmdSelect"), Sub(F) Choose(F, Dir, "snapA.txt", "snapB.txt", "snapC.txt")).Last)
        Assert.Equal(3, CS.lstFiles.Items.Count)
        Click(CS, "cmdCombine")
        CS.lstDT.SelectedItem = "2026-01-10 09:00"
        Dim Seen As List(Of String) = WithDialogs(Sub() Click(CS, "cmdContinue"), Sub(F) Choose(F, Dir, "combined.txt"))

        Assert.StartsWith("Analyzer600: Files sucessfully combined", Seen.Last)
        Assert.Equal({"0,0,SNAPSHOT", "1,0,2026-01-10,09:00,HOSTA,PRODDB,0,STATS",
                      "2,0,1,DS1", "2,1,1,100", "2,0,2,DS2", "2,1,2,200", "2,0,3,DS3", "2,1,3,300",
                      "2,0,4,DS4", "2,1,4,400", "2,0,5,DS5", "2,1,5,500", "2,0,6,DS6", "2,1,6,600"},
                     File.ReadAllLines(Path.Combine(Dir, "combined.txt")))
        Assert.False(Directory.Exists(Application.StartupPath & "\tempfiles"))
        Assert.True(Menu.Visible)
        Menu.Close()
    End Sub

    ''' <summary>
    ''' A file of another database is refused; corrected and combined again, it lists each section's
    ''' date and time once.
    ''' </summary>
    <Fact>
    Public Sub SnapshotsOfAnotherDatabaseAreRefused()
        FirstStart()
        Dim Dir As String = NewFolder()
        WriteSnap(Path.Combine(Dir, "snapA.txt"), "08:00", "PRODDB", 1)
        WriteSnap(Path.Combine(Dir, "snapX.txt"), "11:00", "TESTDB", 2)
        Dim Menu As frmMainMenu = NewMenu()
        Click(Menu, "btnSnaps")
        Click(Menu, "btnChoice5")
        Dim CS As frmCombSnap = Menu.CombineSnaps
        WithDialogs(Sub() Click(CS, "cmdSelect"), Sub(F) Choose(F, Dir, "snapA.txt", "snapX.txt"))
        Dim Seen As List(Of String) = WithDialogs(Sub() Click(CS, "cmdCombine"))

        Assert.Equal(2, Seen.Count)
        Assert.StartsWith(": Verification of Snapshot failed - Host, DB or Type different in file ", Seen(0))
        Assert.Equal("Combine Files: Files are not in the proper format, combine not possible", Seen(1))
        Assert.False(CS.lstDT.Visible)
        Assert.False(Directory.Exists(Application.StartupPath & "\tempfiles"))
        WriteSnap(Path.Combine(Dir, "snapX.txt"), "11:00", "PRODDB", 2)
        Click(CS, "cmdCombine")
        Assert.Equal(2, CS.lstDT.Items.Count)
        Click(CS, "cmdCancel")
        Assert.True(Menu.Visible)
        Menu.Close()
    End Sub

    ''' <summary>
    ''' Closing the main menu, the usual way to quit, closes the main window, which writes the site
    ''' settings.
    ''' </summary>
    <Fact>
    Public Sub ClosingTheMenuEndsTheProgramWithItsSettings()
        Dim Main As New dbaAnalyzer
        Main.Show()
        Main.Splash.Close()
        File.SetLastWriteTime(SiteInfoTitle, New Date(2000, 1, 1))
        Main.MainMenu.Close()
        Assert.True(Main.IsDisposed)
        Assert.True(File.GetLastWriteTime(SiteInfoTitle) > New Date(2000, 1, 1))
    End Sub

    ''' <summary>
    ''' The main menu after Utilities, Build Parameter File and Continue with FileName, at the list
    ''' of command types.
    ''' </summary>
    Private Shared Function StartParameterFile(ByVal FileName As String) As frmMainMenu
        FirstStart()
        Dim Menu As frmMainMenu = NewMenu()
        Click(Menu, "btnUtil")
        Click(Menu, "btnChoice4")
        Menu.Param01.txtFileName.Text = FileName
        Click(Menu.Param01, "btnContinue")
        Return Menu
    End Function

    ''' <summary>Chooses the command type and continues to its command screen.</summary>
    Private Shared Sub Command(ByVal Menu As frmMainMenu, ByVal Type As String)
        Menu.Param03.lstTypes.SelectedItem = Type
        Click(Menu.Param03, "btnContinue")
    End Sub

    ''' <summary>
    ''' POP with an include list (first without a database name), BIGBUFFER refused at 0 and taken
    ''' at 500, then a WFL line over 70 characters, which is continued on a second line.
    ''' </summary>
    <Fact>
    Public Sub ParameterFileHoldsSeveralCommands()
        Dim ParamFile As String = Path.Combine(NewFolder(), "params.txt")
        Dim Menu As frmMainMenu = StartParameterFile(ParamFile)

        Command(Menu, "POP")
        Menu.Param04.ckStrIncl.Checked = True
        Menu.Param04.txtStructList.Text = "CUSTOMER, ORDERS"
        Assert.Equal({": You must enter a Database Title"}, WithDialogs(Sub() Click(Menu.Param04, "btnContinue")))
        Menu.Param04.txtDBName.Text = "(prod)proddb on disk"
        Click(Menu.Param04, "btnContinue")

        Command(Menu, "BIGBUFFER")
        Menu.Param04.txtBuffer.Text = "0"
        Assert.Equal({"Invalid Buffersize Value: You Must Enter a Value between 1 and 999"}, WithDialogs(Sub() Click(Menu.Param04, "btnContinue")))
        Menu.Param04.txtBuffer.Text = "500"
        Click(Menu.Param04, "btnContinue")

        Command(Menu, "WFL")
        Menu.Param04.txtDBName.Text = "(PROD)PRODDB ON DISK"
        Menu.Param04.txtCommand.Text = "RUN (PROD)OBJECT/REORG/NIGHTLY(""PRODDB"", 500, TRUE) ON DISK; QUEUE = 3"
        Click(Menu.Param04, "btnDone")

        Assert.True(Menu.Visible)
        Assert.False(ParamOutFileOpened)
        Assert.Equal({"INCLUDE CUSTOMER, ORDERS", "POP (PROD)PRODDB ON DISK AT NOW  ", "INCLUDE ALL", "BIGBUFFSIZE = 500",
                      "WFL (PROD)PRODDB ON DISK NOW   RUN (PROD)OBJECT/REORG/NIGHTLY(""PRODDB""\",
                      ", 500, TRUE) ON DISK; QUEUE = 3"}, File.ReadAllLines(ParamFile))
        Menu.Close()
    End Sub

    ''' <summary>
    ''' Cancel on the command screen after a Continue round deletes the file and closes the screen;
    ''' the menu comes back.
    ''' </summary>
    <Fact>
    Public Sub CancelDeletesTheParameterFile()
        Dim ParamFile As String = Path.Combine(NewFolder(), "cancel.txt")
        Dim Menu As frmMainMenu = StartParameterFile(ParamFile)
        Command(Menu, "POP")
        Menu.Param04.txtDBName.Text = "(PROD)PRODDB ON DISK"
        Click(Menu.Param04, "btnContinue")
        Command(Menu, "POP")
        Dim Param04 As frmParameter04 = Menu.Param04
        Click(Param04, "btnCancel")

        Assert.False(File.Exists(ParamFile))
        Assert.True(Param04.IsDisposed)
        Assert.True(Menu.Visible)
        Menu.Close()
    End Sub

    ''' <summary>
    ''' Support > Web Site hands the address to the desktop's opener, xdg-open, which passes it to
    ''' $BROWSER when no desktop is set.
    ''' </summary>
    <Fact>
    Public Sub WebSiteOpensTheAddress()
        Dim Dir As String = NewFolder()
        Dim Opened As String = Path.Combine(Dir, "opened.txt")
        Dim Browser As String = Path.Combine(Dir, "browser.sh")
        File.WriteAllText(Browser, "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & Opened & """" & vbLf)
        Shell("chmod +x """ & Browser & """", AppWinStyle.Hide, True)
        Environment.SetEnvironmentVariable("BROWSER", Browser)
        Click(New dbaAnalyzer, "mnuWebSite")
        Dim Until As Date = Now.AddSeconds(10)
        While Not (File.Exists(Opened) AndAlso New FileInfo(Opened).Length > 0) AndAlso Now < Until
            Threading.Thread.Sleep(100)
        End While
        Assert.Equal({"http://www.vendor.example"}, File.ReadAllLines(Opened))
    End Sub

End Class
