''' <summary>
''' Program-wide values and routines of the monitor: the data file (MyDataSet, written to
''' DatabasesTitle), the database picked in frmDBDirectory, the open windows, the figures the host
''' sends, and the alert rules with their check. The host conversation itself is in HostComm.
''' </summary>
Module Globals

#Region "Public Global Fields"

    Friend MonitorForm As dbaMonitor
    Friend MyDataSet As DataSet
    Friend DatabasesTitle As String
    Friend LogTitle As String = IO.Path.Combine(Application.StartupPath, "Monitor.log")
    Friend InitPoint As Point
    ''' <summary>
    ''' Scratch row and mode flags shared by a list form and its add/edit dialog. EditingRow is the
    ''' row index for Databases but the AlertID for Alerts.
    ''' </summary>
    Friend MyRow As DataRow
    Friend EditingRow As Integer
    Friend DBAdd As Integer
    Friend AlertAdd As Integer

    ''' <summary>
    ''' The database picked in frmDBDirectory; SelectedDBName is its title on the host, e.g.
    ''' "(SALES)ORDERS" or "*PAYROLL".
    ''' </summary>
    Friend SelectedHost As String = ""
    Friend SelectedUsercode As String = ""
    Friend SelectedName As String = ""
    Friend SelectedFamily As String = ""
    Friend SelectedRDBDatabase As Boolean
    Friend SelectedRDBFunc As String = ""
    Friend SelectedIPAddr As String = ""
    Friend SelectedDBName As String = ""
    Friend DatabaseSelected As Boolean
    Friend ConnectionRequested As Boolean
    Friend OpeningDB As Boolean

    ''' <summary>
    ''' Open monitor windows by key ("dbstatus", "structlog", "structphy", "structuse"), and the
    ''' ones that take part in ADM, the display Timer1 keeps refreshing.
    ''' </summary>
    Friend myForms As New Collection
    Friend admForms As New Collection
    Friend admActive As Boolean
    Friend admChangePending As Boolean
    Friend admDBStatus As Boolean
    Friend admLogical As Boolean
    Friend admPhysical As Boolean
    Friend admUsage As Boolean
    Friend alActive As Boolean
    Friend grphActive As Boolean
    Friend psActive As Boolean
    ''' <summary>
    ''' Copies of the four flags above, kept while the tuning menu is open.
    ''' </summary>
    Friend TunalActive As Boolean
    Friend TunadmActive As Boolean
    Friend TungrphActive As Boolean
    Friend TunpsActive As Boolean
    Friend ContinueTuning As Boolean
    Friend FatalError As Boolean
    Friend alTimeInterval As TimeSpan
    Friend alTimeWarnInterval As TimeSpan

    ''' <summary>
    ''' The sort each structure window last had, reapplied after every refresh (0 = none).
    ''' </summary>
    Friend LogSortCol As Integer
    Friend LogSortOrder As C1.Win.C1FlexGrid.SortFlags
    Friend PhySortCol As Integer
    Friend PhySortOrder As C1.Win.C1FlexGrid.SortFlags
    Friend UseSortCol As Integer
    Friend UseSortOrder As Integer

    ''' <summary>
    ''' The structures of the open database, keyed by structure number as text.
    ''' </summary>
    Friend DBStructures As New Dictionary(Of String, DBStructure)

#End Region

#Region "Database Figures"

    ''' <summary>
    ''' Filled by GetDBDynamicData from the host's dynamic record; all zero while no database is open.
    ''' </summary>
    Friend DB_OpenDateTime As Date
    Friend DB_StatsStart As Date
    Friend DB_Elapse As TimeSpan
    Friend DB_Inquiry, DB_Update, DB_AllowedCore, DB_MaxCore, DB_CurrentCore, DB_MaxBuffers As Long
    Friend DB_OverlayGoal, DB_OverlayRate As Double
    Friend DB_AllowedResident, DB_ResidentCurrent, DB_ForcedOverlays, DB_NormalOverlays As Long
    Friend DB_AFN, DB_ABSN, DB_AuditWrites, DB_AuditWaitTime, DB_TransactionCount As Long
    Friend DB_SyncPoints, DB_ControlPoints, DB_AuditBlockSize, DB_AvgBlockSize As Long
    Friend DB_CPTime, DB_CPFlushedBuffs As Double
    Friend DB_BTRWaits As Long
    Friend DB_BTRWaitTime As Double
    ''' <summary>
    ''' The counters and time of frmDBStatus' previous GetData; set when a database opens, so the
    ''' first deltas count from the open.
    ''' </summary>
    Friend delTransactions, delAuditWrites, delForced, delNormal As Long
    Friend delLastTime As Date = Date.Now

#End Region

#Region "Program Classes"

    ''' <summary>
    ''' One structure of the open database, from the host's open reply. StructType 2 is a data set.
    ''' </summary>
    Friend Class DBStructure
        Friend StructName As String
        Friend StructType As Integer
        Friend StructBlockSize As Integer
        Friend StructBlockFactor As Integer
    End Class

    ''' <summary>
    ''' An active alert rule of the open database, with the value seen at the last check and the
    ''' time of the last warning.
    ''' </summary>
    Friend Class AlertRule
        Friend Level, StructName, Element, Condition, CalcType As String
        Friend Limit As Double
        Friend LastValue As Double = Double.NaN
        Friend LastWarned As Date = Date.MinValue
    End Class

#End Region

#Region "Data File"

    ''' <summary>
    ''' Reads the data file named by DatabasesTitle, or creates it with default options when it is
    ''' missing, then lets Options upgrade and default it and sets up the alert timing.
    ''' </summary>
    Friend Sub LoadDataFile()
        Dim NewFile As Boolean = Not IO.File.Exists(DatabasesTitle)

        MyDataSet = New DataSet("Monitor")
        If NewFile Then
            ' Every column up to format 9008, so Check_Format finds nothing to add.
            AddColumns(MyDataSet.Tables.Add("Options"), "Format,OptionsSet:B,RemotePort,SendTimeOut,ReceiveTimeOut,NonPrivAllowed:B,LogAll:B," &
                "AlertInterval,AlertEnabled:B,AlertWarnInterval,AlertEmail:B,AlertEmailAddr,AlertPopUp:B,AlertSMTPAuthReq:B,AlertSMTPUserid," &
                "AlertSMTPPassword,AlertSMTPServer,GraphEnabled:B,GraphInterval,GraphRecord:B,YPrimaryMin:D,YPrimaryMax:D,YSecondaryMin:D," &
                "YSecondaryMax:D,TuningPending:B,TuningInUse:B,AnalyzerLocation,RDBAlertInterval,RDBAlertEnabled:B,RDBAlertWarnInterval," &
                "RDBAlertEmail:B,RDBAlertEmailAddr,RDBAlertPopUp:B,RDBGraphEnabled:B,RDBGraphInterval,RDBGraphRecord:B,RDBYPrimaryMin:D," &
                "RDBYPrimaryMax:D,RDBYSecondaryMin:D,RDBYSecondaryMax:D,AllowLowerCase:B,OLGCRunSim:I,OLGCMaxSets:I,OLGCLoadFactor:I," &
                "OLGCLimitDays:I,OLGCLoadPer:I,OLGCMaxLevels:I,OLGCMinTables:I")
            MyDataSet.Tables("Options").Rows.Add(New Object() {"9008", True})
            ' A directory entry is one database; adding the same host, usercode, name and family
            ' twice is the duplicate frmAddDB reports.
            With AddColumns(MyDataSet.Tables.Add("Databases"), "DBHost,DBUsercode,DBName,DBFamily,DBRDBDatabase:B,RDBLibFunctionName,DBIPAddr")
                .PrimaryKey = New DataColumn() {.Columns(0), .Columns(1), .Columns(2), .Columns(3)}
            End With
            ' frmAlerts reads these by position: 0-3 the database, 4 the key, then the grid's fields.
            With AddColumns(MyDataSet.Tables.Add("Alerts"), "AlertHost,AlertUsercode,AlertDBName,AlertFamily,AlertID:I,AlertLevel," &
                            "AlertStructure,AlertElement,AlertCondition,AlertValue:D,AlertCalcType,AlertActive:B")
                .PrimaryKey = New DataColumn() {.Columns("AlertID")}
            End With
        Else
            MyDataSet.ReadXml(DatabasesTitle, XmlReadMode.ReadSchema)
        End If
        Options.InitOptions()
        If NewFile Then MyDataSet.WriteXml(DatabasesTitle, XmlWriteMode.WriteSchema)

        alActive = Options.AlertEnabled
        alTimeInterval = New TimeSpan(0, Integer.Parse(Options.AlertInterval), 0)
        alTimeWarnInterval = New TimeSpan(0, Integer.Parse(Options.AlertWarnInterval), 0)
    End Sub

    ''' <summary>
    ''' Adds "Name" (String) or "Name:B|D|I" (Boolean, Double, Int32) columns from a comma list.
    ''' </summary>
    Private Function AddColumns(ByVal Table As DataTable, ByVal Spec As String) As DataTable
        Dim Parts() As String
        For Each Col As String In Spec.Split(","c)
            Parts = (Col & ":S").Split(":"c)
            Table.Columns.Add(Parts(0), Type.GetType("System." & Choose(InStr("SBDI", Parts(1)), "String", "Boolean", "Double", "Int32")))
        Next
        Return Table
    End Function

#End Region

#Region "Alerts"

    ''' <summary>
    ''' What a Database level rule can watch: the Database Status figures, named as that window
    ''' labels them. DBElementValue returns them in the same order.
    ''' </summary>
    Friend ReadOnly AlertDBElements() As String = {"Inquiry Users", "Update Users", "Allowed Core", "Maximum Core",
        "Current Core", "Maximum Buffers", "Overlay Goal", "Overlay Rate", "Resident Allowed", "Resident Current",
        "Forced Overlays", "Normal Overlays", "Audit AFN", "Audit ABSN", "Audit Writes", "Write Wait Time", "Transactions",
        "Sync Points", "Control Points", "Audit BlockSize", "Avg BlockSize", "CP Time", "Buffers Flushed", "BTR Waits",
        "BTR Wait Time"}

    ''' <summary>
    ''' What a Structure level rule can watch: the columns of the three structure windows, each with
    ''' the statistics message that carries it and its token (HostComm's layout). "8/6" is an average:
    ''' token 8 summed over the sections divided by token 6 summed.
    ''' </summary>
    Friend ReadOnly AlertStructElements(,) As String = {{"Finds", "LOG", "6"}, {"Adds/Ins", "LOG", "7"}, {"Chgs", "LOG", "8"},
        {"Del/Rem", "LOG", "9"}, {"Ctl Chg", "LOG", "10"}, {"Reads", "PHY", "6"}, {"Writes", "PHY", "7"},
        {"Read Avg Wait", "PHY", "8/6"}, {"Write Avg Wait", "PHY", "9/7"}, {"I/O Time", "PHY", "10"}, {"ReadAhd", "PHY", "11"},
        {"WriteAhd", "PHY", "12"}, {"Random Users", "USE", "6"}, {"Serial Users", "USE", "7"}, {"Buffers", "USE", "8"},
        {"Big Buffers", "USE", "9"}, {"Inquiry Users", "USE", "10"}, {"Update Users", "USE", "11"}}
    Friend ReadOnly AlertConditions() As String = {">", ">=", "<", "<=", "=", "<>"}
    ''' <summary>
    ''' Total tests the figure as the host reports it; Delta tests its change since the last check.
    ''' </summary>
    Friend ReadOnly AlertCalcTypes() As String = {"Total", "Delta"}

    Friend AlertRules As New List(Of AlertRule)
    Private AlertStats As New Dictionary(Of String, Double)
    Private alNextCheck As Date

    ''' <summary>
    ''' Rebuilds the rule list from the active Alerts rows of the selected database; the next timer
    ''' tick checks them, and then every alTimeInterval.
    ''' </summary>
    Friend Sub Build_Alerts()
        AlertRules.Clear()
        For Each r As DataRow In MyDataSet.Tables("Alerts").Rows
            If r(0).ToString = SelectedHost And r(1).ToString = SelectedUsercode And r(2).ToString = SelectedName And
               r(3).ToString = SelectedFamily And r(11).ToString = "True" Then
                AlertRules.Add(New AlertRule With {.Level = r(5).ToString, .StructName = r(6).ToString, .Element = r(7).ToString,
                               .Condition = r(8).ToString, .Limit = CDbl(r(9)), .CalcType = r(10).ToString})
            End If
        Next
        alNextCheck = Date.MinValue
    End Sub

    Private Function DBElementValue(ByVal Element As String) As Double
        Dim Values() As Double = {DB_Inquiry, DB_Update, DB_AllowedCore, DB_MaxCore, DB_CurrentCore, DB_MaxBuffers, DB_OverlayGoal,
            DB_OverlayRate, DB_AllowedResident, DB_ResidentCurrent, DB_ForcedOverlays, DB_NormalOverlays, DB_AFN, DB_ABSN,
            DB_AuditWrites, DB_AuditWaitTime, DB_TransactionCount, DB_SyncPoints, DB_ControlPoints, DB_AuditBlockSize,
            DB_AvgBlockSize, DB_CPTime, DB_CPFlushedBuffs, DB_BTRWaits, DB_BTRWaitTime}
        Return Values(Array.IndexOf(AlertDBElements, Element))
    End Function

    ''' <summary>
    ''' Sums a statistics record into AlertStats under "name,message,token" for every count it holds.
    ''' </summary>
    Private Sub CollectStats(ByVal Tokens() As String)
        Dim Key As String
        For I As Integer = 6 To Tokens.Length - 1
            Key = DBStructures(Tokens(4)).StructName & "," & Tokens(2) & "," & I
            AlertStats(Key) = If(AlertStats.ContainsKey(Key), AlertStats(Key), 0) + Double.Parse(Tokens(I))
        Next
    End Sub

    Private Function StructElementValue(ByVal StructName As String, ByVal Element As String) As Double
        Dim Part() As String
        Dim Sums(1) As Double
        For I As Integer = 0 To AlertStructElements.GetUpperBound(0)
            If AlertStructElements(I, 0) = Element Then
                Part = AlertStructElements(I, 2).Split("/"c)
                For J As Integer = 0 To Part.Length - 1
                    AlertStats.TryGetValue(StructName & "," & AlertStructElements(I, 1) & "," & Part(J), Sums(J))
                Next
                If Part.Length = 1 Then Return Sums(0)
                Return If(Sums(1) = 0, 0, Sums(0) / Sums(1))
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Called on every timer tick: while alActive and a database is open, once per alTimeInterval it
    ''' fetches the latest figures and warns for each rule that holds, at most once per
    ''' alTimeWarnInterval per rule. A Delta rule needs one check to learn its starting value.
    ''' </summary>
    Friend Sub CheckAlerts()
        Dim Value, Current As Double
        Dim Holds As Boolean

        If Not alActive Or Not Connected Or AlertRules.Count = 0 Or Date.Now < alNextCheck Then Exit Sub
        alNextCheck = Date.Now.Add(alTimeInterval)
        GetDBDynamicData()
        AlertStats.Clear()
        For Each MsgType As String In New String() {"LOG", "PHY", "USE"}
            If Not FatalError Then FetchStatistics(MsgType, AddressOf CollectStats)
        Next
        If FatalError Then Exit Sub

        For Each Rule As AlertRule In AlertRules
            If Rule.Level = "Database" Then
                Current = DBElementValue(Rule.Element)
            Else
                Current = StructElementValue(Rule.StructName, Rule.Element)
            End If
            Value = Current
            If Rule.CalcType = "Delta" Then Value = Current - Rule.LastValue
            Rule.LastValue = Current
            If Double.IsNaN(Value) Then Continue For
            Select Case Rule.Condition
                Case ">" : Holds = Value > Rule.Limit
                Case ">=" : Holds = Value >= Rule.Limit
                Case "<" : Holds = Value < Rule.Limit
                Case "<=" : Holds = Value <= Rule.Limit
                Case "=" : Holds = Value = Rule.Limit
                Case Else : Holds = Value <> Rule.Limit
            End Select
            If Holds And Date.Now.Subtract(Rule.LastWarned) >= alTimeWarnInterval Then
                Rule.LastWarned = Date.Now
                SendAlert(Rule.Element & If(Rule.Level = "Structure", " of " & Rule.StructName, "") & " (" & Rule.CalcType & ") is " &
                          Format(Value, "#,##0.##") & ", alert when " & Rule.Condition & " " & Rule.Limit.ToString)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Warns by e-mail and by pop-up as the alert options ask. A mail that fails is logged, so
    ''' monitoring goes on.
    ''' </summary>
    Private Sub SendAlert(ByVal Text As String)
        Dim Mail As Net.Mail.SmtpClient
        Text = "Database " & SelectedDBName & " on " & SelectedHost & ": " & Text
        ErrorLogger("Alert: " & Text)
        If Options.AlertEmail Then
            Try
                Mail = New Net.Mail.SmtpClient(Options.AlertSMTPServer)
                If Options.AlertSMTPAuthReq Then Mail.Credentials = New Net.NetworkCredential(Options.AlertSMTPUserid, Options.AlertSMTPPassword)
                Mail.Send("monitor@mailer.example", Options.AlertEmailAddr, "Monitor Alert " & SelectedDBName, Text & vbCrLf & "Time was " & DateTime.Now.ToString)
            Catch ex As Exception
                ErrorLogger("The alert mail could not be sent")
                ExceptionLogger(ex)
            End Try
        End If
        If Options.AlertPopUp Then MessageBox.Show(Text, "Monitor Alert", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

#End Region

End Module
