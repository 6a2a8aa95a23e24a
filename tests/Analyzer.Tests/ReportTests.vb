Imports System.IO

''' <summary>
''' The database reports and print jobs over snapshots loaded as a user loads them: the computed
''' columns of Wasted Space and Variable Format Detail, the report screens, and print jobs to PDF
''' from the menu and unattended.
''' </summary>
Public Class ReportTests

    ''' <summary>
    ''' A statistics snapshot: data set CUST (record 40 words, 4 a block, 160-word blocks) and its
    ''' set CUST-SET (record 7, 4 a block, 30-word blocks).
    ''' </summary>
    Private Shared Function Stats(ByVal DB As String) As String()
        Return {"0,0", "1,0,2026-01-10,08:00,HOSTA," & DB & ",0,STATS,00:30:00,FALSE",
                "2,0,1,0,CUST,D,0,1,0,40,160,4,100,1,0,FALSE,FALSE," & DB & ",,FALSE",
                "2,0,2,0,CUST-SET,S,0,1,0,7,30,4,100,1,0,FALSE,FALSE," & DB & ",,FALSE"}
    End Function

    ''' <summary>
    ''' A population snapshot of CUST: DASDL population 1,000,000, the current population given,
    ''' 100 deleted, 50 unused and 50 unallocated records, average, minimum and maximum record
    ''' sizes 32, 20 and 80, one record type of 40 words.
    ''' </summary>
    Private Shared Function Pop(ByVal DB As String, ByVal SnapDate As String, ByVal Current As Integer) As String()
        Return {"0,0", "1,0," & SnapDate & ",08:00,HOSTA," & DB & ",0,POP", "2,0,1,0,CUST",
                "2,1,1000000," & Current & ",100,50,50,3", "2,2,32,20,80", "3,1,40,1200,1000"}
    End Function

    ''' <summary>
    ''' Starts on a first start against the stand-in and loads the snapshot sections through the
    ''' loader, as Load Single Snapshot does; CUST-SET gets a DASDL load factor of 50.
    ''' </summary>
    Private Shared Sub Start(ByVal Sql As SqlStandIn, ParamArray Sections As String()())
        FirstStart()
        DBConString = Sql.ConnectionString
        Dim Lines As New List(Of String) From {"0,0", "1,0,2026-01-10,08:00,HOSTA,PRODDB,0,LOADING", "2,0,2,0,50,60,70,80,10,20"}
        For Each Section As String() In Sections
            Lines.AddRange(Section)
        Next
        Dim FileName As String = Path.GetTempFileName
        File.WriteAllLines(FileName, Lines)
        LoadFile(FileName, New ProgressBar)
        File.Delete(FileName)
    End Sub

    Private Shared Function Values(ParamArray Boxes As GrapeCity.ActiveReports.SectionReportModel.TextBox()) As String
        Return String.Join(" ", Boxes.Select(Function(B) CStr(B.Value)))
    End Function

    ''' <summary>
    ''' Each row's base and increment are the first two blocking factors with the least waste up
    ''' to a 30-word segment; a set adds 2 words of overhead and gets its entries at the DASDL load
    ''' factor from its data set's population. Rows come sorted by the waste of their blocks.
    ''' </summary>
    <Fact>
    Public Sub WastedSpaceWorksOutBaseIncrementAndEntries()
        Using Sql As New SqlStandIn("Analyzer", "Analyzer.sql")
            Start(Sql, Stats("PRODDB"), Pop("PRODDB", "2026-01-10", 1000))
            SetDefaultSnaps("HOSTA", "PRODDB")
            Assert.Equal("Database PRODDB on Host HOSTA, Statistics Snapshot of 2026-01-10 08:00", StatDbsline)
            Dim Rpt As New arWasted
            Dim Rows As New List(Of String)
            AddHandler Rpt.Detail.Format, Sub() Rows.Add(Values(Rpt.Field7, Rpt.ctlWasted, Rpt.ctlBase, Rpt.ctlBasesize,
                                                                Rpt.ctlIncrement, Rpt.ctlIncrementsize, Rpt.ctlMinEntries, Rpt.ctlMinSize))
            Rpt.Run(False)
            Assert.Equal({"CUST 20 3 120 3 120  ", "CUST-SET 0 4 30 30 210 214 1500"}, Rows)
            Assert.Equal(1, Rpt.Document.Pages.Count)
        End Using
    End Sub

    ''' <summary>
    ''' Records remaining are the free slots' space at the average, minimum and maximum record
    ''' size; days left divide them by the growth per day, worked out against the oldest population
    ''' snapshot within Poprptdays (30) days. A database with one population snapshot has no growth
    ''' and no days; area and file growth come from the segments snapshots the same way. Each run
    ''' gives its connection back to the pool.
    ''' </summary>
    <Fact>
    Public Sub VariableFormatDetailWorksOutRecordsAndDaysLeft()
        Using Sql As New SqlStandIn("Analyzer", "Analyzer.sql")
            Start(Sql, Pop("PRODDB", "2025-11-01", 0), Pop("PRODDB", "2026-01-01", 1000), Pop("PRODDB", "2026-01-11", 1050),
                  Pop("TESTDB", "2026-01-11", 1050), {"0,0", "1,0,2026-01-01,08:00,HOSTA,PRODDB,0,SEGS", "2,0,1,0,1000,800,700,5,1"},
                  {"0,0", "1,0,2026-01-11,08:00,HOSTA,PRODDB,0,SEGS", "2,0,1,0,1000,820,710,6,1"})
            SetDefaultSnaps("HOSTA", "PRODDB")
            GetPopGrow()
            Assert.True(Popgrowth)
            GetAreaGrow()
            Assert.True(Areagrowth)
            ' Each run gives its connection back, so a pool of one serves the next run.
            DBConString = Sql.ConnectionString & ";Max Pool Size=1;Connect Timeout=3"
            Dim Rpt As New arVFDet
            Rpt.Run(False)
            Call New arVFDet().Run(False)
            DBConString = Sql.ConnectionString
            Assert.Equal("CUST 250 400 100 50 80 20", Values(Rpt.Field2, Rpt.Field11, Rpt.Field12, Rpt.Field13, Rpt.Field14, Rpt.Field15, Rpt.Field16))
            Assert.Equal(5.0, CDbl(Rpt.Field7.Value))

            SetDefaultSnaps("HOSTA", "TESTDB")
            GetPopGrow()
            Assert.False(Popgrowth)
            GetSegGrow()
            Assert.False(SegGrowth)
            Rpt = New arVFDet
            Rpt.Run(False)
            Assert.Equal("250 400 100   ", Values(Rpt.Field11, Rpt.Field12, Rpt.Field13, Rpt.Field14, Rpt.Field15, Rpt.Field16))
        End Using
    End Sub

    ''' <summary>
    ''' Database Reports: database selection, then the report list of types 0 to 4; the chosen
    ''' report is previewed once at a time under its ReportInUse key, a report without pages says
    ''' so, Back returns to database selection and Main Menu closes both. Multiple Database Reports
    ''' lists the type 6 reports.
    ''' </summary>
    <Fact>
    Public Sub ReportScreensPreviewTheChosenReport()
        Using Sql As New SqlStandIn("Analyzer", "Analyzer.sql")
            Start(Sql, Stats("PRODDB"))
            ' A path flag left by another test would lead database selection elsewhere.
            ViewStructure = False
            Dim Menu As frmMainMenu = NewMenu()
            ' This link's handler has its own name, so it is run directly.
            Menu.GetType.GetMethod("btnDBReports_Clicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Menu, {Nothing, Nothing})
            Menu.SelectDatabase.lvDatabases.Items(0).Selected = True
            Click(Menu.SelectDatabase, "cmdContinue")
            Dim Rpts As frmSelectDBReport = Menu.SelectDBReport
            Assert.Equal(37, Rpts.lstReports.Items.Count)
            Assert.Equal("PRODDB on HOSTA", Rpts.lblDatabase.Text)

            Rpts.lstReports.SelectedItem = "Wasted Space Report"
            Assert.Empty(WithDialogs(Sub() Click(Rpts, "cmdView")))
            Dim Preview As frmPrintPreview = Application.OpenForms.OfType(Of frmPrintPreview).Single
            Assert.True(ReportInUse(0, 13))
            Assert.Equal({"Report Already Open: Report is already Open" & vbCrLf & "Please Close"}, WithDialogs(Sub() Click(Rpts, "cmdView")))
            Preview.Close()
            Assert.False(ReportInUse(0, 13))
            Rpts.lstReports.SelectedItem = "Audit Report"
            Assert.Equal({"No Data: Audit Report - No Data"}, WithDialogs(Sub() Click(Rpts, "cmdView")))

            Click(Rpts, "cmdBack")
            Assert.True(Menu.SelectDatabase.Visible)
            Assert.False(Menu.Visible)
            Click(Menu.SelectDatabase, "cmdContinue")
            Click(Menu.SelectDBReport, "cmdMainMenu")
            Assert.True(Menu.SelectDatabase.IsDisposed)
            Assert.True(Menu.Visible)

            Click(Menu, "btnMultDB")
            Assert.Equal(11, Menu.SelectMultiple.lstReports.Items.Count)
            Menu.SelectMultiple.lstReports.SelectedItem = "Varible Format Detail Multi DB Report"
            Assert.Equal({"No Data: Varible Format Detail Multi DB Report - No Data"}, WithDialogs(Sub() Click(Menu.SelectMultiple, "cmdView")))
            Menu.Close()
        End Using
    End Sub

    ''' <summary>
    ''' A job for All databases to PDF, defined in Maintain Print Jobs and run from Run Print Job:
    ''' each database gets its reports under ReportPdfs, the multi-database one only the first; a
    ''' report without data gets the placeholder page (EmptyReport set) with no other database's
    ''' banner. Saving under a new name renames the job; Delete removes it.
    ''' </summary>
    <Fact>
    Public Sub PrintJobForAllDatabasesWritesPdfs()
        Using Sql As New SqlStandIn("Analyzer", "Analyzer.sql")
            Start(Sql, Stats("PRODDB"), Pop("PRODDB", "2026-01-10", 1000), Stats("TESTDB"))
            Dim Dir As String = Path.Combine(Path.GetTempPath, "pjtest" & Guid.NewGuid.ToString("N"))
            Dim Menu As frmMainMenu = NewMenu()
            Click(Menu, "btnPrint")
            Click(Menu, "btnChoice1")
            Dim Maint As frmPJMaint = Menu.PJMaint
            Assert.Equal("All All PDF", Maint.cboHost.Text & " " & Maint.cboDatabase.Text & " " & Maint.cboPrinter.Text)
            Maint.txtName.Text = "NIGHTLY"
            Maint.txtPDFdir.Text = Dir
            For Each Line As String In {"0,13 Wasted Space Report", "1,5 Variable Format Detail Report", "6,4 Varible Format Detail Multi DB Report"}
                Maint.cboReports.SelectedItem = Line
                Click(Maint, "cmdAddLine")
            Next
            Click(Maint, "cmdSave")
            Click(Maint, "cmdMainMenu")

            Click(Menu, "btnPrint")
            Click(Menu, "btnChoice2")
            Assert.Equal({"NIGHTLY"}, Menu.PJRun.cboJobs.Items.Cast(Of String))
            Menu.PJRun.cboJobs.Text = "NIGHTLY"
            SiteInfo.EmptyReport = True
            Click(Menu.PJRun, "cmdRun")
            Assert.Equal("Printing Report 5 of 5", PJStatusForm.Label3.Text)
            Assert.Equal("Print Job Completed", PJStatusForm.Label4.Text)
            Dim RunDir As String = Directory.GetDirectories(Path.Combine(Dir, "ReportPdfs")).Single
            Assert.Equal({"VFDetailMulti.pdf", "VFDetailReport.pdf", "WastedSpaceReport.pdf"},
                         Directory.GetFiles(Path.Combine(RunDir, "HOSTA", "PRODDB")).Select(Function(F) Path.GetFileName(F)).OrderBy(Function(F) F))
            Assert.Equal({"VFDetailReport.pdf", "WastedSpaceReport.pdf"},
                         Directory.GetFiles(Path.Combine(RunDir, "HOSTA", "TESTDB")).Select(Function(F) Path.GetFileName(F)).OrderBy(Function(F) F))
            ' Each database's pages carry its own banner; TESTDB has no population snapshot, so its
            ' placeholder names no database rather than PRODDB's.
            Assert.Contains("(Database PRODDB on Host HOSTA, Statistics Snapshot of 2026-01-10 08:00)", PdfText(Path.Combine(RunDir, "HOSTA", "PRODDB", "WastedSpaceReport.pdf")))
            Assert.Contains("(Database TESTDB on Host HOSTA, Statistics Snapshot of 2026-01-10 08:00)", PdfText(Path.Combine(RunDir, "HOSTA", "TESTDB", "WastedSpaceReport.pdf")))
            Dim Blank As String = PdfText(Path.Combine(RunDir, "HOSTA", "TESTDB", "VFDetailReport.pdf"))
            Assert.Contains("(Variable Format Detail Report)", Blank)
            Assert.DoesNotContain("PRODDB", Blank)
            Assert.Contains("NIGHTLY printed 5 Reports", File.ReadAllText(DMSLogFileName))
            PJStatusForm.Close()
            Assert.True(Menu.Visible)

            Click(Menu, "btnPrint")
            Click(Menu, "btnChoice1")
            Maint = Menu.PJMaint
            Maint.lstJobs.SelectedItem = "NIGHTLY"
            Assert.Equal(3, Maint.lstLines.Items.Count)
            Maint.txtName.Text = "WEEKLY"
            Click(Maint, "cmdSave")
            Assert.Equal({"WEEKLY"}, Maint.lstJobs.Items.Cast(Of String))
            Assert.Equal(3, ProcTable("GetPJDetail", "@PJName", "WEEKLY").Rows.Count)
            Click(Maint, "cmdDelete")
            Assert.Empty(Maint.lstJobs.Items)
            Menu.Close()
            Directory.Delete(Dir, True)
        End Using
    End Sub

    ''' <summary>
    ''' A job name that does not exist: a message in the menu's run; unattended, a log line and the
    ''' program ends by itself, as it does after running a job named on its command line.
    ''' </summary>
    <Fact>
    Public Sub UnattendedRunEndsByItself()
        Using Sql As New SqlStandIn("Analyzer", "Analyzer.sql")
            Start(Sql, Stats("PRODDB"))
            PrintJobName = "NOSUCH"
            PJStatusForm = New frmPJStatus
            Assert.Equal({": Print Job not Found"}, WithDialogs(Sub() RunPrintJob()))

            Dim Dir As String = Path.Combine(Path.GetTempPath, "pjtest" & Guid.NewGuid.ToString("N"))
            ProcTable("PJAddHeader", "@PJName", "NIGHTLY", "@Host", "HOSTA", "@Database", "PRODDB", "@Printer", "PDF", "@PDFdir", Dir)
            ProcTable("PJAddDetail", "@PJName", "NIGHTLY", "@RptName", "Wasted Space Report", "@Type", 0, "@SubType", 13)
            ' The program keeps its settings and log beside itself.
            Dim ExeDir As String = Path.GetDirectoryName(GetType(ReportTests).Assembly.Location)
            SiteInfo.DBConString = DBConString
            MyDataSet.WriteXml(Path.Combine(ExeDir, "SiteInfo60.xml"), XmlWriteMode.WriteSchema)
            File.Delete(Path.Combine(ExeDir, "AnalyzerLog.txt"))
            For Each Job As String In {"NIGHTLY", "NOSUCH"}
                Assert.Equal(0, Shell("mono """ & Path.Combine(ExeDir, "Analyzer600.exe") & """ /PJ:" & Job, AppWinStyle.Hide, True, 60000))
            Next
            Dim Log As String = File.ReadAllText(Path.Combine(ExeDir, "AnalyzerLog.txt"))
            Assert.Contains("Print Job NIGHTLY Completed", Log)
            Assert.Contains("ERROR - Print Job Find Exception - NOSUCH", Log)
            Assert.True(File.Exists(Path.Combine(Directory.GetDirectories(Path.Combine(Dir, "ReportPdfs")).Single, "HOSTA", "PRODDB", "WastedSpaceReport.pdf")))
            Directory.Delete(Dir, True)
        End Using
    End Sub

End Class
