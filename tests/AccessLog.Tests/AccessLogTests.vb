' Tests of AccessLog600 through its own code: loading extract files (LoadProgram), building the
' report query on the report screens, and the Summary and Detailed reports, against one SQL Server
' stand-in running the program's AccessLog.sql. Each test works on a host of its own.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports AccessLog_60._0
Imports Xunit

''' <summary>The stand-in with the program's own database script.</summary>
Public Class AccessLogDatabase
    Inherits SqlStandIn

    Public Sub New()
        MyBase.New("AccessLog", Path.Combine(Path.GetDirectoryName(GetType(AccessLogDatabase).Assembly.Location), "AccessLog.sql"))
    End Sub
End Class

Public Class AccessLogTests
    Implements IClassFixture(Of AccessLogDatabase)

    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "accesslog-" & Guid.NewGuid().ToString("N"))

    ''' <summary>
    ''' The program's log and settings file go to a folder of the test's own; the settings start
    ''' with their defaults, and the connection string names the stand-in.
    ''' </summary>
    Public Sub New(ByVal db As AccessLogDatabase)
        Directory.CreateDirectory(Folder)
        DMSLogFileName = Path.Combine(Folder, "AccessLog600.log")
        AccessLogInfoTitle = Path.Combine(Folder, AccessLogInfoFileVersion)
        AccessLogInfo.Open()
        DBConString = db.ConnectionString
    End Sub

    ''' <summary>
    ''' One log of an extract: its header for the host and mix at hour:00:00 on 03/15/2024, one
    ''' access entry per "mm:ss,program,database,structure" within that hour, and the trailer.
    ''' </summary>
    Private Shared Function Log(ByVal Host As String, ByVal Mix As Integer, ByVal Hour As Integer, ByVal Count As Integer, ByVal ParamArray Entries() As String) As String
        Dim Text As String = "0,0," & Mix & ",55,57,1,0,50," & Host & ",03152024," & Hour.ToString("00") & ":00:00,OPERATOR" & vbCrLf
        For Each Entry As String In Entries
            Dim f() As String = Entry.Split(","c)
            Text &= "1,35,03/15/2024," & Hour.ToString("00") & ":" & f(0) & "," & (Mix + 1) & ",71," & f(1) & "," & f(2) &
                    ",1,3,0,12," & f(3) & ",1001,5,77,0,123456,USER,READ" & vbCrLf
        Next
        Return Text & "9,99," & Count & vbCrLf
    End Function

    ''' <summary>
    ''' Loads the text as one extract file the way the single-file screen does (LoadData after the
    ''' file dialog); returns the texts of the message boxes the load showed, each closed at once.
    ''' </summary>
    Private Function Load(ByVal Text As String) As List(Of String)
        InputFileName = Path.Combine(Folder, Guid.NewGuid().ToString("N") & ".txt")
        File.WriteAllText(InputFileName, Text)
        LoadSingleForm = New frmLoadSingle
        Return Answer(Sub() ProcessInput())
    End Function

    ''' <summary>Runs the action, closing every message box it shows; returns their texts.</summary>
    Private Shared Function Answer(ByVal Action As Action) As List(Of String)
        Dim Shown As New List(Of String)
        Dim Closer As New Timer With {.Interval = 100}
        AddHandler Closer.Tick, Sub()
                                    For Each f As Form In New ArrayList(Application.OpenForms)
                                        If f.GetType().Name = "MessageBoxForm" Then
                                            Shown.Add(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                                            f.Close()
                                        End If
                                    Next
                                End Sub
        Closer.Start()
        Try
            Action()
        Finally
            Closer.Dispose()
        End Try
        Return Shown
    End Function

    Private Shared Function Rows(ByVal Sql As String) As DataTable
        Dim dt As New DataTable
        Using cn As New SqlConnection(DBConString)
            cn.Open()
            dt.Load(New SqlCommand(Sql, cn).ExecuteReader())
        End Using
        Return dt
    End Function

    ''' <summary>A link on a screen clicked: its LinkClicked handler run.</summary>
    Private Shared Sub Click(ByVal Screen As Form, ByVal Handler As String)
        Screen.GetType().GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Nothing, Nothing})
    End Sub

    ''' <summary>
    ''' The report query for one host as the report screens leave it: the first step's select list
    ''' and joins, a WHERE clause from the Qry* slots, and the given ORDER BY.
    ''' </summary>
    Private Shared Sub Query(ByVal Host As String, ByVal OrderBy As String)
        Call New frmQryRpt1().SetCriteria()
        AddQrySlot(0, 0, Host, "")
        BuildQueryWhere()
        QueryStr = "SELECT " & BasicQueryStr & " " & QueryWhereStr & OrderBy
    End Sub

    <Fact>
    Public Sub LoadsEveryLogOfAFileWithItsEntriesAndCount()
        Dim Shown = Load(Log("TWOLOGS", 100, 8, 3, "01:00,PROGA,DBA,EMP", "02:00,PROGB,DBA,EMP", "03:00,PROGA,DBB,ITEM") &
                         Log("TWOLOGS", 101, 9, 2, "05:00,PROGB,DBB,ITEM", "06:00,PROGA,DBA,EMP"))

        Assert.Empty(Shown)
        Assert.Equal("Load Complete", LoadSingleForm.lblStatus.Text)
        ' Each log keeps its own entries, count and first and last entry time.
        Dim Logs As DataTable = Rows("SELECT LogMix, LogCount, LogBeginDateTime, LogEndDateTime, COUNT(EntNbr) AS Entries FROM Logs " &
                                     "JOIN Entries ON EntLogNbr = LogNbr WHERE LogHost = 'TWOLOGS' " &
                                     "GROUP BY LogMix, LogCount, LogBeginDateTime, LogEndDateTime ORDER BY LogMix")
        Assert.Equal({"100 3 08:01 08:03 3", "101 2 09:05 09:06 2"},
                     Logs.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(v) If(TypeOf v Is Date, Format(v, "HH:mm"), CStr(v))))))
        ' Programs and databases are numbered once per host, also when a later log names them again.
        Assert.Equal(2, Rows("SELECT ProgNbr FROM Programs WHERE ProgHost = 'TWOLOGS'").Rows.Count)
        Assert.Equal(2, Rows("SELECT DBNbr FROM Databases WHERE DBHost = 'TWOLOGS'").Rows.Count)
        Assert.Equal(2, File.ReadAllLines(DMSLogFileName).Count(Function(l) l.Contains("Log Snapshot for # ") And l.EndsWith(" TWOLOGS")))
    End Sub

    <Fact>
    Public Sub SkipsAnExtractLoadedBefore()
        Dim Text As String = Log("AGAIN", 200, 10, 1, "01:00,PROGA,DBA,EMP")
        Assert.Empty(Load(Text))

        Assert.Equal({"Log Extract already entered"}, Load(Text))
        Assert.Equal(1, Rows("SELECT LogNbr FROM Logs WHERE LogHost = 'AGAIN'").Rows.Count)
        Assert.Equal(1, Rows("SELECT EntNbr FROM Entries JOIN Logs ON EntLogNbr = LogNbr WHERE LogHost = 'AGAIN'").Rows.Count)
        Assert.Contains("Notice -- Records skipped Extract Log previous entered", File.ReadAllText(DMSLogFileName))
    End Sub

    <Fact>
    Public Sub LogsAndSkipsBadRecordsAndWarnsAtTheEnd()
        Dim Text As String = Log("BADREC", 300, 11, 3, "01:00,PROGA,DBA,EMP", "02:00,PROGA,DBA,EMP")
        Text = Text.Replace("9,99,3", "ABC,1" & vbCrLf & "5,0" & vbCrLf & "1,36" & vbCrLf & "9,99,3")

        Assert.Equal({"Count and Entry number are not equal" & vbCrLf & "Log Count = 3 Entry Count = 2",
                      "Warning or Error occurred during load, Check log"}, Load(Text))
        Dim Logged As String = File.ReadAllText(DMSLogFileName)
        Assert.Contains("RecordType Bad Line # 4 : ABC,1", Logged)
        Assert.Contains("Invalid Record Encountered RecordType = 5", Logged)
        Assert.Contains("Invalid Type 1 Record Encountered RecordSubType = 36", Logged)
        Assert.False(LoadError)
        ' The good entries are stored; the log keeps the trailer's count.
        Assert.Equal(2, Rows("SELECT EntNbr FROM Entries JOIN Logs ON EntLogNbr = LogNbr WHERE LogHost = 'BADREC'").Rows.Count)
        Assert.Equal(3L, Rows("SELECT LogCount FROM Logs WHERE LogHost = 'BADREC'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub BuildsTheQueryFromTheCriteriaOnTheReportScreens()
        Load(Log("QUERY", 400, 12, 5, "01:00,PROGA,DBA,EMP", "02:00,PROGB,DBA,ITEM", "03:00,PROGA,DBB,ITEM", "03:30,PROGB,DBB,ITEM", "04:00,PROGA,DBA,ITEM"))
        Dim Rpt1 As New frmQryRpt1
        Rpt1.Show()
        Rpt1.cboHost.SelectedItem = "QUERY"
        Rpt1.cboProgram.SelectedItem = "PROGA"
        Rpt1.txtFrom.Text = "2024-03-15 12:01:30"
        Rpt1.txtTo.Text = "2024-03-15 12:04:00"
        Assert.Equal("", Rpt1.SetCriteria())
        Dim Rpt2 As New frmQryRpt2
        Rpt2.Show()
        Rpt2.cboField.SelectedIndex = 4
        Rpt2.txtValue1.Text = "many"
        Rpt2.btnAdd.PerformClick()
        Assert.Equal("Mix Number needs a number", Rpt2.lblError.Text)
        Rpt2.cboField.SelectedIndex = 5
        Rpt2.cboCondition.SelectedIndex = 1
        Rpt2.txtValue1.Text = "EMP"
        Rpt2.btnAdd.PerformClick()

        Assert.Equal({"Host Equal To QUERY", "Program Name Equal To PROGA", "Date Time Between 2024-03-15 12:01:30 and 2024-03-15 12:04:00",
                      "Structure Name Not Equal To EMP"}, Rpt2.ListBox1.Items.Cast(Of String)())
        BuildQueryWhere()
        Assert.Equal("WHERE LogHost = @Q0A AND ProgName = @Q1A AND EntDateTime >= @Q2A AND EntDateTime <= @Q2B AND EntStrName <> @Q3A", QueryWhereStr)
        QueryStr = "SELECT " & BasicQueryStr & " " & QueryWhereStr & " ORDER BY EntDateTime"
        Assert.Equal({#3/15/2024 12:03:00 PM#, #3/15/2024 12:04:00 PM#}, QueryTable().Rows.Cast(Of DataRow).Select(Function(r) CDate(r("EntDateTime"))))

        ' Removing the program condition frees its slot and lets the other program's entries in.
        Rpt2.ListBox1.SelectedIndex = 1
        Rpt2.btnRemove.PerformClick()
        Assert.Equal(1, QryCancelIdx)
        BuildQueryWhere()
        QueryStr = "SELECT " & BasicQueryStr & " " & QueryWhereStr & " ORDER BY EntDateTime"
        Assert.Equal({"PROGB", "PROGA", "PROGB", "PROGA"}, QueryTable().Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ProgName"))))
        Rpt2.Close()
        Rpt1.Close()
    End Sub

    <Fact>
    Public Sub ProducesEachReportOnceWhileItsPreviewIsOpen()
        Load(Log("PRODUCE", 500, 13, 2, "01:00,PROGA,DBA,EMP", "02:00,PROGB,DBA,EMP"))
        Dim Container As New Form With {.IsMdiContainer = True}
        MainMenuForm = New frmMainMenu With {.MdiParent = Container}
        Container.Show()
        Query("PRODUCE", "")
        Dim Rpt3 As New frmQryRpt3 With {.MdiParent = Container}
        Rpt3.Show()
        Rpt3.ListBox2.Items.Add("Date Time")
        Rpt3.rb1.Checked = True
        Assert.Empty(Answer(Sub() Click(Rpt3, "btnDoReport_LinkClicked")))
        Assert.Equal("First Sort Item must be Program Name for Report Format Summary", Rpt3.Label3.Text)
        Assert.Empty(Container.MdiChildren.OfType(Of frmPrintPreview))

        Rpt3.rb2.Checked = True
        Assert.Empty(Answer(Sub() Click(Rpt3, "btnDoReport_LinkClicked")))
        Dim Preview As frmPrintPreview = Container.MdiChildren.OfType(Of frmPrintPreview).Single()
        Assert.True(ReportInUse(0, 1))
        Assert.Equal(1, Preview.rptViewer.Document.Pages.Count)
        Assert.Equal({"Report is already Open" & vbCrLf & "Please Close"}, Answer(Sub() Click(Rpt3, "btnDoReport_LinkClicked")))
        Preview.Close()
        Assert.False(ReportInUse(0, 1))

        ' Criteria that match nothing end in a message, with no window left behind.
        AddQrySlot(5, 0, "NOTHING", "")
        BuildQueryWhere()
        Assert.Equal({"No log entries match the report's criteria"}, Answer(Sub() Click(Rpt3, "btnDoReport_LinkClicked")))
        Assert.Empty(Container.MdiChildren.OfType(Of frmPrintPreview))
        Assert.False(ReportInUse(0, 1) Or ReportNoData Or RunReportsError)
        Container.Close()
    End Sub

    <Fact>
    Public Sub SummaryReportCountsTheEntriesOfEachProgram()
        Load(Log("SUMMARY", 600, 14, 4, "01:00,PROGA,DBA,EMP", "02:00,PROGB,DBA,EMP", "03:00,PROGA,DBA,ITEM", "04:00,PROGA,DBB,ITEM"))
        Query("SUMMARY", " ORDER BY LogHost, DBName, ProgName, EntDateTime ")
        ReportSortOrder = "Host, Database, Program Name, Date Time "
        Dim Rpt As New arQueryReport1
        Dim Lines As New List(Of String)
        AddHandler Rpt.GroupHeader2.Format, Sub() Lines.Add(Rpt.txtDBName.Value)
        AddHandler Rpt.GroupFooter3.Format, Sub() Lines.Add(Rpt.txtProgName.Value & " " & Rpt.txtCount.Value & " " &
                                                            Format(Rpt.txtFirst.Value, "HH:mm") & "-" & Format(Rpt.txtLast.Value, "HH:mm"))
        Rpt.Run()

        Assert.Equal({"DBA", "PROGA 2 14:01-14:03", "PROGB 1 14:02-14:02", "DBB", "PROGA 1 14:04-14:04"}, Lines)
        Assert.Equal(ReportSortOrder, Rpt.txtSortOrder.Value)
        Assert.Equal(1, Rpt.Document.Pages.Count)
        ' The page shows each group's heading and ends with the page footer's page number.
        Dim Shown As String = String.Join("|", Rpt.Document.Pages(0).Items.Select(Function(i) i.Text))
        Assert.Contains("|Host:|SUMMARY|Database:|DBA|PROGA|2|", Shown)
        Assert.Contains("|Database:|DBB|PROGA|1|", Shown)
        Assert.EndsWith("|Page|1", Shown)
    End Sub

    <Fact>
    Public Sub DetailedReportListsEachEntryInTheSortOrder()
        Load(Log("DETAIL", 700, 15, 3, "03:00,PROGA,DBA,EMP", "01:00,PROGB,DBB,EMP", "02:00,PROGA,DBA,ITEM"))
        Query("DETAIL", " ORDER BY LogHost, DBName, EntDateTime ")
        ReportSortOrder = "Host, Database, Date Time "
        Dim Rpt As New arQueryReport2
        Dim Lines As New List(Of String)
        AddHandler Rpt.Detail.Format, Sub() Lines.Add(Format(Rpt.txtCol1.Value, "HH:mm") & " " & Rpt.txtCol3.Value & " " & Rpt.txtCol4.Value & " " & Rpt.txtCol6.Value)
        Rpt.Run()

        Assert.Equal({"15:02 DBA PROGA ITEM", "15:03 DBA PROGA EMP", "15:01 DBB PROGB EMP"}, Lines)
        Assert.Equal(ReportSortOrder, Rpt.txtSortOrder.Value)
    End Sub

End Class
