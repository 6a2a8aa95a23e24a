Imports System.IO

''' <summary>
''' The SQL Server stand-in with the program's own Analyzer.sql.
''' </summary>
Public Class AnalyzerDatabase
    Inherits SqlStandIn

    Public Sub New()
        MyBase.New("Analyzer", Path.Combine(Path.GetDirectoryName(GetType(AnalyzerDatabase).Assembly.Location), "Analyzer.sql"))
    End Sub
End Class

''' <summary>
''' Loading snapshot files, choosing a database and a structure, the structure views, the blocksize
''' calculators, the database list and deleting snapshots, driven through the menu as a user does.
''' Each test works on a database of its own on one stand-in.
''' </summary>
Public Class SnapshotTests
    Implements IClassFixture(Of AnalyzerDatabase), IDisposable

    Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath, "ansnap" & Guid.NewGuid.ToString("N"))

    Public Sub New(ByVal db As AnalyzerDatabase)
        Directory.CreateDirectory(Dir)
        FirstStart()
        DBConString = db.ConnectionString
        ' DisplayStatusLine writes the status bar of the main window.
        AnalyzerForm = New dbaAnalyzer
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Dir, True)
    End Sub

    ''' <summary>
    ''' One section of a snapshot file: 0,0, the 1,0 header at 2026-03-0n 08:00 on HOSTA, then Lines.
    ''' </summary>
    Private Shared Function Section(ByVal DB As String, ByVal Day As Integer, ByVal Type As String, ParamArray Lines As String()) As String
        Dim Extra As String = If(Type = "STATS", ",01:30:00,FALSE", "")
        Return "0,0" & vbCrLf & "1,0,2026-03-0" & Day & ",08:00:00,HOSTA," & DB & ",0," & Type & Extra & vbCrLf & String.Join(vbCrLf, Lines) & vbCrLf
    End Function

    ''' <summary>
    ''' Statistics of data set CUSTOMER (1, record 29 words, checksummed) and its set CUST-SET (2, record 7).
    ''' </summary>
    Private Shared Function Stats(ByVal DB As String) As String
        Return Section(DB, 1, "STATS", "2,0,1,0,CUSTOMER,D,5,1,0,29,290,10,1000,4,1,FALSE,FALSE,DBPACK,TRUE,TRUE",
                                       "2,0,2,0,CUST-SET,S,0,1,1,7,30,4,500,2,1,FALSE,FALSE,DBPACK,,FALSE")
    End Function

    Private Function Write(ByVal Name As String, ByVal Text As String) As String
        File.WriteAllText(Path.Combine(Dir, Name), Text)
        Return Name
    End Function

    Private Shared Sub SelectItem(ByVal LV As ListView, ParamArray Texts As String())
        For Each Item As ListViewItem In LV.Items
            Item.Selected = Enumerable.Range(0, Texts.Length).All(Function(i) Item.SubItems(i).Text = Texts(i))
        Next
        Assert.Single(LV.SelectedItems)
    End Sub

    Private Shared Function Lines(ByVal LV As ListView) As String()
        Return LV.Items.Cast(Of ListViewItem).Select(Function(I) String.Join("|", I.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(S) S.Text))).ToArray
    End Function

    ''' <summary>
    ''' Raises a link's click event, for handlers Click does not find by name.
    ''' </summary>
    Private Shared Sub Follow(ByVal Link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Link, {New LinkLabelLinkClickedEventArgs(Link.Links(0))})
    End Sub

    ''' <summary>
    ''' Menu, View Structure, the database and the structure: returns the menu with its view open.
    ''' Meanwhile runs while the structure list is shown.
    ''' </summary>
    Private Shared Function ViewStructure(ByVal DB As String, ByVal StrName As String, Optional ByVal Meanwhile As Action = Nothing) As frmMainMenu
        Dim Menu As frmMainMenu = NewMenu()
        Follow(Menu.btnView)
        SelectItem(Menu.SelectDatabase.lvDatabases, "HOSTA", DB)
        Click(Menu.SelectDatabase, "cmdContinue")
        If Meanwhile IsNot Nothing Then Meanwhile()
        SelectItem(Menu.SelectStructure.lvStructures, If(StrName = "CUSTOMER", "1", "2"), "0", StrName)
        Click(Menu.SelectStructure, "cmdView")
        Return Menu
    End Function

    ''' <summary>
    ''' Load Single: a file of two sections with a bad line is loaded; the bad line is logged with its
    ''' number; loaded again, both sections are skipped with a message each.
    ''' </summary>
    <Fact>
    Public Sub SectionsAreLoadedOnceAndBadLinesLogged()
        Dim Name As String = Write("two.txt", Stats("SINGLEDB") & Section("SINGLEDB", 2, "LEVELS", "2,0,2,0,80,3", "2,0,X,0,80,3"))
        Dim Menu As frmMainMenu = NewMenu()
        Click(Menu, "btnSnaps")
        Dim Seen As List(Of String) = WithDialogs(Sub() Click(Menu, "btnChoice1"), Sub(F) Choose(F, Dir, Name))
        Assert.Equal("Analyzer600: Warning or Error occurred during load, Check log", Seen.Last)
        Assert.Equal("2 Snapshots Loaded, 0 Skipped", Menu.LoadSingle.lblStatus.Text)
        Assert.Contains(File.ReadAllLines(DMSLogFileName), Function(L) L.EndsWith("Bad Line # 8 : 2,0,X,0,80,3 - Conversion from string ""X"" to type 'Integer' is not valid."))
        Assert.Equal(2, ProcTable("ListSnapshots", "@HostName", "HOSTA", "@DBName", "SINGLEDB").Rows.Count)
        Click(Menu.LoadSingle, "cmdMainMenu")
        Assert.True(Menu.Visible)

        Click(Menu, "btnSnaps")
        Seen = WithDialogs(Sub() Click(Menu, "btnChoice1"), Sub(F) Choose(F, Dir, Name))
        Assert.Equal({"Snapshot Already Loaded: STATS Snapshot of SINGLEDB on HOSTA at 2026-03-01 08:00:00 is already loaded and is skipped",
                      "Snapshot Already Loaded: LEVELS Snapshot of SINGLEDB on HOSTA at 2026-03-02 08:00:00 is already loaded and is skipped"},
                     Seen.Skip(1).ToArray)
        Assert.Equal("0 Snapshots Loaded, 2 Skipped", Menu.LoadSingle.lblStatus.Text)
        Menu.Close()
    End Sub

    ''' <summary>
    ''' Load All of the five types, then View Structure: the database sets the newest snapshot numbers,
    ''' the set view shows its level, loading and segment values, Blocksize Calc starts with its record
    ''' size, and the data set view shows its population.
    ''' </summary>
    <Fact>
    Public Sub LoadedSnapshotsAreSelectedAndViewed()
        Dim Names As String() = {Write("s.txt", Stats("VIEWDB")),
                                 Write("p.txt", Section("VIEWDB", 2, "POP", "2,0,1,0,CUSTOMER", "2,1,100000,61234,12,300,5000,3", "2,2,25,20,29", "3,0,20,4000,1000", "3,1,29,62000,60234")),
                                 Write("l.txt", Section("VIEWDB", 2, "LEVELS", "2,0,2,0,80,3")),
                                 Write("o.txt", Section("VIEWDB", 2, "LOADING", "2,0,2,0,80,75,60,45,25,10")),
                                 Write("g.txt", Section("VIEWDB", 2, "SEGS", "2,0,1,0,9000,8000,7500,8,1", "2,0,2,0,1500,1200,1100,3,1"))}
        Dim Menu As frmMainMenu = NewMenu()
        Click(Menu, "btnSnaps")
        WithDialogs(Sub() Click(Menu, "btnChoice2"), Sub(F) Choose(F, Dir, Names))
        Assert.All(Menu.LoadMultiple.lstFiles.Items.Cast(Of String), Sub(L) Assert.EndsWith(" - 1 Snapshots Loaded, 0 Skipped", L))
        Click(Menu.LoadMultiple, "cmdMainMenu")
        Menu.Close()

        Menu = ViewStructure("VIEWDB", "CUST-SET")
        Assert.Equal(CLng(ProcTable("GetNewestDBNbrfromLoadmast", "@HostName", "HOSTA", "@DBName", "VIEWDB").Rows(0)(0)), LoadsNbr)
        Assert.True(StatsNbr > 0 And PopsNbr > 0 And LevelsNbr > 0 And SegsNbr > 0)
        Dim V As frmViewSet = Menu.ViewSet
        Assert.Equal({" CUST-SET VIEWDB on HOSTA", "CUSTOMER", "7", "4", "3", "75", "45", "1,200", ""},
                     {V.txtHeading.Text, V.txtDataset.Text, V.txtRecordsize.Text, V.txtBlockFactor.Text, V.txtLevels.Text, V.txtLoading.Text, V.txtCoarse.Text, V.txtAllocated.Text, V.txtWarnMsg.Text})
        Click(V, "cmdCalc")
        Assert.Equal("7", Menu.BlocksizeSet.txtRecSize.Text)
        Assert.Equal("1|9|21", Lines(Menu.BlocksizeSet.lvFactors)(0))
        Assert.Equal("Best Blocking Factor 4: Blocksize 30 Words, 0 Words Wasted", Menu.BlocksizeSet.lblBest.Text)
        Follow(Menu.BlocksizeSet.cmdClose)
        Assert.False(Menu.Visible)

        Click(V, "cmdSelectStrut")
        SelectItem(Menu.SelectStructure.lvStructures, "1", "0", "CUSTOMER", "Data Set")
        Click(Menu.SelectStructure, "cmdView")
        Dim DS As String() = Lines(Menu.ViewDS.lvView)
        Assert.Contains("Subtype|Compact", DS)
        Assert.Contains("   Current Population|61,234", DS)
        Assert.Contains("   Allocated Segments|8,000", DS)
        Assert.Equal("", Menu.ViewDS.txtWarnMsg.Text)
        Click(Menu.ViewDS, "cmdMainMenu")
        Assert.True(Menu.Visible)
        Assert.Null(SelectDatabaseForm)
        Menu.Close()
    End Sub

    ''' <summary>
    ''' Database List shows the database; deleting its loading snapshot removes it from the delete list
    ''' and the set view then says its loading data, and its missing segment row, do not exist. With
    ''' its statistics deleted elsewhere while the structures are listed, both views say so.
    ''' </summary>
    <Fact>
    Public Sub DeletedSnapshotIsGoneFromListsAndViews()
        LoadFile(Path.Combine(Dir, Write("d.txt", Stats("DELDB") & Section("DELDB", 2, "LOADING", "2,0,2,0,80,75,60,45,25,10") &
                                                  Section("DELDB", 3, "SEGS", "2,0,1,0,9000,8000,7500,8,1"))), New ProgressBar)
        Dim Menu As frmMainMenu = NewMenu()
        Click(Menu, "btnUtil")
        Click(Menu, "btnChoice6")
        Assert.Contains("HOSTA|DELDB|3|2026-03-03 08:00", Lines(Menu.DatabaseForm.lvDatabases))
        Click(Menu.DatabaseForm, "cmdMainMenu")

        Click(Menu, "btnSnaps")
        Click(Menu, "btnChoice3")
        Dim D As frmDeleteSnapshots = Menu.DeleteSnapshots
        SelectItem(D.lvDatabases, "HOSTA", "DELDB")
        Assert.Equal(3, D.lvSnaps.Items.Count)
        D.lvSnaps.Items(1).Checked = True
        Click(D, "cmdDelete")
        Assert.Equal("1 Snapshots Deleted", AnalyzerForm.StatusBarPanel1.Text)
        Assert.Equal({"STATS", "SEGS"}, Lines(D.lvSnaps).Select(Function(L) L.Split("|"c)(0)).ToArray)
        Click(D, "cmdMainMenu")
        Assert.Equal("", AnalyzerForm.StatusBarPanel1.Text)
        Menu.Close()

        Menu = ViewStructure("DELDB", "CUST-SET")
        Assert.Equal(-1, LoadsNbr)
        Assert.Equal({"N/A", "N/A", "Level Data Does Not Exist for this Structure" & vbCrLf & "Loading Data Does Not Exist for this Structure" & vbCrLf & "Segment Data Does Not Exist for this Structure"},
                     {Menu.ViewSet.txtLoading.Text, Menu.ViewSet.txtInUseSegs.Text, Menu.ViewSet.txtWarnMsg.Text})
        Menu.Close()

        Menu = ViewStructure("DELDB", "CUST-SET", Sub() ProcTable("DeleteSnapshot", "@SnapType", "STATS", "@DBNbr", StatsNbr))
        Assert.Equal("Statistics Data Does Not Exist for this Structure", Menu.ViewSet.txtWarnMsg.Text)
        Click(Menu.ViewSet, "cmdCalc")
        Click(Menu.ViewSet, "cmdSelectStrut")
        SelectItem(Menu.SelectStructure.lvStructures, "1", "0", "CUSTOMER")
        Click(Menu.SelectStructure, "cmdView")
        Assert.Equal("Statistics Data Does Not Exist for this Structure", Menu.ViewDS.txtWarnMsg.Text)
        Menu.Close()
    End Sub

    ''' <summary>
    ''' The data set calculator from the Tools menu: record 7 words with a checksum first wastes
    ''' nothing at 17 records (120 words); a record size that is not a number is refused.
    ''' </summary>
    <Fact>
    Public Sub DataSetCalculatorFindsTheLeastWaste()
        Dim Menu As frmMainMenu = NewMenu()
        Click(AnalyzerForm, "mnuDatasetCalc")
        Dim C As frmBlocksizeDS = Menu.BlocksizeDS
        C.txtRecSize.Text = "seven"
        Assert.Equal({": Enter the record size in words"}, WithDialogs(Sub() Click(C, "cmdCalc")))
        C.txtRecSize.Text = "7"
        C.chkChecksum.Checked = True
        Click(C, "cmdCalc")
        Assert.Equal({"1|8|22", "17|120|0", "90|631|29"}, {Lines(C.lvFactors)(0), Lines(C.lvFactors)(16), Lines(C.lvFactors)(89)})
        Assert.Equal("Best Blocking Factor 17: Blocksize 120 Words, 0 Words Wasted", C.lblBest.Text)
        Click(C, "cmdClose")
        Assert.True(Menu.Visible)
        Menu.Close()
    End Sub

End Class
