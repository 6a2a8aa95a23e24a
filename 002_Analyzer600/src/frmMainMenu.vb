''' <summary>
''' Serves as the application's hub menu: top-level links either open a child form at once or fill a
''' shared row of up to six choice links with a submenu, recording which submenu is showing in
''' ProcessingChoice so the btnChoiceN handlers know what to open. Before a child form opens, the
''' menu saves its window state and location, hides itself, and shows the new child under the same
''' MDI parent. Each child's close handler, wired through the WithEvents fields, shows the menu
''' again, restores its window state or location, and clears the submenu. Module-level flags such as
''' the Back, Cont and Forward flags and BlocksizeReturn let a closing child reopen an earlier form
''' or keep the menu hidden while a chain of forms continues. Child instances are also stored in
''' module-level form variables read elsewhere, which the close handlers reset to Nothing.
''' </summary>
Public Class frmMainMenu
    ''' <summary>
    ''' Holds the active submenu: 0 for none, 1 for graphs, 2 for print jobs, 3 for snapshots, 4 for
    ''' utilities. The btnChoiceN handlers select on this value, so with 0 no case matches and a
    ''' click does nothing.
    ''' </summary>
    Dim ProcessingChoice As Integer
    ''' <summary>
    ''' Stores the menu's WindowState as an Integer, captured just before the menu hides. The close
    ''' handlers compare it with FormWindowState values to decide how to bring the menu back.
    ''' </summary>
    Friend MyState As Integer
    ''' <summary>
    ''' Only used when MyState is Normal, and each opener overwrites it before hiding. The (5, 5)
    ''' default therefore matters only if a close handler runs before any opener has.
    ''' </summary>
    Friend MyLoc As System.Drawing.Point = New System.Drawing.Point(5, 5)

    ''' <summary>
    ''' WithEvents lets the Handles clauses below follow whichever instance a field currently holds.
    ''' Assigning a new form to a field moves its close handler to that form, which is why each
    ''' opener assigns the field before showing the form.
    ''' </summary>
    Friend WithEvents ConsolidateSnaps As frmConsolidate
    Friend WithEvents CombineSnaps As frmCombSnap
    Friend WithEvents DatabaseForm As frmDatabases
    Friend WithEvents DBStatus As frmDBStatus
    Friend WithEvents DeleteSnapshots As frmDeleteSnapshots
    Friend WithEvents BlocksizeDS As frmBlocksizeDS
    Friend WithEvents BlocksizeSet As frmBlocksizeSet
    Friend WithEvents ShowGraph As frmGraph
    Friend WithEvents LoadSingle As frmLoadSingle
    Friend WithEvents LoadMultiple As frmLoadMultiple
    Friend WithEvents Param01 As frmParameter01
    Friend WithEvents Param02 As frmParameter02
    Friend WithEvents Param03 As frmParameter03
    Friend WithEvents Param04 As frmParameter04
    Friend WithEvents Param05 As frmParameter05
    Friend WithEvents Param06 As frmParameter06
    Friend WithEvents PJMaint As frmPJMaint
    Friend WithEvents PJRun As frmPJRun
    Friend WithEvents PJStatus As frmPJStatus
    Friend WithEvents PrintPreview As frmPrintPreview
    Friend WithEvents SelectDatabase As frmSelectDatabase
    Friend WithEvents SelectDBReport As frmSelectDBReport
    Friend WithEvents SelectMultiple As frmSelectMultiple
    Friend WithEvents SelectSnaps As frmSelectSnaps
    Friend WithEvents SelectStructure As frmSelectStructure
    Friend WithEvents SetOptions As frmOptions
    Friend WithEvents SQLCon As frmSQLConnection
    Friend WithEvents ViewDS As frmViewDS
    Friend WithEvents ViewSet As frmViewSet

    Private Sub frmMainMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first line sets the caption. The menu then starts at InitPoint, not at MyLoc.
        Me.Text = "Analyzer 60.0"
        Me.Location = InitPoint
        ' Other code reaches the menu through MainMenuForm, and ViewLogRpt uses
        ' MainMenuForm.MdiParent. This assignment must therefore happen before any of those paths
        ' run.
        MainMenuForm = Me
        HideChoices()
    End Sub

    Private Sub btnExit_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnExit.LinkClicked
        ' The shared data set is written with its schema included, so reading it back restores the
        ' column types as well as the rows. The settings are saved before Close, so both are
        ' persisted even if closing ends the application.
        MyDataSet.WriteXml(SiteInfoTitle, XmlWriteMode.WriteSchema)
        My.Settings.Save()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets to the plain menu state: no submenu number, the label hidden, and all six choice
    ''' links hidden and disabled. Each top-level submenu handler calls this first so that choices
    ''' left from an earlier submenu do not stay visible. For example, the utilities submenu's sixth
    ''' link disappears when the user switches to graphs.
    ''' </summary>
    Private Sub HideChoices()
        ProcessingChoice = 0
        lblSelectChoices.Visible = False
        btnChoice1.Visible = False
        btnChoice1.Enabled = False
        btnChoice2.Visible = False
        btnChoice2.Enabled = False
        btnChoice3.Visible = False
        btnChoice3.Enabled = False
        btnChoice4.Visible = False
        btnChoice4.Enabled = False
        btnChoice5.Visible = False
        btnChoice5.Enabled = False
        btnChoice6.Visible = False
        btnChoice6.Enabled = False
    End Sub

    ''' <summary>
    ''' Standard opener pattern: create a fresh instance, publish it in the module-level variable,
    ''' share the MDI parent, save the window state and location, hide the menu, then show the
    ''' child. The saved state must be captured before Hide so that the close handler restores what
    ''' the user last saw.
    ''' </summary>
    Private Sub btnDBStatus_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnDBStatus.LinkClicked
        DBStatus = New frmDBStatus
        DBStatusForm = DBStatus
        DBStatus.MdiParent = MdiParent
        MyState = CInt(WindowState)
        MyLoc = Location
        Hide()
        DBStatus.Show()
    End Sub

    ''' <summary>
    ''' Builds a two-entry submenu. For example, Graphs followed by the second choice link reaches
    ''' btnChoice2 with ProcessingChoice 1, which opens the database selection form in
    ''' structure-graph mode.
    ''' </summary>
    Private Sub btnGraphs_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnGraphs.LinkClicked
        HideChoices()
        ProcessingChoice = 1
        lblSelectChoices.Text = "Select a Graph Type"
        lblSelectChoices.Enabled = True
        lblSelectChoices.Visible = True
        btnChoice1.Text = "Database Graphs"
        btnChoice1.Enabled = True
        btnChoice1.Visible = True
        btnChoice2.Text = "Structure Graphs"
        btnChoice2.Enabled = True
        btnChoice2.Visible = True
    End Sub

    ''' <summary>
    ''' Opens the database selection form without setting any mode flag. The view, graph and
    ''' consolidate paths open the same form only after setting ViewStructure, DatabaseGraph,
    ''' StructureGraph or Consolidate.
    ''' </summary>
    Private Sub btnDBReports_Clicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnDBReports.LinkClicked
        SelectDatabase = New frmSelectDatabase
        SelectDatabaseForm = SelectDatabase
        SelectDatabase.MdiParent = MdiParent
        MyState = CInt(WindowState)
        MyLoc = Location
        Hide()
        SelectDatabase.Show()
    End Sub

    Private Sub btnMultDB_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnMultDB.LinkClicked
        SelectMultiple = New frmSelectMultiple
        SelectMultipleForm = SelectMultiple
        SelectMultiple.MdiParent = MdiParent
        MyState = CInt(WindowState)
        MyLoc = Location
        Hide()
        SelectMultiple.Show()
    End Sub

    Private Sub btnView_LinkClicked_1(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnView.LinkClicked
        ' The flag is set before the selection form is created. ViewStructure is cleared again
        ' only by the ViewDS and ViewSet close handlers, when the view flow ends without going
        ' back.
        ViewStructure = True
        SelectDatabase = New frmSelectDatabase
        SelectDatabaseForm = SelectDatabase
        SelectDatabase.MdiParent = MdiParent
        MyState = CInt(WindowState)
        MyLoc = Location
        Hide()
        SelectDatabase.Show()
    End Sub

    Private Sub btnPrint_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnPrint.LinkClicked
        HideChoices()
        ' Number 2 routes the choice links to the print job forms: choice 1 opens maintenance and
        ' choice 2 runs a job.
        ProcessingChoice = 2
        lblSelectChoices.Text = "Select a Print Job Option"
        lblSelectChoices.Enabled = True
        lblSelectChoices.Visible = True
        btnChoice1.Text = "Maintain Print Jobs"
        btnChoice1.Enabled = True
        btnChoice1.Visible = True
        btnChoice2.Text = "Run Print Job"
        btnChoice2.Enabled = True
        btnChoice2.Visible = True
    End Sub

    Private Sub btnSnaps_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnSnaps.LinkClicked
        HideChoices()
        ' This submenu uses five choice links, leaving the sixth hidden by HideChoices.
        ProcessingChoice = 3
        lblSelectChoices.Text = "Select a Snapshot Option"
        lblSelectChoices.Enabled = True
        lblSelectChoices.Visible = True
        btnChoice1.Text = "Load Single Snapshot"
        btnChoice1.Enabled = True
        btnChoice1.Visible = True
        btnChoice2.Text = "Load All Snapshots"
        btnChoice2.Enabled = True
        btnChoice2.Visible = True
        btnChoice3.Text = "Delete Snapshots"
        btnChoice3.Enabled = True
        btnChoice3.Visible = True
        btnChoice4.Text = "Consolidate Snapshots"
        btnChoice4.Enabled = True
        btnChoice4.Visible = True
        btnChoice5.Text = "Combine Snapshots"
        btnChoice5.Enabled = True
        btnChoice5.Visible = True
    End Sub

    Private Sub btnUtil_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnUtil.LinkClicked
        HideChoices()
        ' The utilities submenu is the only one that fills all six choice links.
        ProcessingChoice = 4
        lblSelectChoices.Text = "Select a Utility"
        lblSelectChoices.Enabled = True
        lblSelectChoices.Visible = True
        btnChoice1.Text = "Set Options"
        btnChoice1.Enabled = True
        btnChoice1.Visible = True
        btnChoice2.Text = "View Log"
        btnChoice2.Enabled = True
        btnChoice2.Visible = True
        btnChoice3.Text = "Empty Log File"
        btnChoice3.Enabled = True
        btnChoice3.Visible = True
        btnChoice4.Text = "Build Parameter File"
        btnChoice4.Enabled = True
        btnChoice4.Visible = True
        btnChoice5.Text = "Change SQL Connection"
        btnChoice5.Enabled = True
        btnChoice5.Visible = True
        btnChoice6.Text = "Database List"
        btnChoice6.Enabled = True
        btnChoice6.Visible = True
    End Sub

    Private Sub btnColl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColl.Click
        HideChoices()
        MessageBox.Show("Not Implemented Yet")
    End Sub

    Private Sub btnChoice1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnChoice1.LinkClicked
        ' Dispatches on the submenu recorded by the last top-level click. Every branch here opens
        ' a child form through the standard opener pattern.
        Select Case ProcessingChoice
            Case 1 ' Database Graphs
                ' Graph mode is recorded before the selection form opens. ShowGraph_FormClosed
                ' clears both graph flags once the graph flow finishes without going back.
                DatabaseGraph = True
                SelectDatabase = New frmSelectDatabase
                SelectDatabaseForm = SelectDatabase
                SelectDatabase.MdiParent = MdiParent
                MyState = CInt(WindowState)
                MyLoc = Location
                Hide()
                SelectDatabase.Show()
            Case 2  'Maintain Print Jobs
                PJMaint = New frmPJMaint
                PJMaintForm = PJMaint
                PJMaint.MdiParent = MdiParent
                MyState = CInt(WindowState)
                MyLoc = Location
                Hide()
                PJMaint.Show()
            Case 3  'Load Single Snapshot
                LoadSingle = New frmLoadSingle
                LoadSingleForm = LoadSingle
                LoadSingle.MdiParent = MdiParent
                MyState = CInt(WindowState)
                MyLoc = Location
                Hide()
                LoadSingle.Show()
                ' LoadData runs after the load form is shown, so that form is already visible
                ' while the load proceeds. The menu is already hidden at this point.
                LoadData()
            Case 4  'Set Options
                SetOptions = New frmOptions
                SetOptionsForm = SetOptions
                SetOptions.MdiParent = MdiParent
                MyState = CInt(WindowState)
                MyLoc = Location
                Hide()
                SetOptions.Show()
        End Select
    End Sub

    Private Sub btnChoice2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnChoice2.LinkClicked
        Select Case ProcessingChoice
            Case 1 ' Structure Graphs
                StructureGraph = True
                SelectDatabase = New frmSelectDatabase
                SelectDatabaseForm = SelectDatabase
                SelectDatabase.MdiParent = MdiParent
                MyState = CInt(WindowState)
                MyLoc = Location
                Hide()
                SelectDatabase.Show()
            Case 2  'Run Print Job
                PJRun = New frmPJRun
                PJRunForm = PJRun
                PJRun.MdiParent = MdiParent
                MyState = CInt(WindowState)
                MyLoc = Location
                Hide()
                PJRun.Show()
            Case 3  'Load All Snapshots
                LoadMultiple = New frmLoadMultiple
                LoadMultipleForm = LoadMultiple
                LoadMultiple.MdiParent = MdiParent
                MyState = CInt(WindowState)
                MyLoc = Location
                Hide()
                LoadMultiple.Show()
                ' The multi-file load starts only after the progress form is shown, mirroring the
                ' single-snapshot path.
                MultiFileLoadStart()
            Case 4  'View Log
                ' Report type 5 with subtype 0 identifies the log report to ReportInUse. If that
                ' report is already open, only a message box appears and no second preview is
                ' created. The menu is not hidden on this path.
                ReportType = 5
                ReportSubType = 0
                If ReportInUse(ReportType, ReportSubType) Then
                    MsgBox("Report is already Open" & vbCrLf & "Please Close", MsgBoxStyle.OkOnly, "Report Already Open")
                Else
                    ViewLogRpt()
                End If
        End Select
    End Sub

    Private Sub btnChoice3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnChoice3.LinkClicked
        Select Case ProcessingChoice
            Case 1  '? E Not Implemented
                MessageBox.Show("Not Implemented Yet")
                HideChoices()
                Show()
                Location = InitPoint
            Case 2  '? Not Implemented
                MessageBox.Show("Not Implemented Yet")
                HideChoices()
                Show()
                Location = InitPoint
            Case 3  'Delete Snapshots Form
                DeleteSnapshots = New frmDeleteSnapshots
                DeleteSnapshotsForm = DeleteSnapshots
                DeleteSnapshots.MdiParent = MdiParent
                MyState = CInt(WindowState)
                MyLoc = Location
                Hide()
                DeleteSnapshots.Show()
            Case 4  'Clear LogFile
                ' Clearing the log opens no child form, so the menu resets its submenu and moves
                ' back to InitPoint instead of to MyLoc.
                ClearLogFile()
                HideChoices()
                Show()
                Location = InitPoint
        End Select
    End Sub

    Private Sub btnChoice4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnChoice4.LinkClicked
        Select Case ProcessingChoice
            Case 1  '? E Not Implemented
                MessageBox.Show("Not Implemented Yet")
                HideChoices()
                Show()
                Location = InitPoint
            Case 2  '? Not Implemented
                MessageBox.Show("Not Implemented Yet")
                HideChoices()
                Show()
                Location = InitPoint
            Case 3  'Consolidate Snapshots
                ' Consolidate mode is flagged before the database selection form opens. The flag
                ' is not cleared by any close handler in this class.
                Consolidate = True
                SelectDatabase = New frmSelectDatabase
                SelectDatabaseForm = SelectDatabase
                SelectDatabase.MdiParent = MdiParent
                MyState = CInt(WindowState)
                MyLoc = Location
                Hide()
                SelectDatabase.Show()
            Case 4  'Build Parameter File
                ' Opens the first form of the parameter-file chain. Param01_FormClosed keeps the
                ' menu hidden when Param01FormCont is set, so the chain can continue into later
                ' parameter forms.
                Param01 = New frmParameter01
                Param01Form = Param01
                Param01.MdiParent = MdiParent
                MyState = CInt(WindowState)
                MyLoc = Location
                Hide()
                Param01.Show()
        End Select
    End Sub

    Private Sub btnChoice5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnChoice5.LinkClicked
        Select Case ProcessingChoice
            Case 1  '? E Not Implemented
                MessageBox.Show("Not Implemented Yet")
                HideChoices()
                Show()
                Location = InitPoint
            Case 2  '? Not Implemented
                MessageBox.Show("Not Implemented Yet")
                HideChoices()
                Show()
                Location = InitPoint
            Case 3  'Combine Snapshots
                CombineSnaps = New frmCombSnap
                CombineSnapsForm = CombineSnaps
                CombineSnaps.MdiParent = MdiParent
                MyState = CInt(WindowState)
                MyLoc = Location
                Hide()
                CombineSnaps.Show()
            Case 4
                ' Opens the SQL connection form. Its close handler restores the menu as usual.
                SQLCon = New frmSQLConnection
                SQLConForm = SQLCon
                SQLCon.MdiParent = MdiParent
                MyState = CInt(WindowState)
                MyLoc = Location
                Hide()
                SQLCon.Show()
        End Select
    End Sub

    Private Sub btnChoice6_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnChoice6.LinkClicked
        Select Case ProcessingChoice
            Case 1  '? E Not Implemented
                MessageBox.Show("Not Implemented Yet")
                HideChoices()
                Show()
                Location = InitPoint
            Case 2  '? Not Implemented
                MessageBox.Show("Not Implemented Yet")
                HideChoices()
                Show()
                Location = InitPoint
            Case 3  '? Not Implemented Yet
                MessageBox.Show("Not Implemented Yet")
                HideChoices()
                Show()
                Location = InitPoint
            Case 4  'Database List Program
                ' Unlike the other openers, no module-level variable is assigned here. Its close
                ' handler therefore has nothing to reset.
                DatabaseForm = New frmDatabases
                DatabaseForm.MdiParent = MdiParent
                MyState = CInt(WindowState)
                MyLoc = Location
                Hide()
                DatabaseForm.Show()
        End Select
    End Sub

    ''' <summary>
    ''' Builds the log report, runs it, and attaches its document to a new preview form under the
    ''' main menu's MDI parent. It reads MainMenuForm rather than Me, so it depends on the Load
    ''' handler having set that variable. The menu is not hidden here, so no close handler is needed
    ''' for this preview.
    ''' </summary>
    Public Sub ViewLogRpt()
        Dim DMSLogRpt As arDMSLog
        Dim PrevPreview As frmPrintPreview
        DMSLogRpt = New arDMSLog
        PrevPreview = New frmPrintPreview
        PrevPreview.MdiParent = MainMenuForm.MdiParent
        ' The run comes before the ReportNoData check below, so the check follows this run.
        DMSLogRpt.Run(False)
        PrevPreview.rptViewer.Document = DMSLogRpt.Document
        ' ReportNoData is reset as soon as it is seen, so the next report starts with the flag
        ' clear. An empty log shows a warning only when DisplayReportError is set; otherwise
        ' nothing at all is displayed.
        If ReportNoData Then
            ReportNoData = False
            If DisplayReportError Then
                MessageBox.Show("Log File is Empty", "Empty Log File", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            PrevPreview.Show()
        End If
    End Sub

    ''' <summary>
    ''' Standard restore pattern used by every close handler below: clear the form variable, show
    ''' the menu, then restore the saved state. A Normal state moves the menu back to MyLoc, a
    ''' Minimized state re-minimizes it, and any other value maximizes it. For example, MyState 2
    ''' (Maximized) falls to the Else branch. HideChoices comes last so that the menu returns with
    ''' no submenu open.
    ''' </summary>
    Private Sub LoadMultiple_FormClosed(sender As Object, e As FormClosedEventArgs) Handles LoadMultiple.FormClosed
        LoadMultipleForm = Nothing
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Minimized
        Else
            WindowState = FormWindowState.Maximized
        End If
        HideChoices()
    End Sub

    ''' <summary>
    ''' Graph, view and consolidate mode flags are not cleared here. They are cleared only by the
    ''' downstream close handlers that use them, or not at all.
    ''' </summary>
    Private Sub SelectDatabase_FormClosed(sender As Object, e As FormClosedEventArgs) Handles SelectDatabase.FormClosed
        SelectDatabaseForm = Nothing
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Minimized
        Else
            WindowState = FormWindowState.Maximized
        End If
        HideChoices()
    End Sub

    Private Sub LoadSingle_FormClosed(sender As Object, e As FormClosedEventArgs) Handles LoadSingle.FormClosed
        LoadSingleForm = Nothing
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Minimized
        Else
            WindowState = FormWindowState.Maximized
        End If
        HideChoices()
    End Sub

    Private Sub SelectDBReport_FormClosed(sender As Object, e As FormClosedEventArgs) Handles SelectDBReport.FormClosed
        ' When SelectDBReportBack is set, closing the report selection reshows the database
        ' selection form, which must still be held in SelectDatabaseForm, and the menu stays
        ' hidden. The flag is reset first, so the next close returns to the menu.
        If SelectDBReportBack Then
            SelectDBReportBack = False
            SelectDatabaseForm.Show()
        Else
            SelectDBReportForm = Nothing
            Me.Show()
            If MyState = FormWindowState.Normal Then
                Location = MyLoc
            ElseIf MyState = FormWindowState.Minimized Then
                WindowState = FormWindowState.Minimized
            Else
                WindowState = FormWindowState.Maximized
            End If
            HideChoices()
        End If
    End Sub

    Private Sub SetOptions_FormClosed(sender As Object, e As FormClosedEventArgs) Handles SetOptions.FormClosed
        SetOptionsForm = Nothing
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Minimized
        Else
            WindowState = FormWindowState.Maximized
        End If
        HideChoices()
    End Sub

    Private Sub SelectMultiple_FormClosed(sender As Object, e As FormClosedEventArgs) Handles SelectMultiple.FormClosed
        ' Restores the menu without resetting SelectMultipleForm.
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Minimized
        Else
            WindowState = FormWindowState.Maximized
        End If
        HideChoices()
    End Sub

    Private Sub DeleteSnapshots_FormClosed(sender As Object, e As FormClosedEventArgs) Handles DeleteSnapshots.FormClosed
        ' Blanks the status line before the menu reappears.
        DisplayStatusLine("")
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Minimized
        Else
            WindowState = FormWindowState.Maximized
        End If
        HideChoices()
    End Sub

    Private Sub SelectStructure_FormClosed(sender As Object, e As FormClosedEventArgs) Handles SelectStructure.FormClosed
        ' The back path returns to the database selection form and keeps SelectStructureForm as it
        ' is. Only a normal close resets the variable and returns to the menu.
        If SelectStructBack Then
            SelectStructBack = False
            SelectDatabaseForm.Show()
        Else
            SelectStructureForm = Nothing
            Me.Show()
            If MyState = FormWindowState.Normal Then
                Location = MyLoc
            ElseIf MyState = FormWindowState.Minimized Then
                WindowState = FormWindowState.Minimized
            Else
                WindowState = FormWindowState.Maximized
            End If
            HideChoices()
        End If
    End Sub

    Private Sub DSView_FormClosed(sender As Object, e As FormClosedEventArgs) Handles ViewDS.FormClosed
        ' The back path reshows the structure selection form. Otherwise the whole view flow ends:
        ' ViewStructure is cleared and both selection forms are closed through MainMenuForm's
        ' fields.
        If ViewDSBack Then
            ViewDSBack = False
            SelectStructureForm.Show()
        Else
            ViewStructure = False
            ViewDSForm = Nothing
            ' Closing these forms fires their own FormClosed handlers in this class, which also
            ' show the menu and call HideChoices. Repeating those steps here reaches the same end
            ' state.
            MainMenuForm.SelectStructure.Close()
            MainMenuForm.SelectDatabase.Close()
            Me.Show()
            If MyState = FormWindowState.Normal Then
                Location = MyLoc
            ElseIf MyState = FormWindowState.Minimized Then
                WindowState = FormWindowState.Minimized
            Else
                WindowState = FormWindowState.Maximized
            End If
            HideChoices()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Throw New Exception("An exception has occurred.")
    End Sub

    Private Sub ViewSet_FormClosed(sender As Object, e As FormClosedEventArgs) Handles ViewSet.FormClosed
        ' Same flow as the ViewDS handler: the back flag returns to structure selection, and
        ' otherwise the view mode ends and both selection forms are closed.
        If ViewSetBack Then
            ViewSetBack = False
            SelectStructureForm.Show()
        Else
            ViewStructure = False
            ViewSetForm = Nothing
            MainMenuForm.SelectStructure.Close()
            MainMenuForm.SelectDatabase.Close()
            Me.Show()
            If MyState = FormWindowState.Normal Then
                Location = MyLoc
            ElseIf MyState = FormWindowState.Minimized Then
                WindowState = FormWindowState.Minimized
            Else
                WindowState = FormWindowState.Maximized
            End If
            HideChoices()
        End If
    End Sub

    Private Sub BlocksizeDS_FormClosed(sender As Object, e As FormClosedEventArgs) Handles BlocksizeDS.FormClosed
        ' The variable is reset on every path. A BlocksizeReturn above 0 leaves the menu hidden,
        ' while 0 or a negative value restores it. For example, a BlocksizeReturn of 1 exits
        ' straight after the reset.
        BlocksizeDSForm = Nothing
        If BlocksizeReturn > 0 Then
            Exit Sub
        End If
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Minimized
        Else
            WindowState = FormWindowState.Maximized
        End If
        HideChoices()
    End Sub

    Private Sub BlocksizeSet_FormClosed(sender As Object, e As FormClosedEventArgs) Handles BlocksizeSet.FormClosed
        ' Mirrors BlocksizeDS_FormClosed, including the rule that a positive BlocksizeReturn keeps
        ' the menu hidden.
        BlocksizeSetForm = Nothing
        If BlocksizeReturn > 0 Then
            Exit Sub
        End If
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Minimized
        Else
            WindowState = FormWindowState.Maximized
        End If
        HideChoices()
    End Sub

    Private Sub PJMaint_FormClosed(sender As Object, e As FormClosedEventArgs) Handles PJMaint.FormClosed
        ' Plain restore path for print job maintenance.
        PJMaintForm = Nothing
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Minimized
        Else
            WindowState = FormWindowState.Maximized
        End If
        HideChoices()
    End Sub

    Private Sub PJStatus_FormClosed(sender As Object, e As FormClosedEventArgs) Handles PJStatus.FormClosed
        ' Plain restore path for the print job status form.
        PJStatusForm = Nothing
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Minimized
        Else
            WindowState = FormWindowState.Maximized
        End If
        HideChoices()
    End Sub

    Private Sub PJRun_FormClosed(sender As Object, e As FormClosedEventArgs) Handles PJRun.FormClosed
        ' Plain restore path for the run form.
        PJRunForm = Nothing
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Minimized
        Else
            WindowState = FormWindowState.Maximized
        End If
        HideChoices()
    End Sub

    Private Sub ConsolidateSnaps_FormClosed(sender As Object, e As FormClosedEventArgs) Handles ConsolidateSnaps.FormClosed
        ' There are three outcomes. Back reshows the database selection form. Forward clears the
        ' flag but leaves the menu hidden and keeps ConsolidateSnapsForm. Otherwise the variable
        ' is reset and the menu is restored. Each flag is reset when used, so it affects only one
        ' close.
        If ConsolidateBack Then
            ConsolidateBack = False
            SelectDatabaseForm.Show()
        Else
            If ConsolidateForward Then
                ConsolidateForward = False
            Else
                ConsolidateSnapsForm = Nothing
                Me.Show()
                If MyState = FormWindowState.Normal Then
                    Location = MyLoc
                ElseIf MyState = FormWindowState.Minimized Then
                    WindowState = FormWindowState.Minimized
                Else
                    WindowState = FormWindowState.Maximized
                End If
                HideChoices()
            End If
        End If
    End Sub

    Private Sub SelectSnaps_FormClosed(sender As Object, e As FormClosedEventArgs) Handles SelectSnaps.FormClosed
        ' Plain restore path after snapshot selection.
        SelectSnapsForm = Nothing
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Minimized
        Else
            WindowState = FormWindowState.Maximized
        End If
        HideChoices()
    End Sub

    Private Sub CombineSnaps_FormClosed(sender As Object, e As FormClosedEventArgs) Handles CombineSnaps.FormClosed
        ' Plain restore path after combining snapshots.
        CombineSnapsForm = Nothing
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Minimized
        Else
            WindowState = FormWindowState.Maximized
        End If
        HideChoices()
    End Sub

    Private Sub Param01_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Param01.FormClosed
        ' The variable is reset before the check, so it is Nothing on both paths. When
        ' Param01FormCont is set, the menu stays hidden because the chain continues with another
        ' form.
        Param01Form = Nothing
        If Param01FormCont Then
            Exit Sub
        End If
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Minimized
        Else
            WindowState = FormWindowState.Maximized
        End If
        HideChoices()
    End Sub

    Private Sub Param02_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Param02.FormClosed
        ' Same continue-or-restore rule as Param01, keyed on Param02FormCont.
        Param02Form = Nothing
        If Param02FormCont Then
            Exit Sub
        End If
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Minimized
        Else
            WindowState = FormWindowState.Maximized
        End If
        HideChoices()
    End Sub

    Private Sub Param04_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Param04.FormClosed
        Param04Form = Nothing
        ' Continuing from this form opens a new parameter form 03 through MainMenuForm's
        ' WithEvents field, so that Param03_FormClosed handles its close. The menu stays hidden
        ' and the parameter output file stays open.
        If Param04FormCont Then
            MainMenuForm.Param03 = New frmParameter03
            Param03Form = MainMenuForm.Param03
            Param03Form.MdiParent = MainMenuForm.MdiParent
            Param03Form.Show()
        Else
            ' On the non-continuing path, the output file is closed only if the opened flag is
            ' set. The flag is cleared before Close, so a second close handler will not close the
            ' file again.
            If ParamOutFileOpened Then
                ParamOutFileOpened = False
                ParamOutFile.Close()
            End If
            Me.Show()
            If MyState = FormWindowState.Normal Then
                Location = MyLoc
            ElseIf MyState = FormWindowState.Minimized Then
                WindowState = FormWindowState.Minimized
            Else
                WindowState = FormWindowState.Maximized
            End If
            HideChoices()
        End If
    End Sub

    Private Sub Param03_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Param03.FormClosed
        Param03Form = Nothing
        ' Exiting before the file check keeps ParamOutFile open while the chain continues. Only a
        ' final close releases the file.
        If Param03FormCont Then
            Exit Sub
        End If
        If ParamOutFileOpened Then
            ParamOutFileOpened = False
            ParamOutFile.Close()
        End If
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Minimized
        Else
            WindowState = FormWindowState.Maximized
        End If
        HideChoices()
    End Sub

    Private Sub Param06_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Param06.FormClosed
        Param06Form = Nothing
        ' Same rule as Param03: if Param06FormCont is set, the handler exits early and leaves the
        ' output file open. Otherwise it closes the file and restores the menu.
        If Param06FormCont Then
            Exit Sub
        End If
        If ParamOutFileOpened Then
            ParamOutFileOpened = False
            ParamOutFile.Close()
        End If
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Minimized
        Else
            WindowState = FormWindowState.Maximized
        End If
        HideChoices()
    End Sub

    Private Sub ShowGraph_FormClosed(sender As Object, e As FormClosedEventArgs) Handles ShowGraph.FormClosed
        ' Going back picks the selection form by GraphControl: 2 or 3 returns to structure
        ' selection, and any other value returns to database selection. For example, a
        ' GraphControl of 1 reshows SelectDatabaseForm. The flag is reset after the form is shown.
        If ShowGraphBack Then
            If GraphControl = 2 Or GraphControl = 3 Then
                SelectStructureForm.Show()
            Else
                SelectDatabaseForm.Show()
            End If
            ShowGraphBack = False
        Else
            ShowGraphForm = Nothing
            ' Both graph modes are cleared together, whichever one started the flow.
            StructureGraph = False
            DatabaseGraph = False
            Me.Show()
            If MyState = FormWindowState.Normal Then
                Location = MyLoc
            ElseIf MyState = FormWindowState.Minimized Then
                WindowState = FormWindowState.Minimized
            Else
                WindowState = FormWindowState.Maximized
            End If
            HideChoices()
        End If
    End Sub

    Private Sub SQLCon_FormClosed(sender As Object, e As FormClosedEventArgs) Handles SQLCon.FormClosed
        ' Plain restore path after the SQL connection form.
        SQLConForm = Nothing
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Minimized
        Else
            WindowState = FormWindowState.Maximized
        End If
        HideChoices()
    End Sub

    Private Sub DatabaseForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles DatabaseForm.FormClosed
        ' No form variable is reset here, because the opener assigned none.
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Minimized
        Else
            WindowState = FormWindowState.Maximized
        End If
        HideChoices()
    End Sub

    Private Sub DBStatus_Closed(sender As Object, e As EventArgs) Handles DBStatus.Closed
        ' Handles the Closed event rather than FormClosed, but performs the same restore steps.
        Me.Show()
        If MyState = FormWindowState.Normal Then
            Location = MyLoc
        ElseIf MyState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Minimized
        Else
            WindowState = FormWindowState.Maximized
        End If
        HideChoices()
    End Sub
End Class
