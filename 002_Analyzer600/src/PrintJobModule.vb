''' <summary>
''' Runs one named print job from start to finish. It reads the job's header and detail rows through
''' stored procedures and decides whether the job covers one database or a list of them. For each
''' database it picks the newest snapshot numbers, then produces every report in the job.
''' RunPrintJob drives the flow through SetUpDatabaseList, SetUpPDF, SetDefaultSnaps and
''' Produce_Reports, which calls Print_Report once per detail row; a report with no pages can be
''' replaced by a blank placeholder from pjProduceEmptyReport. The routines pass work through shared
''' values such as ReportType, PJtoPDF, PDFFilePath, PJMultiDBDone and the banner lines, so each
''' must be set before the next call reads it.
''' </summary>
Module PrintJobModule
    ''' <summary>
    ''' Banner line of the report type currently being produced. Each report-type case in
    ''' Print_Report sets it from the line SetDefaultSnaps left for the current database, and
    ''' pjProduceEmptyReport copies it into BlankRptLine so a blank placeholder carries the same
    ''' banner as the real report would have.
    ''' </summary>
    Dim RptLine As String

    ''' <summary>
    ''' Entry point for the job named by PrintJobName. The order is fixed: an optional recalc, the
    ''' header lookup, the output mode, the detail rows, the multi-database count, and then one pass
    ''' per database. When PrintJobRequest is True, every failure ends in Application.Exit.
    ''' Otherwise a failure shows a message box and returns. In both modes the log gets the
    ''' exception text.
    ''' </summary>
    Public Sub RunPrintJob()
        Dim dtDetail As New DataTable
        Dim drDetail As DataRow
        Dim MultiDBReports As Boolean = False
        Utilities.LoginDMS("Print Job - " & PrintJobName & " Started")

        If ReCalcRequest Then
            Utilities.LoginDMS("Recalc requested")
            ' On a recalc request, both multi-database growth routines run once before any report.
            ' Print_Report still calls GetMultiSetGrow again for multi-database subtype 3 and
            ' GetMultiSegGrow for subtype 9, so those two reports get a fresh call either way.
            Utilities.GetMultiPopGrow()
            Utilities.GetMultiSetGrow()
        End If

        'get the print job information
        Dim scon1 As New SqlClient.SqlConnection(DBConString)
        ' This connection serves only the header lookup. Every exit path below closes it: the
        ' catch branch, the no-row branch and the normal path.
        scon1.Open()

        ' GetPJHeader is called as a stored procedure keyed only by the job name. A missing
        ' procedure or a bad connection surfaces as an exception from ExecuteReader, which the Try
        ' below catches.
        Dim scmd1 As New SqlClient.SqlCommand("GetPJHeader", scon1)
        Dim sdr1 As SqlClient.SqlDataReader = Nothing
        With scmd1
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add("@PJName", SqlDbType.VarChar, 100).Value = PrintJobName
        End With

        Try
            ' Only the execute is guarded. Any failure here ends the job before a single report is
            ' produced, and an interactive user sees "Print Job not Found" even when the cause was
            ' a server or procedure error rather than an unknown name.
            sdr1 = scmd1.ExecuteReader()
        Catch exp As Exception
            ' exp.ToString includes the exception type, message and stack trace, so the log entry
            ' carries the full failure text and not just the message.
            LoginDMS("ERROR - Print Job Find Exception - " & PrintJobName.ToString & " " & exp.ToString)
            LoginDMS("Print Job Terminated")
            scon1.Close()
            If PrintJobRequest Then
                ' Application.Exit does not stop this Sub, so it returns here as the message path does.
                Application.Exit()
                Exit Sub
            Else
                ' In interactive mode, every lookup failure in this sub ends with this same
                ' message box and a return to the caller, with no status-form update.
                MessageBox.Show("Print Job not Found")
                Exit Sub
            End If
        End Try

        ' An unknown job name returns no rows and is handled like a lookup failure. Only the first
        ' row is read, and column 0 is never used. Columns 1 to 4 are stored as host, database,
        ' printer and PDF folder, and later steps depend on that order.
        If sdr1.HasRows Then
            sdr1.Read()
            pjHost = sdr1.Item(1).ToString
            pjDatabase = sdr1.Item(2).ToString
            pjPrinter = sdr1.Item(3).ToString
            ' ToString turns a NULL column into an empty string, so an unset PDF folder arrives as
            ' "". The empty-string branch below then maps it to the startup folder.
            pjPDFdir = sdr1.Item(4).ToString
        Else
            ' With no header row, both the reader and the connection are closed here, because Exit
            ' Sub skips the normal close that follows.
            LoginDMS("ERROR - Print Job Find Exception - " & PrintJobName.ToString)
            LoginDMS("Print Job Terminated")
            sdr1.Close()
            scon1.Close()
            If PrintJobRequest Then
                Application.Exit()
                Exit Sub
            Else
                MessageBox.Show("Print Job not Found")
                Exit Sub
            End If

        End If

        sdr1.Close()
        scmd1 = Nothing
        scon1.Close()
        ' Marks the shared database list as not loaded. SetUpDatabaseList sets it back to True
        ' only when it goes on to query for a list.
        dtDatabasesOpen = False
        ' tmpPJPDFdir is the root under which SetUpPDF builds its folders. With no folder
        ' configured, it falls back to Application.StartupPath, so PDFs then land under <startup
        ' folder>\ReportPdfs.
        Dim tmpPJPDFdir As String
        If IsDBNull(pjPDFdir) Then
            tmpPJPDFdir = Application.StartupPath
        ElseIf pjPDFdir = "" Then
            tmpPJPDFdir = Application.StartupPath
        Else
            tmpPJPDFdir = pjPDFdir
        End If

        ' Any printer value other than the two keywords "Default" and "PDF" is taken as a printer
        ' name and kept in SavePrinter. Both keywords leave SavePrinter empty.
        If pjPrinter <> "Default" And pjPrinter <> "PDF" Then
            SavePrinter = pjPrinter
        Else
            SavePrinter = ""
        End If
        If pjPrinter = "PDF" Then
            PJtoPDF = True      'Set up pdf directory
            ' The stamp has minute resolution and is set once per job. Every database in this job
            ' therefore shares one stamp folder, and a second PDF job started within the same
            ' minute resolves to that same folder.
            PDFFileBase = Format(Now, "yyyy-MM-dd HHmm")
        Else
            PJtoPDF = False
            ' Printer jobs never call SetUpPDF, so PDFFilePath stays empty for the whole job.
            PDFFilePath = ""
        End If

        'get the print job detail information
        Dim scmd As SqlClient.SqlCommand
        Dim sdr As SqlClient.SqlDataReader
        Dim scon As SqlClient.SqlConnection
        scon = New SqlClient.SqlConnection(DBConString)
        scon.Open()

        ' GetPJDetail returns one row per report request. The whole result is loaded into dtDetail
        ' so that it can be replayed for every database in a multi-database job.
        scmd = New SqlClient.SqlCommand("GetPJDetail", scon)
        sdr = Nothing
        With scmd
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add("@PJName", SqlDbType.VarChar, 100).Value = PrintJobName
        End With

        Try
            sdr = scmd.ExecuteReader()
            ' Produce_Reports later reads column 2 of each row for the log entry and column 5 for
            ' the "type,subtype" pair, so the procedure's column order matters.
            dtDetail.Load(sdr)
        Catch exp As Exception
            ' A detail failure also ends the job before any report runs. If ExecuteReader itself
            ' threw, sdr is still Nothing, so only the connection is closed here.
            LoginDMS("ERROR - Print Job Find Detail Exception - " & PrintJobName.ToString & " " & exp.ToString)
            LoginDMS("Print Job Terminated")
            scon.Close()
            If PrintJobRequest Then
                Application.Exit()
                Exit Sub
            Else
                MessageBox.Show("Print Job not Found")
                Exit Sub
            End If
        End Try
        ' NbrSingleReps counts every detail row, multi-database rows included. Where a
        ' per-database total is needed, NbrMultiReps is subtracted from it further down.
        Dim NbrSingleReps As Integer = dtDetail.Rows.Count
        sdr.Close()
        scmd = Nothing
        scon.Close()

        'determine is any reports are multiDB
        scon = New SqlClient.SqlConnection(DBConString)
        scon.Open()

        ' Asks the server how many of this job's detail rows are multi-database reports. The
        ' answer comes back in the @RowCount output parameter rather than as a result set.
        scmd = New SqlClient.SqlCommand("PJDetailMuliCount", scon)
        sdr = Nothing
        With scmd
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add("@PJName", SqlDbType.VarChar, 100).Value = PrintJobName
            ' The output parameter must be added before execution for the server's value to be
            ' copied back into it once the command completes.
            .Parameters.Add("@RowCount", SqlDbType.Int).Direction = ParameterDirection.Output
        End With

        Dim Rc As Integer
        Dim NbrMultiReps As Integer
        Try
            ' ExecuteNonQuery is enough because only the output parameter is wanted, and its value
            ' is readable as soon as the call returns.
            Rc = scmd.ExecuteNonQuery()
        Catch exp As Exception
            ' A count failure is handled like the detail failure. The job stops with the header
            ' already read and, for PDF jobs, the stamp already chosen, but with no folders
            ' created yet.
            LoginDMS("ERROR - Print Job Find Multi Exception - " & PrintJobName.ToString & " " & exp.ToString)
            LoginDMS("Print Job Terminated")
            scon.Close()
            If PrintJobRequest Then
                Application.Exit()
                Exit Sub
            Else
                MessageBox.Show("Print Job not Found")
                Exit Sub
            End If
        End Try

        ' NbrMultiReps feeds the report totals below. MultiDBReps tells SetUpPDF whether to create
        ' the MultiReports folder.
        NbrMultiReps = scmd.Parameters("@RowCount").Value
        If NbrMultiReps > 0 Then
            MultiDBReps = True
        Else
            MultiDBReps = False
        End If

        scmd = Nothing
        scon.Close()


        'setup banner line for reports
        drDetail = Nothing
        ' PJMultiDBDone starts False so the first database of the job, or the only one, produces
        ' the multi-database reports. ReportProgress restarts the status counter that
        ' Produce_Reports increments.
        PJMultiDBDone = False
        ReportProgress = 0
        ' "All" in any case takes the multi-database path, as SetUpDatabaseList compares it.
        If pjHost.ToUpper = "ALL" Or pjDatabase.ToUpper = "ALL" Then
            'this print job not for a single database so do multiple database preparation
            'Set up database list
            SetUpDatabaseList()
            ' NbrofDatabases is the number of host/database pairs that SetUpDatabaseList loaded.
            ' Zero rows makes the loop below run no reports at all, while the job is still logged
            ' as completed.
            NbrofDatabases = dtDatabases.Rows.Count
            If (NbrSingleReps - NbrMultiReps) = 0 Then
                MultiDBReports = True
            Else
                MultiDBReports = False
            End If
            ' Multi-database reports run once per job, and the rest run once per database. With 3
            ' databases and 5 detail rows, 2 of them multi-database: 3 * (5 - 2) + 2 = 11 planned
            ' reports, so the progress bar maximum below becomes 13.
            NbrofReports = (NbrofDatabases * (NbrSingleReps - NbrMultiReps)) + NbrMultiReps
            ' The bar's maximum is two above the planned count. Produce_Reports still raises it
            ' further if the counter ever passes it.
            PJStatusForm.pbReports.Maximum = NbrofReports + 2
            Dim iRow As Integer
            Dim DBHost As String
            Dim DBName1 As String
            Dim DBName2 As String
            Dim i1 As Integer

            For iRow = 0 To (NbrofDatabases - 1)
                ' Column 0 of dtDatabases holds the host and column 1 the database name, in the
                ' order the list procedure returned them.
                DBHost = dtDatabases.Rows(iRow).Item(0).ToString
                DBName1 = dtDatabases.Rows(iRow).Item(1).ToString
                ' DBName1 keeps the name exactly as stored, for snapshot lookups and reports.
                ' DBName2 is a copy turned into a folder name by blanking one "*", one "(" and one
                ' ")".
                DBName2 = DBName1
                ' IndexOf is zero-based and Mid is one-based, hence the increment. Tracing
                ' "*PROD(A)": "*" at index 0 becomes position 1, giving " PROD(A)". InStr then
                ' finds "(" at 6, giving " PROD A)", and ")" at 8, giving " PROD A ". LTrim
                ' finally yields "PROD A " with its trailing space kept.
                i1 = DBName2.IndexOf("*")
                If i1 = -1 Then
                Else
                    i1 += 1
                    Mid(DBName2, i1, 1) = " "
                End If
                ' Only the first occurrence of each character is blanked. A name containing two
                ' "(" keeps the second one in its folder name.
                i1 = InStr(DBName2, "(")
                If i1 = 0 Then
                Else
                    Mid(DBName2, i1, 1) = " "
                End If
                i1 = InStr(DBName2, ")")
                If i1 = 0 Then
                Else
                    Mid(DBName2, i1, 1) = " "
                End If
                ' LTrim strips only leading spaces. A blanked first character disappears, but
                ' blanks left in the middle or at the end of the name stay in the folder name.
                DBName2 = LTrim(DBName2)

                If PJtoPDF Then      'Set up pdf directory
                    ' SetUpPDF rebuilds PDFFilePath for this database. Every PDF produced in this
                    ' pass, including any multi-database report on the first pass, is written into
                    ' the folder it returns.
                    SetUpPDF(tmpPJPDFdir, DBHost, DBName2)
                End If

                ' SetDefaultSnaps must run before Produce_Reports. It sets the snapshot numbers
                ' and banner lines that Print_Report reads, including PopsNbr, which gates the
                ' level analysis report.
                SetDefaultSnaps(DBHost, DBName1)
                ' The same dtDetail table is replayed for every database. Only the host and the
                ' stored database name change between passes.
                Produce_Reports(DBHost, DBName1, dtDetail)
                PJMultiDBDone = True        'Tell Print_Report to not print Multi reports again
            Next
        Else
            'this print job is for a single database so no multiple database preparation
            If (NbrSingleReps - NbrMultiReps) = 0 Then
                MultiDBReports = True
            Else
                MultiDBReports = False
            End If
            ' With a single database, every detail row is produced once, multi-database rows
            ' included. The planned total is therefore simply the row count.
            NbrofReports = NbrSingleReps
            PJStatusForm.pbReports.Maximum = NbrofReports + 2
            Dim tmpHost As String = pjHost
            Dim tmpDB As String = pjDatabase
            ' This is the same cleanup as in the loop above, except that the "*" search uses
            ' InStr, which is already one-based, so no increment is needed. tmpDB keeps the
            ' original name for the lookups.
            Dim tmpDB2 As String = tmpDB
            Dim tmp1 As Integer = InStr(tmpDB2, "*")
            If tmp1 = 0 Then
            Else
                Mid(tmpDB2, tmp1, 1) = " "
            End If
            tmp1 = InStr(tmpDB2, "(")
            If tmp1 = 0 Then
            Else
                Mid(tmpDB2, tmp1, 1) = " "
            End If
            tmp1 = InStr(tmpDB2, ")")
            If tmp1 = 0 Then
            Else
                Mid(tmpDB2, tmp1, 1) = " "
            End If
            tmpDB2 = LTrim(tmpDB2)

            If PJtoPDF Then      'Set up pdf directory
                ' PDFFileBase was set earlier in this sub, so the folder becomes
                ' ReportPdfs\<stamp>\<host>\<cleaned name>\ under the chosen PDF root.
                SetUpPDF(tmpPJPDFdir, tmpHost, tmpDB2)
            End If

            SetDefaultSnaps(tmpHost, tmpDB)
            ' PJMultiDBDone is still False on this path, so multi-database rows in a
            ' single-database job are produced and counted like any other row.
            Produce_Reports(tmpHost, tmpDB, dtDetail)
        End If
        'print job completed
        If Not PrintJobRequest Then
            ' The status label is updated only for interactive runs. A requested run exits right
            ' after logging.
            PJStatusForm.Label4.Text = "Print Job Completed"
        End If
        ' NbrofReports is the planned total computed above. The log therefore counts reports that
        ' ended with no data, or with only a blank placeholder, as printed.
        LoginDMS(PrintJobName & " printed " & NbrofReports & " Reports")
        LoginDMS("Print Job " & PrintJobName & " Completed")
        If PrintJobRequest Then
            ' For a requested job, Application.Exit is the last statement executed, so nothing
            ' else in this sub runs after it.
            Application.Exit()
        End If
    End Sub 'RunPrintJob

    ''' <summary>
    ''' Runs each detail row, in table order, as one report against the given host and database,
    ''' then updates the status form. For each row it sets the shared ReportType and ReportSubType
    ''' that Print_Report reads. After the first database of a multi-database job, it also leaves
    ''' type-6 rows out of the progress count.
    ''' </summary>
    Public Sub Produce_Reports(ByVal tmpHost As String, ByVal tmpDB As String, ByVal dtDetail As DataTable)
        Dim drDetail As DataRow
        Dim ProgressMsg As String
        Dim tmpTypeSubtype As String()

        For i = 0 To (dtDetail.Rows.Count - 1)
            drDetail = dtDetail.Rows(i)
            ' Column 5 must hold "type,subtype". For example, "1,4" gives type 1 (population) and
            ' subtype 4, the population detail report. A value without a comma splits into one
            ' element, so reading index 1 throws out of this sub.
            tmpTypeSubtype = (drDetail.Item(5).ToString).Split(",")
            ReportType = tmpTypeSubtype(0)
            ReportSubType = tmpTypeSubtype(1)

            LoginDMS("Printing Report: " & drDetail.Item(2).ToString)
            ' DoEvents lets the status form handle pending paint and input before the report runs
            ' on this same thread.
            Application.DoEvents()

            ' Print_Report takes the report choice only from the ReportType and ReportSubType
            ' assignments just above, so they must stay ahead of this call.
            Print_Report(tmpHost, tmpDB)
            ' A report without rows sets ReportNoData, which only a preview reads; a job goes by
            ' page counts, so the flag is cleared here or the next View Log would call the log empty.
            ReportNoData = False

            ' Once PJMultiDBDone is set, type-6 rows are skipped by Print_Report and also left out
            ' of the count, which matches RunPrintJob's total. With 3 databases and 5 rows, 2 of
            ' them type 6, the counter reaches 5 after the first pass, then 8, then 11.
            If PJMultiDBDone And ReportType = 6 Then
            Else
                ReportProgress += 1
                ' Shows a running count against the planned total, for example "Printing Report 4
                ' of 11".
                ProgressMsg = "Printing Report " & ReportProgress & " of " & NbrofReports
                PJStatusForm.Label3.Text = ProgressMsg
                Try
                    ' Setting Value above Maximum makes the ProgressBar throw, so the catch raises
                    ' Maximum by two and sets the value again. Progress rises by one per report,
                    ' so a single raise covers each overrun.
                    PJStatusForm.pbReports.Value = ReportProgress
                Catch ex As Exception
                    PJStatusForm.pbReports.Maximum += 2
                    PJStatusForm.pbReports.Value = ReportProgress
                End Try

            End If

            ' Refresh plus DoEvents repaints the counter and bar after each report, whether that
            ' report was printed, exported, blanked or skipped.
            PJStatusForm.Refresh()
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Produces the one report chosen by the shared ReportType and ReportSubType, using the
    ''' snapshot state SetDefaultSnaps last set. Every branch follows the same steps. It creates the
    ''' report object and runs it. If the result has pages, it exports it to PDFFilePath or prints
    ''' it. Otherwise it produces a blank placeholder when SiteInfo.EmptyReport is on, or writes a
    ''' "No Data" log line.
    ''' </summary>
    Public Sub Print_Report(ByVal tmpHost As String, ByVal tmpDB As String)

        ' There is one variable per report class, and only the one matched by the Select below is
        ' ever created.
        Dim rpt1 As arAudit
        Dim rpt2 As arGeneral
        Dim rpt3 As arAllowedcore
        Dim rpt4 As arAttributes
        Dim rpt5 As arDSAvgWait
        Dim rpt6 As arDSLogIO
        Dim rpt7 As arDSvsSetFinds
        Dim rpt8 As arPhyvsLogIO
        Dim rpt9 As arReblock
        Dim rpt10 As arSetAvgWait
        Dim rpt11 As arSetLogIO
        Dim rpt12 As arPhyIO
        Dim rpt13 As arTask
        Dim rpt14 As arWasted
        Dim rpt15 As arAuditLockStats
        Dim rpt16 As arStructLockStats
        Dim rpt17 As arCompactDet
        Dim rpt18 As arLimitError
        Dim rpt19 As arPerFull
        Dim rpt20 As arPerDeleted
        Dim rpt21 As arPopDet
        Dim rpt22 As arVFDet
        Dim rpt23 As arDirectDet
        Dim rpt24 As arOrderedDet
        Dim rpt25 As arRandomDet
        Dim rpt26 As arISPop
        Dim rpt27 As arIRPop
        Dim rpt28 As arLevelAnal
        Dim rpt29 As arLevelDet
        Dim rpt30 As arMaxLevel
        Dim rpt31 As arSetBias
        Dim rpt32 As arSetLoading
        Dim rpt33 As arPerAreasUsed
        Dim rpt34 As arDiskSegUse
        Dim rpt35 As arSetLimitError
        Dim rpt36 As arSegLimitError
        Dim rpt37 As arFileSize
        Dim rpt101 As arLimitErrorM
        Dim rpt102 As arPerFullM
        Dim rpt103 As arPerDeletedM
        Dim rpt104 As arSetLimitErrorM
        Dim rpt105 As arVFDetM
        Dim rpt106 As arCompactDetM
        Dim rpt107 As arDBSize
        Dim rpt108 As arPerAreasUsedM
        Dim rpt109 As arMaxLevelM
        Dim rpt110 As arSegLimitErrorM
        Dim rpt111 As arFileSizeM

        ' A single PDF exporter is created per call and used only when PJtoPDF is set. The blank
        ' placeholder path creates its own exporter.
        Dim pdfexport As New GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport
        Dim ReportInfo As String
        ' Cleared so that a note set for an earlier blank report cannot appear on this one.
        ' Branches that need a note set it just before pjProduceEmptyReport and clear it right
        ' after.
        BlankReportAddInfo = ""

        ' Report types 0 to 4 and 6 have cases. Any other type value matches no case, so the call
        ' returns without producing a report or writing a log line.
        Select Case reporttype


            Case 0  'Database report
                ' RptLine is used only if this report ends up as a blank placeholder. It is empty
                ' when SetDefaultSnaps found no statistics snapshot for the database.
                RptLine = StatDbsline

                Select Case reportsubtype
                    Case 0
                        rpt1 = New arAudit
                        rpt1.Run(False)
                        Dim sd1 As GrapeCity.ActiveReports.Document.SectionDocument = rpt1.Document
                        ' A report with no pages counts as empty. Nothing is exported or printed
                        ' for it, so no zero-page PDF file is written.
                        If rpt1.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                ' PDFFilePath ends with a backslash from SetUpPDF, so the file
                                ' name is appended directly. For host HOSTA and database PROD,
                                ' this gives <root>\ReportPdfs\<stamp>\HOSTA\PROD\AuditReport.pdf.
                                pdfexport.Export(rpt1.Document, PDFFilePath & "AuditReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd1, False, False)
                            End If
                        Else
                            ' SiteInfo.EmptyReport decides whether an empty report still yields
                            ' output. When on, a blank page appears under the same title and file
                            ' name; when off, only a log entry is written.
                            If SiteInfo.EmptyReport Then
                                ' The second argument is the file name without ".pdf".
                                ' pjProduceEmptyReport adds the extension, so the blank PDF takes
                                ' exactly the name the real report would have had.
                                pjProduceEmptyReport("Audit Report", "AuditReport")
                            Else
                                LoginDMS("Audit Report - No Data")
                            End If
                        End If
                    Case 1
                        rpt2 = New arGeneral
                        rpt2.Run(False)
                        Dim sd2 As GrapeCity.ActiveReports.Document.SectionDocument = rpt2.Document
                        If rpt2.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt2.Document, PDFFilePath & "GeneralReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd2, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("General Report", "GeneralReport")
                            Else
                                LoginDMS("General Report - No Data")
                            End If
                        End If
                    Case 2
                        rpt3 = New arAllowedcore
                        rpt3.Run()
                        Dim sd3 As GrapeCity.ActiveReports.Document.SectionDocument = rpt3.Document
                        If rpt3.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt3.Document, PDFFilePath & "AllowedcoreReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd3, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Allowedcore Report", "AllowedcoreReport")
                            Else
                                LoginDMS("Allowedcore Report - No Data")
                            End If
                        End If
                    Case 3
                        rpt4 = New arAttributes
                        rpt4.Run()
                        Dim sd4 As GrapeCity.ActiveReports.Document.SectionDocument = rpt4.Document
                        If rpt4.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt4.Document, PDFFilePath & "AttributesReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd4, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Attributes Report", "AttributesReport")
                            Else
                                LoginDMS("Attributes Report - No Data")
                            End If
                        End If
                    Case 4
                        rpt5 = New arDSAvgWait
                        rpt5.Run()
                        Dim sd5 As GrapeCity.ActiveReports.Document.SectionDocument = rpt5.Document
                        If rpt5.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt5.Document, PDFFilePath & "DSAvgWaitReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd5, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Dataset Average Wait Report", "DSAvgWaitReport")
                            Else
                                LoginDMS("Dataset Average Wait Report - No Data")
                            End If
                        End If
                    Case 5
                        rpt6 = New arDSLogIO
                        rpt6.Run()
                        Dim sd6 As GrapeCity.ActiveReports.Document.SectionDocument = rpt6.Document
                        If rpt6.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt6.Document, PDFFilePath & "DSLogicIOReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd6, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Dataset Logical I/O Report", "DSLogicIOReport")
                            Else
                                LoginDMS("Dataset Logical I/O Report - No Data")
                            End If
                        End If
                    Case 6
                        rpt7 = New arDSvsSetFinds
                        rpt7.Run()
                        Dim sd7 As GrapeCity.ActiveReports.Document.SectionDocument = rpt7.Document
                        If rpt7.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt7.Document, PDFFilePath & "DSvsSetFindsReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd7, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Dataset vs Set Finds Report", "DSvsSetFindsReport")
                            Else
                                LoginDMS("Dataset vs Set Finds Report - No Data")
                            End If
                        End If
                    Case 7
                        rpt8 = New arPhyvsLogIO
                        rpt8.Run()
                        Dim sd8 As GrapeCity.ActiveReports.Document.SectionDocument = rpt8.Document
                        If rpt8.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt8.Document, PDFFilePath & "PhyvsLogIOReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd8, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Physical vs Logical I/O Report", "PhyvsLogIOReport")
                            Else
                                LoginDMS("Physical vs Logical I/O Report - No Data")
                            End If
                        End If
                    Case 8
                        rpt9 = New arReblock
                        EndDate = Now
                        ' The reblock report gets a fixed window covering the 30 days up to now.
                        ' These shared dates are not restored after the report runs, so they keep
                        ' this window afterwards.
                        BeginDate = Now.AddDays(-30)              'Set date range to last 30 days as default
                        ReStartDate = BeginDate
                        ReEndDate = EndDate
                        rpt9.Run()
                        Dim sd9 As GrapeCity.ActiveReports.Document.SectionDocument = rpt9.Document
                        If rpt9.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt9.Document, PDFFilePath & "ReblockReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd9, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Reblock Report", "ReblockReport")
                            Else
                                LoginDMS("Reblock Report - No Data")
                            End If
                        End If
                    Case 9
                        rpt10 = New arSetAvgWait
                        rpt10.Run()
                        Dim sd10 As GrapeCity.ActiveReports.Document.SectionDocument = rpt10.Document
                        If rpt10.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt10.Document, PDFFilePath & "SetAvgWaitReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd10, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Set Average Wait Report", "SetAvgWaitReport")
                            Else
                                LoginDMS("Set Average Wait Report - No Data")
                            End If
                        End If
                    Case 10
                        rpt11 = New arSetLogIO
                        rpt11.Run()
                        Dim sd11 As GrapeCity.ActiveReports.Document.SectionDocument = rpt11.Document
                        If rpt11.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt11.Document, PDFFilePath & "SetLogicalIOReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd11, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Set Logical I/O Report", "SetLogicalIOReport")
                            Else
                                LoginDMS("Set Logical I/O Report - No Data")
                            End If
                        End If
                    Case 11
                        rpt12 = New arPhyIO
                        rpt12.Run()
                        Dim sd12 As GrapeCity.ActiveReports.Document.SectionDocument = rpt12.Document
                        If rpt12.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                ' Several reports use file names without a "Report" suffix. The
                                ' blank placeholder for each is always given the same bare name,
                                ' so either outcome lands in the same file.
                                pdfexport.Export(rpt12.Document, PDFFilePath & "PhyIO.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd12, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Physical I/O Report", "PhyIO")
                            Else
                                LoginDMS("Physical I/O Report - No Data")
                            End If
                        End If
                    Case 12
                        rpt13 = New arTask
                        rpt13.Run()
                        Dim sd13 As GrapeCity.ActiveReports.Document.SectionDocument = rpt13.Document
                        If rpt13.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt13.Document, PDFFilePath & "TaskReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd13, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Active Task Report", "TaskReport")
                            Else
                                LoginDMS("Active Task Report - No Data")
                            End If
                        End If
                    Case 13
                        rpt14 = New arWasted
                        rpt14.Run()
                        Dim sd14 As GrapeCity.ActiveReports.Document.SectionDocument = rpt14.Document
                        If rpt14.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt14.Document, PDFFilePath & "WastedSpaceReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd14, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Wasted Space Report", "WastedSpaceReport")
                            Else
                                LoginDMS("Wasted Space Report - No Data")
                            End If
                        End If
                    Case 14
                        rpt15 = New arAuditLockStats
                        rpt15.Run()
                        Dim sd15 As GrapeCity.ActiveReports.Document.SectionDocument = rpt15.Document
                        If rpt15.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt15.Document, PDFFilePath & "AuditLockStats.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd15, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Audit Lock Statistics", "AuditLockStats")
                            Else
                                LoginDMS("Audit Lock Statistics - No Data")
                            End If
                        End If
                    Case 15
                        rpt16 = New arStructLockStats
                        rpt16.Run()
                        Dim sd16 As GrapeCity.ActiveReports.Document.SectionDocument = rpt16.Document
                        If rpt16.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt16.Document, PDFFilePath & "StrLckStats.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd16, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Structure Lock Statistics", "StrLckStats")
                            Else
                                LoginDMS("Structure Lock Statistics - No Data")
                            End If
                        End If
                    Case Else
                        LoginDMS("ERROR - Invalid Report in Print Job")
                End Select

            Case 1  'Population report
                ' Population reports take their blank-report banner from PopDbsline. It is empty
                ' when the database had no population snapshot.
                RptLine = PopDbsline
                Select Case reportsubtype
                    Case 0
                        rpt17 = New arCompactDet
                        rpt17.Run()
                        Dim sd17 As GrapeCity.ActiveReports.Document.SectionDocument = rpt17.Document
                        If rpt17.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt17.Document, PDFFilePath & "CompactDetailReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd17, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Compact Detail Report", "CompactDetailReport")
                            Else
                                LoginDMS("Compact Detail Report - No Data")
                            End If
                        End If

                    Case 1
                        ' GetPopGrow runs before Popgrowth is checked. When that flag is False,
                        ' the limit error report object is never created or run.
                        GetPopGrow()
                        If Popgrowth Then
                            rpt18 = New arLimitError
                            rpt18.Run()
                            Dim sd18 As GrapeCity.ActiveReports.Document.SectionDocument = rpt18.Document
                            If rpt18.Document.Pages.Count > 0 Then
                                If PJtoPDF Then
                                    pdfexport.Export(rpt18.Document, PDFFilePath & "LimitErrorReport.pdf")
                                Else
                                    GrapeCity.ActiveReports.PrintExtension.Print(sd18, False, False)
                                End If
                            Else
                                If SiteInfo.EmptyReport Then
                                    pjProduceEmptyReport("Limit Error Report", "LimitErrorReport")
                                Else
                                    LoginDMS("Limit Error Report - No Data")
                                End If
                            End If
                        Else
                            ' Without growth data, the log entry is written whether or not a blank
                            ' placeholder is made. The placeholder shows the reason through
                            ' BlankReportAddInfo, which is cleared again right after.
                            If SiteInfo.EmptyReport Then
                                BlankReportAddInfo = "Insufficent Information to Calculate Population Growth"
                                pjProduceEmptyReport("LimitError Report", "LimitErrorReport")
                                BlankReportAddInfo = ""
                            End If
                            ReportInfo = "Insufficent Information to Calculate Population Growth, "
                            ReportInfo &= "Limiterror Report Not Produced"
                            LoginDMS(ReportInfo)
                        End If

                    Case 2
                        rpt19 = New arPerFull
                        rpt19.Run()
                        Dim sd19 As GrapeCity.ActiveReports.Document.SectionDocument = rpt19.Document
                        If rpt19.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt19.Document, PDFFilePath & "PercentFullReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd19, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Percent Full Report", "PercentFullReport")
                            Else
                                LoginDMS("Percent Full Report - No Data")
                            End If
                        End If

                    Case 3
                        rpt20 = New arPerDeleted
                        rpt20.Run()
                        Dim sd20 As GrapeCity.ActiveReports.Document.SectionDocument = rpt20.Document
                        If rpt20.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt20.Document, PDFFilePath & "PercentDeleted.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd20, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Percent Deleted Report", "PercentDeleted")
                            Else
                                LoginDMS("Percent Deleted Report - No Data")
                            End If
                        End If

                    Case 4
                        rpt21 = New arPopDet
                        rpt21.Run()
                        Dim sd21 As GrapeCity.ActiveReports.Document.SectionDocument = rpt21.Document
                        If rpt21.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt21.Document, PDFFilePath & "PopDetailReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd21, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Population Detail Report", "PopDetailReport")
                            Else
                                LoginDMS("Population Detail Report - No Data")
                            End If
                        End If

                    Case 5
                        rpt22 = New arVFDet
                        rpt22.Run()
                        Dim sd22 As GrapeCity.ActiveReports.Document.SectionDocument = rpt22.Document
                        If rpt22.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt22.Document, PDFFilePath & "VFDetailReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd22, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Variable Format Detail Report", "VFDetailReport")
                            Else
                                LoginDMS("Variable Format Detail Report - No Data")
                            End If
                        End If
                    Case 6
                        rpt23 = New arDirectDet
                        rpt23.Run()
                        Dim sd23 As GrapeCity.ActiveReports.Document.SectionDocument = rpt23.Document
                        If rpt23.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt23.Document, PDFFilePath & "DirectDetailReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd23, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Direct Detail Report", "DirectDetailReport")
                            Else
                                LoginDMS("Direct Detail Report - No Data")
                            End If
                        End If
                    Case 7
                        rpt24 = New arOrderedDet
                        rpt24.Run()
                        Dim sd24 As GrapeCity.ActiveReports.Document.SectionDocument = rpt24.Document
                        If rpt24.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt24.Document, PDFFilePath & "OrderedDetailReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd24, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Ordered Dataset Detail Report", "OrderedDetailReport")
                            Else
                                LoginDMS("Ordered Dataset Detail Report - No Data")
                            End If
                        End If

                    Case 8
                        rpt25 = New arRandomDet
                        rpt25.Run()
                        Dim sd25 As GrapeCity.ActiveReports.Document.SectionDocument = rpt25.Document
                        If rpt25.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt25.Document, PDFFilePath & "RandomDetailReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd25, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Random Detail Report", "RandomDetailReport")
                            Else
                                LoginDMS("Random Detail Report - No Data")
                            End If
                        End If

                    Case 9
                        rpt26 = New arISPop
                        rpt26.Run()
                        Dim sd26 As GrapeCity.ActiveReports.Document.SectionDocument = rpt26.Document
                        If rpt26.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt26.Document, PDFFilePath & "ISSetPopReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd26, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("I/S Set Population Report", "ISSetPopReport")
                            Else
                                LoginDMS("I/S Set Population Report - No Data")
                            End If
                        End If

                    Case 10
                        rpt27 = New arIRPop
                        rpt27.Run()
                        Dim sd27 As GrapeCity.ActiveReports.Document.SectionDocument = rpt27.Document
                        If rpt27.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt27.Document, PDFFilePath & "IRSetPopReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd27, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("I/R Set Population Report", "IRSetPopReport")
                            Else
                                LoginDMS("I/R Set Population Report - No Data")
                            End If
                        End If

                    Case Else
                        LoginDMS("ERROR - Invalid Report in Print Job")
                End Select

            Case 2  'Level report
                ' Level reports take their blank-report banner from LevelDbsline.
                RptLine = LevelDbsline
                Select Case reportsubtype
                    Case 0
                        ' PopsNbr is -1 when SetDefaultSnaps found no population snapshot for this
                        ' database. In that case, instead of the level analysis report, a blank
                        ' with the reason is produced, or only the log line is written.
                        If PopsNbr <> -1 Then
                            rpt28 = New arLevelAnal
                            rpt28.Run()
                            Dim sd28 As GrapeCity.ActiveReports.Document.SectionDocument = rpt28.Document
                            If rpt28.Document.Pages.Count > 0 Then
                                If PJtoPDF Then
                                    pdfexport.Export(rpt28.Document, PDFFilePath & "LevelAnalReport.pdf")
                                Else
                                    GrapeCity.ActiveReports.PrintExtension.Print(sd28, False, False)
                                End If
                            Else
                                If SiteInfo.EmptyReport Then
                                    pjProduceEmptyReport("Level Analysis Report", "LevelAnalReport")
                                Else
                                    LoginDMS("Level Analysis Report - No Data")
                                End If
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                BlankReportAddInfo = "No Population Records were found for this date"
                                pjProduceEmptyReport("Level Analysis Report", "LevelAnalReport")
                                BlankReportAddInfo = ""
                            End If
                            ReportInfo = "No Population Records were found for this date, "
                            ReportInfo &= "Level Analysis Report Requires a Population Snapshot"
                            LoginDMS(ReportInfo)
                        End If
                    Case 1
                        rpt29 = New arLevelDet
                        rpt29.Run()
                        Dim sd29 As GrapeCity.ActiveReports.Document.SectionDocument = rpt29.Document
                        If rpt29.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt29.Document, PDFFilePath & "LevelDetail.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd29, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Level Detail Report", "LevelDetail")
                            Else
                                LoginDMS("Level Detail Report - No Data")
                            End If
                        End If
                    Case 2
                        'Note:  reporttype = 6 is a multiDB report
                        rpt30 = New arMaxLevel
                        rpt30.Run()
                        Dim sd30 As GrapeCity.ActiveReports.Document.SectionDocument = rpt30.Document
                        If rpt30.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt30.Document, PDFFilePath & "MaxLevel.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd30, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Max Level Report", "MaxLevel")
                            Else
                                LoginDMS("Max Level - No Data")
                            End If
                        End If
                    Case Else
                        LoginDMS("ERROR - Invalid Report in Print Job")
                End Select

            Case 3  'Set and loading report
                ' Set and loading reports take their blank-report banner from LoadDbsline.
                RptLine = LoadDbsline
                Select Case reportsubtype
                    Case 0
                        rpt31 = New arSetBias
                        rpt31.Run()
                        Dim sd31 As GrapeCity.ActiveReports.Document.SectionDocument = rpt31.Document
                        If rpt31.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt31.Document, PDFFilePath & "SetBiasReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd31, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Set Bias Report", "SetBiasReport")
                            Else
                                LoginDMS("Set Bias Report - No Data")
                            End If
                        End If
                    Case 1
                        rpt32 = New arSetLoading
                        rpt32.Run()
                        Dim sd32 As GrapeCity.ActiveReports.Document.SectionDocument = rpt32.Document
                        If rpt32.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt32.Document, PDFFilePath & "SetLoadingReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd32, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Set Loading Report", "SetLoadingReport")
                            Else
                                LoginDMS("Set Loading Report - No Data")
                            End If
                        End If
                    Case Else
                        LoginDMS("ERROR - Invalid Report in Print Job")
                End Select


            Case 4  'Segment report
                ' Segment reports take their blank-report banner from SegDbsline.
                RptLine = SegDbsline
                Select Case reportsubtype
                    Case 0
                        rpt33 = New arPerAreasUsed
                        rpt33.Run()
                        Dim sd33 As GrapeCity.ActiveReports.Document.SectionDocument = rpt33.Document
                        If rpt33.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt33.Document, PDFFilePath & "PerAreasUsedReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd33, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Percent Areas Used Report", "PerAreasUsedReport")
                            Else
                                LoginDMS("Percent Areas Used Report - No Data")
                            End If
                        End If
                    Case 1
                        rpt34 = New arDiskSegUse
                        rpt34.Run()
                        Dim sd34 As GrapeCity.ActiveReports.Document.SectionDocument = rpt34.Document
                        If rpt34.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt34.Document, PDFFilePath & "DiskSegUseReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd34, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Disk Segment Usage Report", "DiskSegUseReport")
                            Else
                                LoginDMS("Disk Segment Usage Report - No Data")
                            End If
                        End If
                    Case 2
                        ' GetAreaGrow runs before Areagrowth is checked. When that flag is False,
                        ' the set limit error report is skipped and the reason is logged, with a
                        ' blank placeholder as well if the site wants empty reports.
                        GetAreaGrow()
                        If Areagrowth Then
                            rpt35 = New arSetLimitError
                            rpt35.Run()
                            Dim sd35 As GrapeCity.ActiveReports.Document.SectionDocument = rpt35.Document
                            If rpt35.Document.Pages.Count > 0 Then
                                If PJtoPDF Then
                                    pdfexport.Export(rpt35.Document, PDFFilePath & "SetLimitErrorReport.pdf")
                                Else
                                    GrapeCity.ActiveReports.PrintExtension.Print(sd35, False, False)
                                End If
                            Else
                                If SiteInfo.EmptyReport Then
                                    pjProduceEmptyReport("Set LimitError Report", "SetLimitErrorReport")
                                Else
                                    LoginDMS("Set LimitError Report - No Data")
                                End If
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                BlankReportAddInfo = "Insufficent Information to Calculate Area Growth"
                                pjProduceEmptyReport("Set LimitError Report", "SetLimitErrorReport")
                                BlankReportAddInfo = ""
                            End If
                            ReportInfo = "Insufficent Information to Calculate Area Growth, "
                            ReportInfo &= "Set LimitError Report not Produced"
                            LoginDMS(ReportInfo)
                        End If
                    Case 3
                        ' The file limit error report is gated the same way, on SegGrowth read
                        ' after GetSegGrow runs.
                        GetSegGrow()
                        If SegGrowth Then
                            rpt36 = New arSegLimitError
                            rpt36.Run()
                            Dim sd36 As GrapeCity.ActiveReports.Document.SectionDocument = rpt36.Document
                            If rpt36.Document.Pages.Count > 0 Then
                                If PJtoPDF Then
                                    pdfexport.Export(rpt36.Document, PDFFilePath & "FileLimitErrorReport.pdf")
                                Else
                                    GrapeCity.ActiveReports.PrintExtension.Print(sd36, False, False)
                                End If
                            Else
                                If SiteInfo.EmptyReport Then
                                    pjProduceEmptyReport("File LimitError Report", "FileLimitErrorReport")
                                Else
                                    LoginDMS("File LimitError Report - No Data")
                                End If
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                BlankReportAddInfo = "Insufficent Information to Calculate File Growth"
                                pjProduceEmptyReport("File LimitError Report", "FileLimitErrorReport")
                                BlankReportAddInfo = ""
                            End If
                            ReportInfo = "Insufficent Information to Calculate File Growth, "
                            ReportInfo &= "File LimitError Report not Produced"
                            LoginDMS(ReportInfo)
                        End If
                    Case 4
                        rpt37 = New arFileSize
                        rpt37.Run()
                        Dim sd37 As GrapeCity.ActiveReports.Document.SectionDocument = rpt37.Document
                        If rpt37.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt37.Document, PDFFilePath & "FileSizeReport.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd37, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("File Size Report", "FileSizeReport")
                            Else
                                LoginDMS("File Size Report - No Data")
                            End If
                        End If
                    Case Else
                        LoginDMS("ERROR - Invalid Report in Print Job")
                End Select

            Case 6 'Multi DB reports
                ' This check comes before any report object is created. On later databases a
                ' type-6 row therefore returns at once, and Produce_Reports leaves it out of the
                ' progress count.
                If PJMultiDBDone Then
                    'Don't produce Multi DB reports for database after first database
                    Exit Sub
                End If
                Select Case reportsubtype
                    Case 0
                        rpt101 = New arLimitErrorM
                        rpt101.Run()
                        Dim sd101 As GrapeCity.ActiveReports.Document.SectionDocument = rpt101.Document
                        If rpt101.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt101.Document, PDFFilePath & "LimitErrorM.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd101, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("LimitError Multi DB Report", "LimitErrorM")
                            Else
                                LoginDMS("LimitError Multi DB Report - No Data")
                            End If
                        End If
                    Case 1
                        rpt102 = New arPerFullM
                        rpt102.Run()
                        Dim sd102 As GrapeCity.ActiveReports.Document.SectionDocument = rpt102.Document
                        If rpt102.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt102.Document, PDFFilePath & "PercentFullMulti.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd102, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Percent Full Multi DB Report", "PercentFullMulti")
                            Else
                                LoginDMS("Percent Full Multi DB Report - No Data")
                            End If
                        End If

                    Case 2
                        rpt103 = New arPerDeletedM
                        rpt103.Run()
                        Dim sd103 As GrapeCity.ActiveReports.Document.SectionDocument = rpt103.Document
                        If rpt103.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt103.Document, PDFFilePath & "PerDeletedMulti.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd103, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Percent Deleted Multi DB Report", "PerDeletedMulti")
                            Else
                                LoginDMS("Percent Deleted Multi DB Report - No Data")
                            End If
                        End If
                    Case 3
                        ' GetMultiSetGrow is called before this report on every run, even when a
                        ' recalc request already called it at the start of the job.
                        GetMultiSetGrow()
                        rpt104 = New arSetLimitErrorM
                        rpt104.Run()
                        Dim sd104 As GrapeCity.ActiveReports.Document.SectionDocument = rpt104.Document
                        If rpt104.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt104.Document, PDFFilePath & "SetLimitErrorMulti.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd104, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Set LimitError Multi DB Report", "SetLimitErrorMulti")
                            Else
                                LoginDMS("Set LimitError Multi DB Report - No Data")
                            End If
                        End If
                    Case 4
                        rpt105 = New arVFDetM
                        rpt105.Run()
                        Dim sd105 As GrapeCity.ActiveReports.Document.SectionDocument = rpt105.Document
                        If rpt105.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt105.Document, PDFFilePath & "VFDetailMulti.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd105, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Varible Format Detail Multi DB Report", "VFDetailMulti")
                            Else
                                LoginDMS("Varible Format Detail Multi DB Report - No Data")
                            End If
                        End If
                    Case 5
                        rpt106 = New arCompactDetM
                        rpt106.Run()
                        Dim sd106 As GrapeCity.ActiveReports.Document.SectionDocument = rpt106.Document
                        If rpt106.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt106.Document, PDFFilePath & "CompactDetMulti.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd106, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Compact Detail Multi DB Report", "CompactDetMulti")
                            Else
                                LoginDMS("Compact Detail Multi DB Report - No Data")
                            End If
                        End If
                    Case 6
                        rpt107 = New arDBSize
                        rpt107.Run()
                        Dim sd107 As GrapeCity.ActiveReports.Document.SectionDocument = rpt107.Document
                        If rpt107.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt107.Document, PDFFilePath & "DBSizeMulti.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd107, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Database Size Report", "DBSizeMulti")
                            Else
                                LoginDMS("Database Size Report - No Data")
                            End If
                        End If
                    Case 7
                        rpt108 = New arPerAreasUsedM
                        rpt108.Run()
                        Dim sd108 As GrapeCity.ActiveReports.Document.SectionDocument = rpt108.Document
                        If rpt108.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt108.Document, PDFFilePath & "PerAreasUsedMulti.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd108, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Percent Areas Used Multi DB Report", "PerAreasUsedMulti")
                            Else
                                LoginDMS("Percent Areas Used Multi DB Report - No Data")
                            End If
                        End If
                    Case 8
                        rpt109 = New arMaxLevelM
                        rpt109.Run()
                        Dim sd109 As GrapeCity.ActiveReports.Document.SectionDocument = rpt109.Document
                        If rpt109.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt109.Document, PDFFilePath & "MaxLevelsMulti.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd109, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("Max Levels Multi DB Report", "MaxLevelsMulti")
                            Else
                                LoginDMS("Max Levels Multi DB Report - No Data")
                            End If
                        End If
                    Case 9
                        ' GetMultiSegGrow runs before this report on every run, as GetMultiSetGrow
                        ' does for subtype 3.
                        GetMultiSegGrow()
                        rpt110 = New arSegLimitErrorM
                        rpt110.Run()
                        Dim sd110 As GrapeCity.ActiveReports.Document.SectionDocument = rpt110.Document
                        If rpt110.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt110.Document, PDFFilePath & "FileLimitErrorMulti.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd110, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("File LimitError Multi DB Report", "FileLimitErrorMulti")
                            Else
                                LoginDMS("File LimitError Multi DB Report - No Data")
                            End If
                        End If
                    Case 10
                        rpt111 = New arFileSizeM
                        rpt111.Run()
                        Dim sd111 As GrapeCity.ActiveReports.Document.SectionDocument = rpt111.Document
                        If rpt111.Document.Pages.Count > 0 Then
                            If PJtoPDF Then
                                pdfexport.Export(rpt111.Document, PDFFilePath & "FileSizeMulti.pdf")
                            Else
                                GrapeCity.ActiveReports.PrintExtension.Print(sd111, False, False)
                            End If
                        Else
                            If SiteInfo.EmptyReport Then
                                pjProduceEmptyReport("File Size Multi DB Report", "FileSizeMulti")
                            Else
                                LoginDMS("File Size Multi DB Report - No Data")
                            End If
                        End If

                    ' An unknown subtype is logged and nothing is produced. Produce_Reports still
                    ' counts the row toward progress.
                    Case Else
                        LoginDMS("ERROR - Invalid Report in Print Job")
                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Produces a blank placeholder titled ReportName for a report that had no data, or whose
    ''' prerequisite data was missing. BlankReportName and BlankRptLine are set before the blank
    ''' report runs. They are module-level values, not arguments, along with any BlankReportAddInfo
    ''' the caller set. Output follows PJtoPDF: a PDF named pdfName under PDFFilePath, or a printed
    ''' page.
    ''' </summary>
    Public Sub pjProduceEmptyReport(ByVal ReportName As String, ByVal pdfName As String)
        Dim rptBlank As New arBlankReport
        Dim pdfexport As New GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport

        BlankReportName = ReportName
        ' RptLine holds the banner of the report type that asked for the blank, set by
        ' Print_Report's matching case before this call.
        BlankRptLine = RptLine
        If PJtoPDF Then    'print job going to pdf
            ' Only the extension is added here. Callers pass the bare name, so "AuditReport"
            ' becomes PDFFilePath & "AuditReport.pdf".
            pdfName &= ".pdf"
            rptBlank.Run(False)
            pdfexport.Export(rptBlank.Document, PDFFilePath & pdfName)
        Else                                        'job not going to pdf
            rptBlank.Run()
            Dim sd1 As GrapeCity.ActiveReports.Document.SectionDocument = rptBlank.Document
            ' For printer jobs, the blank is printed through the document's Printer cast to a
            ' PrintDocument, not through the print extension used for the real reports.
            CType(sd1.Printer, System.Drawing.Printing.PrintDocument).Print()
        End If
    End Sub

    ''' <summary>
    ''' Picks the newest statistics, population, level, loading and segment snapshot numbers for one
    ''' database. A kind with no snapshot is set to -1 and its field loader is not called, so its
    ''' banner line stays empty. Print_Report reads PopsNbr = -1 as "no population snapshot".
    ''' </summary>
    Public Sub SetDefaultSnaps(ByVal HostName As String, ByVal dbName As String)
        ' All five banner lines are cleared first. In a multi-database job, this stops a database
        ' without, say, a segment snapshot from carrying the previous database's segment banner.
        StatDbsline = "" : PopDbsline = "" : LevelDbsline = "" : LoadDbsline = "" : SegDbsline = ""
        Dim scmd As SqlClient.SqlCommand
        Dim sdr As SqlClient.SqlDataReader
        Dim scon As SqlClient.SqlConnection
        scon = New SqlClient.SqlConnection(DBConString)
        ' One connection serves all five lookups. Each reader is closed before the next command
        ' runs on it, because SqlClient allows only one open reader per connection unless multiple
        ' active result sets are enabled.
        scon.Open()

        'Get the newest snapshots for each database on host
        scmd = New SqlClient.SqlCommand("GetNewestDBNbrfromMaster", scon)
        sdr = Nothing
        With scmd
            .CommandType = CommandType.StoredProcedure
            ' The stored database name is sent, not the cleaned folder name. As VarChar parameters
            ' sized 18 and 36, longer host or database values are cut to those sizes when sent.
            .Parameters.Add("@HostName", SqlDbType.VarChar, 18).Value = HostName
            .Parameters.Add("@DBName", SqlDbType.VarChar, 36).Value = dbName
        End With
        Try
            ' A failed query is logged and leaves sdr as Nothing. The check below treats that the
            ' same as no rows, so this snapshot kind is set to -1 and the sub moves on to the next
            ' kind.
            sdr = scmd.ExecuteReader()
        Catch exp As Exception
            LoginDMS("ERROR - Report Module SetDefaltSnaps " & exp.ToString)
        End Try
        If sdr IsNot Nothing AndAlso sdr.HasRows Then
            sdr.Read()
            ' Only column 0 of the first row is read. The reader is closed before GetStatFields
            ' runs, so the connection is free again for the next lookup.
            StatsNbr = sdr.GetValue(0)
            sdr.Close()
            ' GetStatFields is called only when a statistics snapshot was found, so StatDbsline
            ' stays empty otherwise.
            Utilities.GetStatFields()

        Else
            StatsNbr = -1
            If sdr IsNot Nothing Then sdr.Close()
        End If
        scmd = Nothing

        scmd = New SqlClient.SqlCommand("GetNewestDBNbrfromPopmast", scon)
        sdr = Nothing
        With scmd
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add("@HostName", SqlDbType.VarChar, 18).Value = HostName
            .Parameters.Add("@DBName", SqlDbType.VarChar, 36).Value = dbName
        End With
        Try
            sdr = scmd.ExecuteReader()
        Catch exp As Exception
            LoginDMS("ERROR - Report Module SetDefaltSnaps " & exp.ToString)
        End Try
        If sdr IsNot Nothing AndAlso sdr.HasRows Then
            sdr.Read()
            ' This PopsNbr is what Print_Report checks before running the level analysis report,
            ' with -1 meaning no snapshot.
            PopsNbr = sdr.GetValue(0)
            sdr.Close()
            Utilities.GetPopFields()

        Else
            PopsNbr = -1
            If sdr IsNot Nothing Then sdr.Close()
        End If
        scmd = Nothing

        scmd = New SqlClient.SqlCommand("GetNewestDBNbrfromLevmast", scon)
        sdr = Nothing
        With scmd
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add("@HostName", SqlDbType.VarChar, 18).Value = HostName
            .Parameters.Add("@DBName", SqlDbType.VarChar, 36).Value = dbName
        End With
        Try
            sdr = scmd.ExecuteReader()
        Catch exp As Exception
            LoginDMS("ERROR - Report Module SetDefaltSnaps " & exp.ToString)
        End Try
        If sdr IsNot Nothing AndAlso sdr.HasRows Then
            sdr.Read()
            ' LevelsNbr follows the same pattern: the value read from the first row, or -1 below
            ' when the query failed or returned nothing.
            LevelsNbr = sdr.GetValue(0)
            sdr.Close()
            Utilities.GetLevelFields()

        Else
            If sdr IsNot Nothing Then sdr.Close()
            LevelsNbr = -1
        End If
        scmd = Nothing

        scmd = New SqlClient.SqlCommand("GetNewestDBNbrfromLoadmast", scon)
        sdr = Nothing
        With scmd
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add("@HostName", SqlDbType.VarChar, 18).Value = HostName
            .Parameters.Add("@DBName", SqlDbType.VarChar, 36).Value = dbName
        End With
        Try
            sdr = scmd.ExecuteReader()
        Catch exp As Exception
            LoginDMS("ERROR - Report Module SetDefaltSnaps " & exp.ToString)
        End Try
        If sdr IsNot Nothing AndAlso sdr.HasRows Then
            sdr.Read()
            ' LoadsNbr follows the same pattern; GetLoadFields runs only after a loading snapshot
            ' is found.
            LoadsNbr = sdr.GetValue(0)
            sdr.Close()
            Utilities.GetLoadFields()

        Else
            If sdr IsNot Nothing Then sdr.Close()
            LoadsNbr = -1
        End If
        scmd = Nothing

        scmd = New SqlClient.SqlCommand("GetNewestDBNbrfromSegmast", scon)
        sdr = Nothing
        With scmd
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add("@HostName", SqlDbType.VarChar, 18).Value = HostName
            .Parameters.Add("@DBName", SqlDbType.VarChar, 36).Value = dbName
        End With
        Try
            sdr = scmd.ExecuteReader()
        Catch exp As Exception
            LoginDMS("ERROR - Report Module SetDefaltSnaps " & exp.ToString)
        End Try
        If sdr IsNot Nothing AndAlso sdr.HasRows Then
            sdr.Read()
            ' SegsNbr follows the same pattern; GetSegFields runs only after a segment snapshot is
            ' found.
            SegsNbr = sdr.GetValue(0)
            sdr.Close()
            Utilities.GetSegFields()

        Else
            If sdr IsNot Nothing Then sdr.Close()
            SegsNbr = -1
        End If
        scmd = Nothing

        scon.Close()

    End Sub

    ''' <summary>
    ''' Fills the shared dtDatabases with the host/database pairs a print job covers. It picks one
    ''' of three stored procedures according to which of pjHost and pjDatabase is "ALL", compared in
    ''' any letter case. RunPrintJob then loops over the rows, reading column 0 as host and column 1
    ''' as database name.
    ''' </summary>
    Public Sub SetUpDatabaseList()
        Dim tmpString = ""
        Dim tmpselect As String

        ' Both fields ALL calls PJDBs1 with an empty parameter. Database ALL calls PJDBs2 with the
        ' host, and host ALL calls PJDBs3 with the database. For example, host "ALL" with database
        ' "PROD" calls PJDBs3 with "PROD".
        If pjHost.ToUpper = "ALL" And pjDatabase.ToUpper = "ALL" Then
            tmpselect = "PJDBs1"
        ElseIf pjDatabase.ToUpper = "ALL" Then
            tmpString = pjHost
            tmpselect = "PJDBs2"
        ElseIf pjHost.ToUpper = "ALL" Then
            tmpString = pjDatabase
            tmpselect = "PJDBs3"
        Else               'invalid selection
            ' If neither field is ALL, the table is left untouched and marked not open.
            ' RunPrintJob calls this only when at least one field is ALL.
            dtDatabasesOpen = False
            Exit Sub
        End If
        ' Cleared before loading so that rows from an earlier call are not kept alongside the new
        ' list.
        dtDatabases.Clear()
        ' The table is marked open before the query runs, so the flag stays True even if the load
        ' below fails.
        dtDatabasesOpen = True
        Dim scmd As SqlClient.SqlCommand
        Dim sdr As SqlClient.SqlDataReader
        Dim scon As SqlClient.SqlConnection
        scon = New SqlClient.SqlConnection(DBConString)
        scon.Open()

        scmd = New SqlClient.SqlCommand(tmpselect, scon)
        sdr = Nothing
        With scmd
            .CommandType = CommandType.StoredProcedure
            ' All three procedures take the same single parameter, @Param1, which is an empty
            ' string when both fields are ALL.
            .Parameters.Add("@Param1", SqlDbType.VarChar, 100).Value = tmpString
        End With

        Try
            sdr = scmd.ExecuteReader()
            ' Load reads every returned row into dtDatabases in the order the procedure returns
            ' them, and that order becomes the order in which databases are processed.
            dtDatabases.Load(sdr)
        Catch exp As Exception
            ' A failure is logged but not raised. The job continues over whatever rows the table
            ' holds, possibly none, and RunPrintJob then produces nothing for those databases.
            LoginDMS("ERROR - Print Job Find Databases Exception - " & PrintJobName.ToString & " " & exp.ToString)
            LoginDMS("Print Job Terminated")
        End Try

        ' sdr is still Nothing when ExecuteReader itself failed, hence the check before closing
        ' it.
        If sdr IsNot Nothing Then sdr.Close()
        scmd = Nothing
        scon.Close()
    End Sub

    ''' <summary>
    ''' Builds PDFFilePath for one host and database and creates each missing folder level along the
    ''' way. For root "C:\Out", host "HOSTA" and cleaned name "PROD", it leaves PDFFilePath as
    ''' C:\Out\ReportPdfs\&lt;stamp&gt;\HOSTA\PROD\. When MultiDBReps is True, it also creates
    ''' C:\Out\ReportPdfs\&lt;stamp&gt;\MultiReports\.
    ''' </summary>
    Public Sub SetUpPDF(ByVal PDFPath As String, ByVal tmpHost As String, ByVal tmpDatabase2 As String)
        ' PDFFilePath is rebuilt from PDFPath on every call rather than appended to. Successive
        ' databases therefore each get their own folder instead of nesting inside the previous
        ' one.
        PDFFilePath = PDFPath & "\ReportPdfs"
        If My.Computer.FileSystem.DirectoryExists(PDFFilePath) Then
        Else
            My.Computer.FileSystem.CreateDirectory(PDFFilePath)
        End If

        ' PDFFileBase is the job's start stamp set in RunPrintJob, so every database of one job
        ' shares this folder level.
        PDFFilePath = PDFFilePath & "\" & PDFFileBase
        If My.Computer.FileSystem.DirectoryExists(PDFFilePath) Then
        Else
            My.Computer.FileSystem.CreateDirectory(PDFFilePath)
        End If

        ' PDFMultiPath is assigned on every call, but its folder is created only when the job has
        ' multi-database rows.
        PDFMultiPath = PDFFilePath & "\MultiReports\"
        If MultiDBReps Then
            If My.Computer.FileSystem.DirectoryExists(PDFMultiPath) Then
            Else
                My.Computer.FileSystem.CreateDirectory(PDFMultiPath)
            End If
        End If

        ' Host and database each get their own folder level, so the fixed report file names used
        ' in Print_Report never collide between databases of the same job.
        PDFFilePath = PDFFilePath & "\" & tmpHost
        If My.Computer.FileSystem.DirectoryExists(PDFFilePath) Then
        Else
            My.Computer.FileSystem.CreateDirectory(PDFFilePath)
        End If
        PDFFilePath = PDFFilePath & "\" & tmpDatabase2
        If My.Computer.FileSystem.DirectoryExists(PDFFilePath) Then
        Else
            My.Computer.FileSystem.CreateDirectory(PDFFilePath)
        End If
        ' The trailing backslash lets Print_Report and pjProduceEmptyReport append bare file names
        ' such as "AuditReport.pdf".
        PDFFilePath = PDFFilePath & "\"
    End Sub
End Module
