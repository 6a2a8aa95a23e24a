''' <summary>
''' The conversation with the monitor agent on the MCP host, over TCP to the directory entry's Host
''' IP (else its host name) on Options.RemotePort. Both sides send text lines of comma-separated
''' tokens, always led by 0 MsgID, 1 RecType, 2 MsgType, 3 DBId. The client numbers its requests and
''' the host echoes the number; every reply ends with an EN record, or is one ER record instead.
'''
'''   request     MsgID,RQ,OPEN,0,DBName,Family        DBName as SelectedDBName, e.g. *PAYROLL
'''               MsgID,RQ,DYN|LOG|PHY|USE|CLOSE,DBId
'''   OPEN        MsgID,ST,OPEN,DBId,Struct#,Name,Type,BlockSize,BlockFactor   one per structure
'''   DYN         MsgID,DY,DYN,DBId,OpenDateTime,StatsStart (both yyyyMMddHHmmss),Inquiry,Update,
'''               AllowedCore,MaxCore,CurrentCore,MaxBuffers,OverlayGoal,OverlayRate,AllowedResident,
'''               ResidentCurrent,ForcedOverlays,NormalOverlays,AFN,ABSN,AuditWrites,AuditWaitTime,
'''               TransactionCount,SyncPoints,ControlPoints,AuditBlockSize,AvgBlockSize,CPTime,
'''               CPFlushedBuffs,BTRWaits,BTRWaitTime                  (numbers with a "." decimal point)
'''   LOG         MsgID,SR,LOG,DBId,Struct#,Sec#,Finds,Adds,Changes,Deletes[,ControlChanges]
'''               (ControlChanges for data sets, Type 2, only)
'''   PHY         MsgID,SR,PHY,DBId,Struct#,Sec#,Reads,Writes,ReadIOW,WriteIOW,IOTime,ReadAhead,WriteAhead
'''   USE         MsgID,SR,USE,DBId,Struct#,Sec#,Random,Serial,Buffers,BigBuffers,Inquiry,Update
'''               (one SR record per structure section, whole numbers)
'''   end         MsgID,EN,MsgType,DBId,RecordCount
'''   error       MsgID,ER,MsgType,DBId,Text
''' </summary>
Module HostComm

    Friend Connected As Boolean
    Private Client As Net.Sockets.TcpClient
    Private HostReader As IO.StreamReader
    Private HostWriter As IO.StreamWriter
    Private DBId As String = "0"
    Private MsgID As Integer
    Private HostError As String

    ''' <summary>
    ''' Connects and opens SelectedDBName on SelectedFamily, filling DBStructures and the DB_ values.
    ''' A failure is told to the user and leaves no database open.
    ''' </summary>
    Friend Function OpenDatabase() As Boolean
        Dim Host As String = If(SelectedIPAddr <> "", SelectedIPAddr, SelectedHost)

        CloseDatabase()
        Try
            Client = New Net.Sockets.TcpClient
            Client.SendTimeout = Integer.Parse(Options.SendTimeOut)
            Client.ReceiveTimeout = Integer.Parse(Options.ReceiveTimeOut)
            Client.Connect(Host, Integer.Parse(Options.RemotePort))
            HostReader = New IO.StreamReader(Client.GetStream)
            HostWriter = New IO.StreamWriter(Client.GetStream)
            HostWriter.AutoFlush = True
        Catch ex As Exception
            ExceptionLogger(ex)
            MessageBox.Show("Cannot reach host " & Host & " on port " & Options.RemotePort & ": " & ex.Message, "Open Database")
            Return False
        End Try
        Connected = True
        DBStructures.Clear()
        DBId = "0"
        If Not Exchange("OPEN,0," & SelectedDBName & "," & SelectedFamily, AddressOf AddStructure) Then
            CloseConnection()
            MessageBox.Show("The host could not open " & SelectedDBName & " on " & SelectedFamily & ": " & HostError, "Open Database")
            Return False
        End If
        GetDBDynamicData()
        delTransactions = DB_TransactionCount
        delAuditWrites = DB_AuditWrites
        delForced = DB_ForcedOverlays
        delNormal = DB_NormalOverlays
        delLastTime = Date.Now
        Build_Alerts()
        Return True
    End Function

    Private Sub AddStructure(ByVal Tokens() As String)
        DBId = Tokens(3)
        DBStructures.Add(Tokens(4), New DBStructure With {.StructName = Tokens(5), .StructType = Integer.Parse(Tokens(6)),
                         .StructBlockSize = Integer.Parse(Tokens(7)), .StructBlockFactor = Integer.Parse(Tokens(8))})
    End Sub

    ''' <summary>
    ''' Tells the host the database is closed, then drops the connection.
    ''' </summary>
    Friend Sub CloseDatabase()
        If Connected Then Exchange("CLOSE," & DBId, Nothing)
        CloseConnection()
    End Sub

    Private Sub CloseConnection()
        Connected = False
        If Client IsNot Nothing Then Client.Close()
        Client = Nothing
    End Sub

    ''' <summary>
    ''' Sends one request and hands each record of the reply to Process, and the end record to
    ''' Complete. Returns False, with the reason logged and in HostError, on an error reply or a
    ''' broken connection.
    ''' </summary>
    Private Function Exchange(ByVal Request As String, ByVal Process As Action(Of String()), Optional ByVal Complete As Action = Nothing) As Boolean
        Dim Line As String
        Dim Tokens() As String

        Try
            MsgID += 1
            HostWriter.WriteLine(MsgID.ToString & ",RQ," & Request)
            Do While Connected
                Line = HostReader.ReadLine()
                If Line Is Nothing Then Throw New IO.IOException("The host closed the connection.")
                Tokens = Line.Split(","c)
                Select Case Tokens(1)
                    Case "EN"
                        If Complete IsNot Nothing Then Complete()
                        Return True
                    Case "ER"
                        HostError = Tokens(4)
                        ErrorLogger("The host answered " & Request & " with: " & Line)
                        Return False
                    Case Else
                        Process(Tokens)
                End Select
            Loop
        Catch ex As Exception
            HostError = ex.Message
            ErrorLogger("Request " & Request & " failed")
            ExceptionLogger(ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Asks for one kind of statistics (LOG, PHY or USE) of the open database; a failure sets
    ''' FatalError.
    ''' </summary>
    Friend Sub FetchStatistics(ByVal MsgType As String, ByVal Process As Action(Of String()), Optional ByVal Complete As Action = Nothing)
        If Not Exchange(MsgType & "," & DBId, Process, Complete) Then FatalError = True
    End Sub

    ''' <summary>
    ''' Loads every DB_ value from the host's dynamic record; does nothing while no database is open
    ''' and sets FatalError when the host cannot answer.
    ''' </summary>
    Friend Sub GetDBDynamicData()
        If Connected AndAlso Not Exchange("DYN," & DBId, AddressOf ReadDynamic) Then FatalError = True
    End Sub

    Private Sub ReadDynamic(ByVal Tokens() As String)
        Dim V(30) As Double
        For I As Integer = 6 To 30
            V(I) = Double.Parse(Tokens(I), Globalization.CultureInfo.InvariantCulture)
        Next
        DB_OpenDateTime = Date.ParseExact(Tokens(4), "yyyyMMddHHmmss", Nothing)
        DB_StatsStart = Date.ParseExact(Tokens(5), "yyyyMMddHHmmss", Nothing)
        DB_Inquiry = V(6) : DB_Update = V(7) : DB_AllowedCore = V(8) : DB_MaxCore = V(9) : DB_CurrentCore = V(10)
        DB_MaxBuffers = V(11) : DB_OverlayGoal = V(12) : DB_OverlayRate = V(13) : DB_AllowedResident = V(14)
        DB_ResidentCurrent = V(15) : DB_ForcedOverlays = V(16) : DB_NormalOverlays = V(17) : DB_AFN = V(18) : DB_ABSN = V(19)
        DB_AuditWrites = V(20) : DB_AuditWaitTime = V(21) : DB_TransactionCount = V(22) : DB_SyncPoints = V(23)
        DB_ControlPoints = V(24) : DB_AuditBlockSize = V(25) : DB_AvgBlockSize = V(26) : DB_CPTime = V(27)
        DB_CPFlushedBuffs = V(28) : DB_BTRWaits = V(29) : DB_BTRWaitTime = V(30)
    End Sub

    ''' <summary>
    ''' Sets DB_Elapse to the time since the statistics started (zero while no database is open) and
    ''' returns it as d.hh:mm:ss text.
    ''' </summary>
    Friend Function CalculateDBElapse() As String
        If Connected Then DB_Elapse = Date.Now.Subtract(DB_StatsStart) Else DB_Elapse = TimeSpan.Zero
        Return New TimeSpan(DB_Elapse.Days, DB_Elapse.Hours, DB_Elapse.Minutes, DB_Elapse.Seconds).ToString
    End Function

    ''' <summary>
    ''' One Timer1 tick: each open structure window gets a fresh batch, the status window new figures
    ''' while ADM runs, then the alert check. Nothing happens while a print or save is pending.
    ''' </summary>
    Friend Sub RefreshWindows()
        If Not Connected Or admChangePending Then Exit Sub
        admActive = admActive And admForms.Count > 0
        If myForms.Contains("structlog") Then
            Dim LogForm As frmStructLog = myForms("structlog")
            LogForm.SetUpHeaders()
            FetchStatistics("LOG", AddressOf LogForm.ProcessLogical, AddressOf LogForm.ProcessComplete)
        End If
        If myForms.Contains("structphy") And Connected Then
            Dim PhyForm As frmStructPhy = myForms("structphy")
            PhyForm.SetUpHeaders()
            FetchStatistics("PHY", AddressOf PhyForm.ProcessPhysical, AddressOf PhyForm.ProcessComplete)
        End If
        If myForms.Contains("structuse") And Connected Then
            Dim UseForm As frmStructUse = myForms("structuse")
            UseForm.SetUpHeaders()
            FetchStatistics("USE", AddressOf UseForm.ProcessUsage, AddressOf UseForm.ProcessComplete)
        End If
        If admActive And myForms.Contains("dbstatus") And Connected Then CType(myForms("dbstatus"), frmDBStatus).GetData()
        CheckAlerts()
        If FatalError Then FatalErrorProcess()
    End Sub

    Friend Sub ErrorLogger(ByVal Msg As String)
        IO.File.AppendAllText(LogTitle, Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " " & Msg & vbCrLf)
    End Sub

    Friend Sub ExceptionLogger(ByVal ex As Exception)
        ErrorLogger(ex.ToString)
    End Sub

    ''' <summary>
    ''' After a broken connection or a message that could not be read: drops the connection and tells
    ''' the user once.
    ''' </summary>
    Friend Sub FatalErrorProcess()
        FatalError = False
        If Not Connected Then Exit Sub
        CloseConnection()
        ErrorLogger("Database " & SelectedDBName & " closed after a fatal error")
        If MonitorForm IsNot Nothing Then MonitorForm.StatusBarPanel1.Text = "No database open"
        MessageBox.Show("The connection to the host was lost or the host sent a message the monitor could not read, so database " &
                        SelectedDBName & " was closed. Details are in " & LogTitle & ".", "Monitor Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Friend Sub UnExpectedError()
        MessageBox.Show("An unexpected error occurred; monitoring goes on. Details are in " & LogTitle & ".", "Monitor Error",
                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

End Module
