Imports System.IO

''' <summary>
''' Start-up, the log file, the status line and the file dialogs shared by the screens; other
''' modules call these as Utilities.X or unqualified.
''' </summary>
Module Utilities

    ''' <summary>
    ''' Runs once before the splash. Reads the SiteInfo XML into MyDataSet; on a first start the
    ''' file does not exist yet, so it is created with the default options.
    ''' </summary>
    Friend Sub InitializeAnalyzer()
        AppPath = My.Application.Info.DirectoryPath & "\"
        SiteInfoTitle = AppPath & SiteInfoFileVersion
        DMSLogFileName = AppPath & DMSLogFileVersion
        MyDataSet = New DataSet
        If My.Computer.FileSystem.FileExists(SiteInfoTitle) Then
            MyDataSet.ReadXml(SiteInfoTitle)
        Else
            SiteInfo.CreateDefaults()
            MyDataSet.WriteXml(SiteInfoTitle, XmlWriteMode.WriteSchema)
        End If
        DBConString = SiteInfo.DBConString
        LeftMargin = SiteInfo.LeftMargin
        RightMargin = SiteInfo.RightMargin
        ' An unattended run names its print job as /PJ:name and asks for recalculation with
        ' /RECALC; dbaAnalyzer then runs the job instead of the splash and the menus.
        For Each Arg As String In My.Application.CommandLineArgs
            If Arg.ToUpper.StartsWith("/PJ:") Then
                PrintJobName = Arg.Substring(4)
                PrintJobRequest = True
                DisplayReportError = False
            ElseIf Arg.ToUpper = "/RECALC" Then
                ReCalcRequest = True
            End If
        Next
        LoginDMS(AnalyzerProg & " " & AnalyzerVersion & " Started")
    End Sub

    ''' <summary>
    ''' The unattended run: the job named on the command line runs under a status form, and
    ''' RunPrintJob ends the program. An error that stops the job is logged and ends the program
    ''' too, so that no dialog waits for a user.
    ''' </summary>
    Friend Sub RunRequestedPrintJob()
        PJStatusForm = New frmPJStatus
        PJStatusForm.MdiParent = AnalyzerForm
        PJStatusForm.Show()
        Try
            RunPrintJob()
        Catch ex As Exception
            LoginDMS("ERROR - Print Job " & PrintJobName & " " & ex.ToString)
            LoginDMS("Print Job Terminated")
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Lists by name, in a report screen's list box, the ReportList entries whose type is one of
    ''' Types (for example "01234"); the entries are returned in the order of the list.
    ''' </summary>
    Friend Function ListReports(ByVal lst As ListBox, ByVal Types As String) As List(Of String)
        Dim Entries As New List(Of String)
        For Each Entry As String In ReportList
            If Types.Contains(Entry.Split(","c)(0)) Then
                Entries.Add(Entry)
                lst.Items.Add(Entry.Split(","c)(3))
            End If
        Next
        Return Entries
    End Function

    ''' <summary>
    ''' Shows the chosen entry of a report screen's list in a preview window, as ViewLogRpt shows
    ''' the log. ReportType and ReportSubType are set first, because the preview takes its
    ''' ReportInUse key from them. The population reports read the growth figures, so those are
    ''' worked out first. A report without pages says "No Data" instead.
    ''' </summary>
    Friend Sub PreviewReport(ByVal Entries As List(Of String), ByVal Index As Integer)
        If Index = -1 Then
            MessageBox.Show("You must select a Report", "No Report", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim Item As String() = Entries(Index).Split(","c)
        Dim Rpt As GrapeCity.ActiveReports.SectionReport
        Dim Preview As frmPrintPreview
        ReportType = CInt(Item(0))
        ReportSubType = CInt(Item(1))
        If ReportInUse(ReportType, ReportSubType) Then
            MsgBox("Report is already Open" & vbCrLf & "Please Close", MsgBoxStyle.OkOnly, "Report Already Open")
            Exit Sub
        End If
        If ReportType = 1 Then GetPopGrow()
        If ReportType = 6 Then GetMultiPopGrow()
        Rpt = Activator.CreateInstance(Type.GetType("Analyzer_60_0." & Item(2)))
        Rpt.Run(False)
        ' This goes by the page count; the flag a report without rows sets is cleared for the next.
        ReportNoData = False
        If Rpt.Document.Pages.Count = 0 Then
            MessageBox.Show(Item(3) & " - No Data", "No Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Preview = New frmPrintPreview
            Preview.MdiParent = MainMenuForm.MdiParent
            Preview.Text = Item(3)
            Preview.rptViewer.Document = Rpt.Document
            Preview.Show()
        End If
    End Sub

    ''' <summary>
    ''' Appends one line, led by the date and time, to the log file that View Log shows.
    ''' </summary>
    Friend Sub LoginDMS(ByVal LogMsg As String)
        File.AppendAllText(DMSLogFileName, Format(Now, "yyyy-MM-dd HH:mm:ss") & " " & LogMsg & vbCrLf)
    End Sub

    ''' <summary>
    ''' Empties the log file; it stays in place for the next LoginDMS.
    ''' </summary>
    Friend Sub ClearLogFile()
        File.WriteAllText(DMSLogFileName, "")
    End Sub

    ''' <summary>
    ''' Writes the status bar line of the main window; an empty string clears it.
    ''' </summary>
    Friend Sub DisplayStatusLine(ByVal StatusMsg As String)
        AnalyzerForm.StatusBarPanel1.Text = StatusMsg
    End Sub

    ''' <summary>
    ''' Lets the user pick several files at once. Returns their full paths, or an empty array when
    ''' the dialog is cancelled.
    ''' </summary>
    Friend Function GetMultiFileNames() As String()
        Dim FOpenDlg As New OpenFileDialog()
        FOpenDlg.Multiselect = True
        If FOpenDlg.ShowDialog() = DialogResult.OK Then
            Return FOpenDlg.FileNames
        End If
        Return New String() {}
    End Function

#Region " Report banners and growth "

    ''' <summary>
    ''' The banner line of the reports of one snapshot: database, host, kind and date-time, read
    ''' through GetSnapFields (SnapType as in the snapshot files). Row gives the caller the rest.
    ''' </summary>
    Private Function SnapBanner(ByVal SnapType As String, ByVal DBNbr As Long, ByVal Kind As String, Optional ByRef Row As DataRow = Nothing) As String
        Row = ProcTable("GetSnapFields", "@SnapType", SnapType, "@DBNbr", DBNbr).Rows(0)
        Return "Database " & Row("DBName").ToString & " on Host " & Row("HostName").ToString & ", " & Kind &
            " Snapshot of " & Format(CDate(Row("SnapDateTime")), "yyyy-MM-dd HH:mm")
    End Function

    ''' <summary>
    ''' Sets StatDbsline, Elapse and AddressCheck for StatsNbr.
    ''' </summary>
    Friend Sub GetStatFields()
        Dim Row As DataRow = Nothing
        StatDbsline = SnapBanner("STATS", StatsNbr, "Statistics", Row)
        Elapse = Row("Elapse").ToString
        AddressCheck = Not IsDBNull(Row("AddressCheck")) AndAlso CBool(Row("AddressCheck"))
    End Sub

    Friend Sub GetPopFields()
        PopDbsline = SnapBanner("POP", PopsNbr, "Population")
    End Sub

    Friend Sub GetLevelFields()
        LevelDbsline = SnapBanner("LEVELS", LevelsNbr, "Levels")
    End Sub

    Friend Sub GetLoadFields()
        LoadDbsline = SnapBanner("LOADING", LoadsNbr, "Loading")
    End Sub

    Friend Sub GetSegFields()
        SegDbsline = SnapBanner("SEGS", SegsNbr, "Segments")
    End Sub

    ''' <summary>
    ''' Works out the growth per day of one snapshot's structures against the oldest snapshot of
    ''' its database taken at most SiteInfo.Poprptdays days before it (CalcPopGrowth into
    ''' PopGrowth, CalcSegGrowth into SegGrowth). False when there is no such snapshot.
    ''' </summary>
    Private Function CalcGrowth(ByVal ProcName As String, ByVal DBNbr As Long) As Boolean
        If DBNbr = -1 Then Return False
        Return CInt(ProcTable(ProcName, "@DBNbr", DBNbr, "@Days", SiteInfo.Poprptdays).Rows(0).Item(0)) > 0
    End Function

    ''' <summary>
    ''' Population growth of the current database (PopsNbr); sets Popgrowth.
    ''' </summary>
    Friend Sub GetPopGrow()
        Popgrowth = CalcGrowth("CalcPopGrowth", PopsNbr)
    End Sub

    ''' <summary>
    ''' Area growth of the current database (SegsNbr); sets Areagrowth. Area and file growth come
    ''' from the same segments snapshots, so CalcSegGrowth works out both.
    ''' </summary>
    Friend Sub GetAreaGrow()
        Areagrowth = CalcGrowth("CalcSegGrowth", SegsNbr)
    End Sub

    ''' <summary>
    ''' File growth of the current database (SegsNbr); sets SegGrowth.
    ''' </summary>
    Friend Sub GetSegGrow()
        SegGrowth = CalcGrowth("CalcSegGrowth", SegsNbr)
    End Sub

    ''' <summary>
    ''' Works out ProcName for the newest snapshot (found by NewestProc) of every database, for
    ''' the multi-database reports.
    ''' </summary>
    Private Sub CalcMultiGrowth(ByVal ProcName As String, ByVal NewestProc As String)
        For Each Db As DataRow In ProcTable("PJDBs1", "@Param1", "").Rows
            For Each Newest As DataRow In ProcTable(NewestProc, "@HostName", Db(0), "@DBName", Db(1)).Rows
                CalcGrowth(ProcName, CLng(Newest(0)))
            Next
        Next
    End Sub

    ''' <summary>
    ''' Population growth across databases.
    ''' </summary>
    Friend Sub GetMultiPopGrow()
        CalcMultiGrowth("CalcPopGrowth", "GetNewestDBNbrfromPopmast")
    End Sub

    ''' <summary>
    ''' Set (area) growth across databases.
    ''' </summary>
    Friend Sub GetMultiSetGrow()
        CalcMultiGrowth("CalcSegGrowth", "GetNewestDBNbrfromSegmast")
    End Sub

    ''' <summary>
    ''' File growth across databases.
    ''' </summary>
    Friend Sub GetMultiSegGrow()
        CalcMultiGrowth("CalcSegGrowth", "GetNewestDBNbrfromSegmast")
    End Sub

#End Region

End Module
