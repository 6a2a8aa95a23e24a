' Runs the monitor against a McpHost process that each test starts under mono on its own loopback
' port. The monitor is then driven through OpenDatabase, the status and structure windows, the
' Excel export, alert checks and a small in-process SMTP listener. The constructor picks a free
' port, starts the host, waits for its first output line, loads a new data file and points
' Options.RemotePort at that port before creating MonitorForm. Open sets the Selected globals the
' way the directory leaves them and then calls OpenDatabase. Dispose closes the database, kills
' the host if it is still running and closes every open form.
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' The monitor against the host stand-in (stubs/McpHost), started here on a free port.
''' </summary>
Public Class HostTests
    Implements IDisposable

    ''' <summary>
    ''' The host process for this test instance. Dispose kills it unless a test has already done so.
    ''' </summary>
    Private Host As Process
    Private Port As Integer

    ''' <summary>
    ''' Binding a listener to port 0 lets the system choose a free port. The port number is read and
    ''' the listener released before the host is started on it.
    ''' </summary>
    Public Sub New()
        Dim Probe As New TcpListener(IPAddress.Loopback, 0)
        Probe.Start()
        Port = CType(Probe.LocalEndpoint, IPEndPoint).Port
        Probe.Stop()
        Dim Exe As String = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(HostTests).Assembly.Location),
                                                "../../../../../stubs/McpHost/bin/Debug/net48/McpHost.exe"))
        Host = Process.Start(New ProcessStartInfo("mono", """" & Exe & """ " & Port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' ReadLine blocks until the host prints its first line, so no test connects before it
        ' reports that it is listening.
        Assert.StartsWith("McpHost listening", Host.StandardOutput.ReadLine())
        NewDataFile()
        Options.RemotePort = Port.ToString
        ' MonitorForm is created only after the data file is loaded and RemotePort is set.
        MonitorForm = New dbaMonitor
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseDatabase()
        ' LostHostEndsTheConnection kills the host itself, so only a host that is still running is
        ' killed here.
        If Not Host.HasExited Then Host.Kill()
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            F.Close()
        Next
        MonitorForm.Dispose()
    End Sub

    ''' <summary>
    ''' Opens a database as frmDBDirectory leaves the selection; returns the titles of any message.
    ''' </summary>
    Private Function Open(ByVal DBName As String, ByVal Family As String) As List(Of String)
        ' Name is DBName without its first character, so "*PAYROLL" gives "PAYROLL".
        SelectedHost = "HOSTA"
        SelectedIPAddr = "127.0.0.1"
        SelectedUsercode = "*"
        SelectedName = DBName.Substring(1)
        SelectedDBName = DBName
        SelectedFamily = Family
        Return WithDialogs(Sub() OpenDatabase())
    End Function

    <Fact>
    Public Sub OpenFillsStructuresAndStatusShowsDeltas()
        ' A good open raises no message box and fills five structures. Structure "1" is EMPLOYEE,
        ' with type 2 and block size 1800.
        Assert.Empty(Open("*PAYROLL", "DBPACK"))
        Assert.Equal(5, DBStructures.Count)
        Assert.Equal("EMPLOYEE", DBStructures("1").StructName)
        Assert.Equal(2, DBStructures("1").StructType)
        Assert.Equal(1800, DBStructures("1").StructBlockSize)
        Assert.Equal(Date.Today, DB_OpenDateTime.Date)

        Dim Status As New frmDBStatus
        Status.Show()
        Assert.Equal("50,000,000", Status.lblAllowedCore.Text)
        ' Waits more than two seconds before refreshing. The refresh must then show an elapsed
        ' time of at least 2 s and a transaction delta of at least 6.
        Threading.Thread.Sleep(2100)
        Click(Status, "cmdRefresh")
        Assert.True(Integer.Parse(Status.lblTransDel.Text) >= 6)
        Assert.True(DB_Elapse.TotalSeconds >= 2)
        Status.Close()
    End Sub

    ''' <summary>
    ''' ORDERS has a structure of three sections, so the windows grow past their pre-sized rows.
    ''' </summary>
    <Fact>
    Public Sub StructureWindowsRefreshKeepTheSortAndSaveToExcel()
        Assert.Empty(Open("(SALES)ORDERS", "SALESPACK"))
        Dim LogForm As New frmStructLog, PhyForm As New frmStructPhy, UseForm As New frmStructUse
        LogForm.Show()
        PhyForm.Show()
        UseForm.Show()
        ' Waits over a second so that RefreshWindows has a later sample than the one taken at
        ' open.
        Threading.Thread.Sleep(1100)
        RefreshWindows()
        ' Seven rows, the heading plus six. ORDER-LINE in row 5 shows 3 in column 2.
        Assert.Equal(7, LogForm.fg.Rows.Count)
        Assert.Equal("ORDER-LINE", LogForm.fg(5, 0))
        Assert.Equal("3", LogForm.fg(5, 2))
        Assert.Equal(3.0, CDbl(PhyForm.fg(1, 6)), 6)
        Assert.Equal(3600, UseForm.fg(5, 10))

        ' Sorts column 4 in descending order and records the top value. After the next refresh the
        ' column must still be descending and the top value larger, so the refresh keeps the
        ' user's sort.
        LogForm.fg.Sort(C1.Win.C1FlexGrid.SortFlags.Descending, 4)
        Dim Before As Integer = LogForm.fg(1, 4)
        Threading.Thread.Sleep(1100)
        RefreshWindows()
        For Row As Integer = 2 To 6
            Assert.True(LogForm.fg(Row - 1, 4) >= LogForm.fg(Row, 4))
        Next
        Assert.True(LogForm.fg(1, 4) > Before)

        For Each Window As Form In New Form() {LogForm, PhyForm, UseForm}
            ' The export folder is ADM, found beside the executable by cutting ExecutablePath at
            ' its last backslash.
            Dim Dir As String = Application.ExecutablePath.Substring(0, Application.ExecutablePath.LastIndexOf("\") + 1) & "\ADM"
            ' Only files written from one second before the click count. Single fails if the
            ' export wrote no file or more than one.
            Dim Started As Date = Date.Now.AddSeconds(-1)
            Click(Window, "miExcel_Click")
            Dim Saved As IO.FileInfo = New IO.DirectoryInfo(Dir).GetFiles("Struct*.xls").Where(Function(f) f.LastWriteTime >= Started).Single
            Using Stream As IO.Stream = Saved.OpenRead()
                Dim Sheet = New NPOI.HSSF.UserModel.HSSFWorkbook(Stream).GetSheetAt(0)
                Assert.Equal("Structure", Sheet.GetRow(0).GetCell(0).StringCellValue)
                Assert.Equal(6, Sheet.LastRowNum)
            End Using
            Saved.Delete()
            ' Export file names carry a timestamp to the second, so a one-second pause keeps the
            ' next window's file apart from this one.
            Threading.Thread.Sleep(1000)
        Next
        Assert.True(MonitorForm.Timer1.Enabled)

        ' A save that fails (here the file names of the next seconds are taken by folders) is
        ' shown, and the refresh goes on.
        Dim Taken As String() = Enumerable.Range(0, 3).Select(Function(S) Application.ExecutablePath.Substring(0, Application.ExecutablePath.LastIndexOf("\") + 1) &
                                                               "\ADM\StructPhy " & Format(Date.Now.AddSeconds(S), "yyyyMMddHHmmss") & ".xls").ToArray
        Array.ForEach(Taken, Sub(Name) IO.Directory.CreateDirectory(Name))
        Assert.Equal(New String() {"Monitor Error"}, WithDialogs(Sub() Click(PhyForm, "miExcel_Click")).ToArray)
        Array.ForEach(Taken, Sub(Name) IO.Directory.Delete(Name))
        Assert.True(MonitorForm.Timer1.Enabled)
        ' After the failed save the timer still runs and no change is left pending.
        Assert.False(admChangePending)
    End Sub

    <Fact>
    Public Sub UnknownDatabaseIsRefused()
        ' An unknown database brings one "Open Database" message and no connection, and the log
        ' file records the reason.
        Assert.Equal(New String() {"Open Database"}, Open("*NOPE", "DBPACK").ToArray)
        Assert.False(Connected)
        Assert.Contains("is not known to this host", IO.File.ReadAllText(LogTitle))
    End Sub

    <Fact>
    Public Sub LostHostEndsTheConnection()
        Open("*PAYROLL", "DBPACK")
        Dim LogForm As New frmStructLog
        LogForm.Show()
        ' Killing the host and waiting for it to exit ensures the next refresh meets a closed
        ' connection.
        Host.Kill()
        Host.WaitForExit()
        Assert.Equal(New String() {"Monitor Error"}, WithDialogs(AddressOf RefreshWindows).ToArray)
        Assert.False(Connected)
        Assert.Contains("closed after a fatal error", IO.File.ReadAllText(LogTitle))
    End Sub

    ''' <summary>
    ''' A Total rule warns at once and then not again within the warning interval; a Delta rule
    ''' learns its start at the first check; a rule that does not hold stays quiet.
    ''' </summary>
    <Fact>
    Public Sub AlertsWarnByPopUpAndMailOncePerInterval()
        Dim Mails As New List(Of String)
        ' Listens on loopback port 25, the standard SMTP port, because the alert mail goes to
        ' server 127.0.0.1. The serving thread is a background thread, so it cannot keep the
        ' process alive.
        Dim Smtp As New TcpListener(IPAddress.Loopback, 25)
        Smtp.Start()
        Dim Sink As New Threading.Thread(Sub() ServeSmtp(Smtp, Mails)) With {.IsBackground = True}
        Sink.Start()
        Try
            Open("*PAYROLL", "DBPACK")
            Options.AlertEmail = True
            Options.AlertEmailAddr = "dba@example.test"
            Options.AlertSMTPServer = "127.0.0.1"
            Options.AlertPopUp = True
            ' Each array holds AlertID, level, structure, element, condition, value and calc type.
            ' Prefixed with the selection and followed by Active True, it makes one full Alerts
            ' row. Rule 3 asks for a wait above 100.
            For Each Rule As Object() In {New Object() {1, "Database", "", "Transactions", ">", 0, "Total"},
                                          New Object() {2, "Structure", "EMPLOYEE", "Finds", ">", 0, "Delta"},
                                          New Object() {3, "Structure", "EMPLOYEE", "Read Avg Wait", ">", 100, "Total"}}
                MyDataSet.Tables("Alerts").Rows.Add(New Object() {"HOSTA", "*", "PAYROLL", "DBPACK"}.Concat(Rule).Concat({True}).ToArray)
            Next
            alActive = True
            ' A zero interval lets every CheckAlerts call check the rules. A one-hour warning
            ' interval keeps a rule that has warned quiet for the rest of the test.
            alTimeInterval = TimeSpan.Zero
            alTimeWarnInterval = New TimeSpan(1, 0, 0)
            Build_Alerts()
            Threading.Thread.Sleep(1100)

            ' The first check warns only for the Total rule. The second warns for the Delta rule,
            ' now that it has its starting value. The third is silent, giving two mails in that
            ' order.
            Assert.Equal(New String() {"Monitor Alert"}, WithDialogs(AddressOf CheckAlerts).ToArray)
            Threading.Thread.Sleep(1100)
            Assert.Equal(New String() {"Monitor Alert"}, WithDialogs(AddressOf CheckAlerts).ToArray)
            Assert.Empty(WithDialogs(AddressOf CheckAlerts))
            SyncLock Mails
                Assert.Equal(2, Mails.Count)
                Assert.Contains("RCPT TO:<dba@example.test>", Mails(0))
                Assert.Contains("Transactions (Total) is", Mails(0))
                Assert.Contains("Finds of EMPLOYEE (Delta) is", Mails(1))
            End SyncLock
        Finally
            ' Stopping the listener makes AcceptTcpClient throw a SocketException, which ends the
            ' serving thread.
            Smtp.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' A minimal SMTP server: keeps each session's commands and message text.
    ''' </summary>
    Private Shared Sub ServeSmtp(ByVal Smtp As TcpListener, ByVal Mails As List(Of String))
        ' Serves one session at a time until the listener is stopped.
        Try
            Do
                Using Client As TcpClient = Smtp.AcceptTcpClient(), Reader As New IO.StreamReader(Client.GetStream), Writer As New IO.StreamWriter(Client.GetStream)
                    Dim Text As New Text.StringBuilder
                    Dim Line As String = ""
                    Writer.AutoFlush = True
                    ' Sends the 220 greeting first, since an SMTP client waits for it before
                    ' sending any command.
                    Writer.Write("220 test" & vbCrLf)
                    ' Records each command line. DATA is answered 354, and every line up to the
                    ' lone "." is recorded as the message. QUIT gets 221 and ends the session; any
                    ' other command or finished message gets 250.
                    Do While Line IsNot Nothing AndAlso Not Line.StartsWith("QUIT")
                        Line = Reader.ReadLine()
                        Text.AppendLine(Line)
                        If Line = "DATA" Then
                            Writer.Write("354 go on" & vbCrLf)
                            Do
                                Line = Reader.ReadLine()
                                Text.AppendLine(Line)
                            Loop Until Line = "." Or Line Is Nothing
                        End If
                        Writer.Write(If(Line IsNot Nothing AndAlso Line.StartsWith("QUIT"), "221 bye", "250 ok") & vbCrLf)
                    Loop
                    SyncLock Mails
                        ' Each session's transcript is one entry. The lock is needed because the
                        ' test thread reads the list while this thread adds to it.
                        Mails.Add(Text.ToString)
                    End SyncLock
                End Using
            Loop
        Catch ex As SocketException
            ' Stopped.
        End Try
    End Sub

End Class
