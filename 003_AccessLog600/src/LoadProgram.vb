Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.IO

Namespace AccessLog_60._0
Module LoadProgram

#Region " Common Fields"

  ''' <summary>
  ''' DBEntries and ProgEntries cache the current host's database and program names as keys.
  ''' SetupLists rebuilds them on every header record, and GetDBNumber and GetProgNumber extend them
  ''' as new names appear.
  ''' </summary>
  Friend DBEntries As System.Collections.SortedList
  ''' <summary>
  ''' FirstEntry marks that the next entry record supplies LogBeginDate; ProcessInput sets it again
  ''' at the start of each file, and each header record at the start of each log.
  ''' </summary>
  Friend FirstEntry As Boolean = False
  Friend FirstHdr As Boolean = False
  Friend FileLength As Long
  ''' <summary>
  ''' HostName comes from the header record and scopes every lookup and insert until the next
  ''' header.
  ''' </summary>
  Friend HostName As String
  ''' <summary>
  ''' EntryCount counts entries stored successfully for the current log; the trailer compares it
  ''' with its own count.
  ''' </summary>
  Friend EntryCount As Long
  Friend InputTokens() As String
  Friend LogBeginDate As System.DateTime
  Friend LogEndDate As System.DateTime
  ''' <summary>
  ''' LogNbr is the key returned by AddLogRecord; every entry record is attached to it, and the
  ''' trailer updates the row it names.
  ''' </summary>
  Friend LogNbr As Long
  Friend LoadError As Boolean = False
  Friend MultiFileLoad As Boolean = False
  Friend NbrofTokens As Integer
  Friend ProgEntries As System.Collections.SortedList
  ''' <summary>
  ''' RecordCount is the number of lines read from the current file; it paces progress updates and
  ''' appears in messages.
  ''' </summary>
  Friend RecordCount As Long
  Friend RecordSubType As Integer
  Friend RecordType As Integer
  Friend StartPosition As Integer
  Friend TaskMixNbr As Integer

#End Region

  ''' <summary>
  ''' Lets the user pick one file and loads it. Returns 1 when the dialog yields no name, closing
  ''' the single-file form. Otherwise returns 0 whatever happened during the load, because
  ''' ProcessInput's result is not used.
  ''' </summary>
  Friend Function LoadData() As Integer

    'Initialize Return Code
    Dim RetCode As Integer = 0

    'Get Name of file to be Loaded
    Dim FName As String

    Dim FOpenDlg As New OpenFileDialog()

    FName = ""

    'Select the file to be loaded.
    Dim Result As DialogResult = FOpenDlg.ShowDialog()
    If Result = DialogResult.OK Then
      FName = FOpenDlg.FileName
    End If

    'Check that a file was selected
    If FName = "" Then
      'No file selected
      RetCode = 1
      LoadSingleForm.Close()
    Else
      'Save the input Parameters

      LoginDMS("Loading " + FName)

      LoadSingleForm.Label1.Text = FName
      ' FileOpen reads the path from this global, so it has to be set before ProcessInput runs.
      InputFileName = FName
      RemoveFiles = False

      'Load Log Files into the Database
      ProcessInput()

    End If

    Return RetCode

  End Function

  ''' <summary>
  ''' Reads every line of InputFileName and dispatches on record type and subtype. The expected
  ''' order is a header (0,0), then access entries (1,35), then a trailer (9,99), because the entry
  ''' and trailer routines rely on LogNbr, HostName and the lists the header sets up. Returns 1 only
  ''' when the file cannot be opened.
  ''' </summary>
  Friend Function ProcessInput() As Integer

    Dim RCode As Integer = 0

    ' Per-file state is reset here, so each file of a multi-file load starts with a fresh line
    ' count and a fresh begin date.
    RecordCount = 0
    FirstEntry = True
    LoadError = False

    'File not opened open the file
    Dim Stat As Integer = 0
    Stat = FileOpen()

    ' On an open failure the user is told and the routine returns before the loop, so neither
    ' CloseFiles nor the completion callback runs.
    If Stat = 1 Then
      MsgBox("Unable to open " + InputFileName)
      RCode = 1
      Return RCode
    End If

    'Initialize the Task Mix to Zero
    TaskMixNbr = 0

    Try
      'Process the file until End of File
      While InputReader.Peek <> -1

        ' Peek returns -1 at the end of the stream, so the loop stops before ReadLine could return
        ' Nothing.
        GetInput()

        'Test to make certain the RecordType is numeric
        If (InputTokens(0).Length > 2) Or (IsNumeric(InputTokens(0)) = False) Then
          ' A first token longer than two characters, or one that is not numeric, is logged and the
          ' line is skipped. For example, "123" and "X" are rejected while "9" passes.
          LoginDMS("RecordType Bad Line # " + RecordCount.ToString + " : " + InputLine)
        Else
          ' The tokens are converted from strings implicitly; a non-numeric subtype token throws
          ' InvalidCastException, and nothing in this loop catches it.
          RecordType = InputTokens(0)
          RecordSubType = InputTokens(1)

          ' Any unknown type or subtype pair is only logged; the line still counts toward
          ' RecordCount but writes nothing.
          Select Case RecordType

            Case 0      'LogRecord
              Select Case RecordSubType
                Case 0      'Log Header Record
                  Type_0_0()
                Case Else
                  LoginDMS("Invalid Type 0 Record Encountered RecordSubType = " + RecordSubType.ToString)
              End Select

            Case 1      'DMS Entry Detail Records
              Select Case RecordSubType
                Case 35     'Access SubType
                  Type_1_35()
                Case Else
                  LoginDMS("Invalid Type 1 Record Encountered RecordSubType = " + RecordSubType.ToString)
              End Select

            Case 9      'End of Log
              Select Case RecordSubType
                Case 99     'End of File
                  Type_9_99()
                Case Else
                  LoginDMS("Invalid Type 9 Record Encountered RecordSubType = " + RecordSubType.ToString)
              End Select

            Case Else
              LoginDMS("Invalid Record Encountered RecordType = " + RecordType.ToString)
          End Select
        End If

        ' Every 1000th line lets the UI process pending messages. Together with GetInput's updates
        ' every 100 lines, this keeps the form responsive while the loop runs on the UI thread.
        If RecordCount Mod 1000 = 0 Then Application.DoEvents()
      End While

      LoginDMS("Total of " + Str(RecordCount) + " Records Processed....")

      ' The warning is shown once per file, after all lines are processed, and the flag is cleared
      ' so the next file starts without it.
      If LoadError Then
        MsgBox("Warning or Error occurred during load, Check log")
        LoginDMS("Contact bridaVex Support")
        LoginDMS("Email: Support@bridavex.example")
        LoadError = False
      End If

    Finally
      ' CloseFiles also sets InputReader to Nothing, so the reader cannot be reused after this
      ' point; it runs also when a record routine throws, so the file is not left open.
      CloseFiles()
    End Try

    ' Only a single-file load gets its completion callback from this routine.
    If Not MultiFileLoad Then LoadSingleForm.LoadData_Completed()

    Return RCode

  End Function

#Region "File Manipulation"

  ''' <summary>
  ''' Opens InputFileName and passes its byte length to whichever load form is active, so the
  ''' progress control can scale to it. Any exception, whether from opening the file or from the
  ''' form call, yields 1.
  ''' </summary>
  Public Function FileOpen() As Integer

    Dim RCode As Integer = 0

    'Open the input file
    Try

      'Open the File to be processed for Update
      InputReader = My.Computer.FileSystem.OpenTextFileReader(InputFileName)

      'Get the File Length
      FileLength = InputReader.BaseStream.Length

      'Initialize the Progress Control

      If MultiFileLoad Then
        LoadMultipleForm.LoadData_FileLength(FileLength)
      Else
        LoadSingleForm.LoadData_FileLength(FileLength)
      End If

    Catch ex As Exception
      RCode = 1
    End Try

    Return RCode

  End Function

  ''' <summary>
  ''' Must follow a successful FileOpen, since it calls Close on the reader directly.
  ''' </summary>
  Public Sub CloseFiles()
    InputReader.Close()
    InputReader = Nothing
  End Sub

  ''' <summary>
  ''' Reads one line, trims it, splits it on commas into InputTokens, and increments RecordCount.
  ''' For example, " 1,35,a " becomes the tokens "1", "35" and "a", with NbrofTokens equal to 3.
  ''' Every comma splits and there is no quoting, so a value containing a comma shifts all later
  ''' tokens.
  ''' </summary>
  Public Sub GetInput()

    Dim InputComma As Char = ","c
    Dim FilePosition As Long
    Dim NbrOfInput As Integer

    Try

      'Read a Input Line and Remove Leading and Trailing Spaces
      InputLine = InputReader.ReadLine()
      InputLine = InputLine.Trim()

      'Split the Input Line into separate tokens
      InputTokens = InputLine.Split(InputComma)

      'Get the Number of tokens to process
      NbrofTokens = InputTokens.GetUpperBound(0) + 1

      'Increment the Record Count
      RecordCount = RecordCount + 1

      'Get the Starting Position to search for tokens
      StartPosition = 1

      'Update Progress Control every 100 records
      NbrOfInput = RecordCount Mod 100

      ' Every 100 lines (RecordCount 100, 200, and so on) the base stream position is sent as
      ' progress. StreamReader reads ahead into a buffer, so this position can run ahead of the
      ' line just read.
      If NbrOfInput = 0 Then

        FilePosition = InputReader.BaseStream.Position

        If MultiFileLoad Then
          LoadMultipleForm.LoadData_Status(FilePosition)
          Application.DoEvents()
        Else
          LoadSingleForm.LoadData_Status(FilePosition)
        End If

      End If

    Catch ex As Exception

      ' The error is shown, not rethrown, so the caller carries on with whatever InputTokens held
      ' before.
      MessageBox.Show(ex.ToString)

    End Try

  End Sub

#End Region

#Region " Input Record Type 0 Processing"

  ''' <summary>
  ''' Handles a log header. It resets per-log state and parses the header fields. If a log with the
  ''' same host, date and mix already exists, it flags the whole extract to be skipped; otherwise it
  ''' rebuilds the host's program and database lists and adds a Logs row whose LogNbr the following
  ''' entries use.
  ''' </summary>
  Public Sub Type_0_0()

    'Initialize Log Entry fields
    LogNbr = 0
    ' Both dates start at the same placeholder. If no entry record follows, both still hold it
    ' when the trailer writes the log.
    LogBeginDate = New System.DateTime(1900, 1, 1, 0, 0, 1)
    LogEndDate = New System.DateTime(1900, 1, 1, 0, 0, 1)
    EntryCount = 0
    FirstEntry = True

    'Get the Number of input Parameters
    Dim NbrInput As Integer = InputTokens.GetUpperBound(0) + 1

    'Get the Log Header Parameters

    Dim LogMix As Integer
    Dim LogStk As Integer
    Dim LogMAJNbr As Integer
    Dim LogMINNbr As Integer
    Dim LogMODNbr As Integer
    Dim LogVersion As String
    Dim LogPriority As Integer
    Dim HdrDate As String
    Dim HdrTime As String
    Dim LogUserName As String

    LogMix = InputTokens(2)
    LogStk = InputTokens(3)
    LogMAJNbr = InputTokens(4)
    LogMINNbr = InputTokens(5)
    LogMODNbr = InputTokens(6)

    ' The version text is header tokens 4, 5 and 6 joined by dots; for example "3", "1" and "7"
    ' give "3.1.7".
    LogVersion = InputTokens(4) + "." + InputTokens(5) + "." + InputTokens(6)
    LogPriority = InputTokens(7)
    HostName = InputTokens(8)
    HdrDate = InputTokens(9)
    HdrTime = InputTokens(10)

    ' HdrDate supplies the month from characters 0-1, the day from 2-3 and the year from 4-7.
    ' HdrTime supplies the hour, minute and second from characters 0-1, 3-4 and 6-7, with one
    ' separator between each, so it provides the time of day. An out-of-range part throws
    ' ArgumentOutOfRangeException, which is not caught here.
    Dim Log_DateTime As New System.DateTime(HdrDate.Substring(4, 4),            'Year
                                            HdrDate.Substring(0, 2),            'Month
                                            HdrDate.Substring(2, 2),            'Day
                                            HdrTime.Substring(0, 2),            'Hour
                                            HdrTime.Substring(3, 2),            'Minute
                                            HdrTime.Substring(6, 2))            'Second

    LogUserName = InputTokens(11)


    Dim LogDateString As String

    ' Rebuilds the same date as a quoted 'yyyy-MM-dd HH:mm:ss' literal for the duplicate check.
    ' The quotes are part of the string because it is spliced straight into the SQL text.
    LogDateString = "'" +
                    Format(Log_DateTime.Year, "0000") + "-" +
                    Format(Log_DateTime.Month, "00") + "-" +
                    Format(Log_DateTime.Day, "00") + " " +
                    Format(Log_DateTime.Hour, "00") + ":" +
                    Format(Log_DateTime.Minute, "00") + ":" +
                    Format(Log_DateTime.Second, "00") + "'"


    'Check that this version of the Log extract has not previously entered
    Dim SQLstr As String


    ' An extract counts as already loaded when a Logs row has the same host, the same header date
    ' and time, and the same mix number. The host is passed as a parameter, while the date and mix
    ' are inlined into the text.
    SQLstr = "Select LogNbr From Logs" &
             " Where (LogHost = @LogHost ) AND " &
             "(LogDate = CONVERT(DATETIME, " + LogDateString + ", 102)) AND " &
             "(LogMix = " + CStr(LogMix) + ") "

    Dim sqlConnection1 As New SqlConnection(DBConString)
    sqlConnection1.Open()

    Dim sqlCmd0 As New SqlCommand(SQLstr, sqlConnection1)
    Dim MyReader0 As SqlDataReader = Nothing
    Dim sqlCmd3 As SqlCommand
    With sqlCmd0
      .CommandType = CommandType.Text
      .Parameters.Add("@LogHost", SqlDbType.VarChar, 50).Value = HostName
    End With

    Try
      MyReader0 = sqlCmd0.ExecuteReader()
      ' On a match the routine closes the reader and connection and exits, so SetupLists and
      ' AddLogRecord do not run and LogNbr stays 0. Type_1_35 and Type_9_99 then act only on
      ' SkipRecords.
      If MyReader0.HasRows() Then
        'Raise error message
        SkipRecords = True
        MessageBox.Show("Log Extract already entered")
        LoginDMS("Notice -- Records skipped Extract Log previous entered")
        MyReader0.Close()
        sqlConnection1.Close()
        Exit Sub
      Else
        SkipRecords = False
      End If
    Catch ex As Exception
      ' A failed check cannot tell whether the log was loaded, so its records are skipped.
      MessageBox.Show(ex.ToString)
      SkipRecords = True
      sqlConnection1.Close()
      Exit Sub
    End Try
    MyReader0.Close()
    sqlCmd0 = Nothing

    'Setup Lists of the Programs and Databases for the Host
    SetupLists()

    'Create Command and Connection instances.
    sqlCmd3 = New SqlCommand("AddLogRecord", sqlConnection1)

    ' AddLogRecord returns the new log's number in @LogNbr and a status as its return value. The
    ' reader above has to be closed first because this command reuses the same connection.
    With sqlCmd3
      .CommandType = CommandType.StoredProcedure

      .Parameters.Add("@LogHost", SqlDbType.VarChar, 50).Value = HostName
      .Parameters.Add("@LogDate", SqlDbType.DateTime).Value = Log_DateTime
      .Parameters.Add("@LogMix", SqlDbType.Int).Value = LogMix
      .Parameters.Add("@LogStkNbr", SqlDbType.Int).Value = LogStk
      .Parameters.Add("@LogVersion", SqlDbType.VarChar, 50).Value = LogVersion
      .Parameters.Add("@LogPriority", SqlDbType.Int).Value = LogPriority
      .Parameters.Add("@LogName", SqlDbType.VarChar, 256).Value = LogUserName
      .Parameters.Add("@LogNbr", SqlDbType.BigInt).Direction = Data.ParameterDirection.Output
      .Parameters.Add("@Result", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
    End With

    Dim NbrRecs As Integer
    NbrRecs = sqlCmd3.ExecuteNonQuery()

    Dim ReturnCode As Integer
    ReturnCode = sqlCmd3.Parameters("@Result").Value
    ' A nonzero status is only logged; @LogNbr is still read and used afterwards.
    If Not ReturnCode = 0 Then
      LoginDMS("ERROR - Type_0_0 Add Log Record Result = " + ReturnCode.ToString)
    End If

    ' Every entry loaded after this point carries this number, so it must be set before the first
    ' access record is read.
    LogNbr = sqlCmd3.Parameters("@LogNbr").Value

    LoginDMS("Log Snapshot for # " + CStr(LogNbr) + " created for " + Log_DateTime.ToString + " " + HostName)

    sqlConnection1.Close()

  End Sub

#End Region

#Region " Input Record Type 1 Processing"

  ''' <summary>
  ''' Stores one access entry. It parses the entry date and time, tracks the log's begin and end
  ''' times, and resolves the program and database names to numbers, creating them if they are new.
  ''' It then calls AddEntryRecord under the current LogNbr.
  ''' </summary>
  Public Sub Type_1_35()

    'Check for skip records flag
    If SkipRecords Then Exit Sub

    'Get the Log Entry Fields

    Dim DMSIIUserCode As String
    Dim DMSIIAccessCode As String

    'Get the Entry Date and Time
    Dim EntDate As String
    Dim EntTime As String

    Dim LogMix As Integer
    Dim LogStk As Integer
    Dim LogPrgName As String
    Dim LogDBName As String
    Dim LogRecType As Integer
    Dim LogVerb As Integer
    Dim LogRSN As Long
    Dim LogResult As Long
    Dim LogStrNbr As Integer
    Dim LogStrName As String
    Dim LogSection As Integer
    Dim LogAFN As Long
    Dim LogABSN As Long
    Dim LogRecAddr As Long

    EntDate = InputTokens(2)
    EntTime = InputTokens(3)

    'Separate out the Year, Month, Day, Hour, Minutes and Seconds from the Entry Date and Time
    Dim EntryDate As DateTime = New DateTime(EntDate.Substring(6, 4), EntDate.Substring(0, 2), EntDate.Substring(3, 2), EntTime.Substring(0, 2), EntTime.Substring(3, 2), EntTime.Substring(6, 2))

    ' EntDate supplies the month from characters 0-1, the day from 3-4 and the year from 6-9;
    ' EntTime supplies hour, minute and second from 0-1, 3-4 and 6-7. The first entry of the log
    ' sets LogBeginDate and every entry overwrites LogEndDate, so the end is the last entry
    ' read, not necessarily the latest time.
    If FirstEntry Then
      FirstEntry = False
      LogBeginDate = EntryDate
    End If
    LogEndDate = EntryDate

    ' Tokens 4 through 19 map to fields in a fixed order; a line with fewer than 20 tokens throws
    ' IndexOutOfRangeException here.
    LogMix = InputTokens(4)
    LogStk = InputTokens(5)
    LogPrgName = InputTokens(6)
    LogDBName = InputTokens(7)
    LogRecType = InputTokens(8)
    LogVerb = InputTokens(9)
    LogResult = InputTokens(10)
    LogStrNbr = InputTokens(11)
    LogStrName = InputTokens(12)
    LogRSN = InputTokens(13)
    LogAFN = InputTokens(14)
    LogABSN = InputTokens(15)
    LogSection = InputTokens(16)
    LogRecAddr = InputTokens(17)
    DMSIIUserCode = InputTokens(18)
    DMSIIAccessCode = InputTokens(19)

    'Get the Program and Database Number lists

    'check if the program name exists if not create
    'Add the program number to the program long name record
    Dim ProgNbr As Integer

    ' Each lookup checks the cached list first and calls a stored procedure only for a name not
    ' yet seen on this host.
    ProgNbr = GetProgNumber(LogPrgName)

    'check if the database name exists if not create
    'Add the database number to the database long name record
    Dim DBNbr As Integer

    DBNbr = GetDBNumber(LogDBName)

    ' A new connection is opened and closed for every entry record.
    Dim sqlConnection11 As New SqlConnection(DBConString)
    sqlConnection11.Open()

    Dim sqlCmd4 As New SqlCommand("AddEntryRecord", sqlConnection11)

    Try
      With sqlCmd4
        .CommandType = CommandType.StoredProcedure
        .Parameters.Add("@EntLogNbr", SqlDbType.BigInt).Value = LogNbr
        .Parameters.Add("@EntDateTime", SqlDbType.DateTime).Value = EntryDate
        .Parameters.Add("@EntMixNbr", SqlDbType.Int).Value = LogMix
        .Parameters.Add("@EntStkNbr", SqlDbType.Int).Value = LogStk
        .Parameters.Add("@EntProgNbr", SqlDbType.Int).Value = ProgNbr
        .Parameters.Add("@EntDBNbr", SqlDbType.Int).Value = DBNbr
        .Parameters.Add("@EntSubType", SqlDbType.Int).Value = LogRecType
        .Parameters.Add("@EntDMSIIVerb", SqlDbType.Int).Value = LogVerb
        .Parameters.Add("@EntResult", SqlDbType.BigInt).Value = LogResult
        .Parameters.Add("@EntStrNbr", SqlDbType.Int).Value = LogStrNbr
        .Parameters.Add("@EntStrName", SqlDbType.VarChar, 50).Value = LogStrName
        .Parameters.Add("@EntRSN", SqlDbType.BigInt).Value = LogRSN
        .Parameters.Add("@EntAFN", SqlDbType.BigInt).Value = LogAFN
        .Parameters.Add("@EntABSN", SqlDbType.BigInt).Value = LogABSN
        .Parameters.Add("@EntSection", SqlDbType.Int).Value = LogSection
        .Parameters.Add("@EntRecAddr", SqlDbType.BigInt).Value = LogRecAddr
        .Parameters.Add("@EntUsercode", SqlDbType.VarChar, 50).Value = DMSIIUserCode
        .Parameters.Add("@EntAccesscode", SqlDbType.VarChar, 50).Value = DMSIIAccessCode
        .Parameters.Add("@Result", SqlDbType.Int).Direction = Data.ParameterDirection.ReturnValue
      End With

      Dim ReturnCode As Integer
      Dim NumRecs As Integer

      NumRecs = sqlCmd4.ExecuteNonQuery()

      ReturnCode = sqlCmd4.Parameters("@Result").Value
      ' Only successful inserts are counted, so a failed insert later appears as a count mismatch at
      ' the trailer.
      If Not ReturnCode = 0 Then
        LoginDMS("ERROR - Type_1_35 Add Entry Record Result = " + ReturnCode.ToString)
      Else
        EntryCount = EntryCount + 1
      End If
    Finally
      sqlConnection11.Close()
    End Try
    sqlCmd4 = Nothing

    sqlConnection11 = Nothing

  End Sub

#End Region

#Region " Input Record Type 9 Processing"

  ''' <summary>
  ''' Finishes a log. If the log was skipped, it clears SkipRecords so that a later header in the
  ''' same file starts fresh. Otherwise it compares the trailer's count with EntryCount and writes
  ''' the begin date, end date and count to the log row.
  ''' </summary>
  Public Sub Type_9_99()

    'Check for skip records flag
    If SkipRecords Then
      'Clear the skip records flag
      SkipRecords = False

      'Display Skipped records statement
      LoginDMS("Notice -- Records skipped Extract Log previous entered")

      'Exit this routine
      Exit Sub
    End If

    ' The trailer's count is kept in a local of its own, so the lines-read total RecordCount stays
    ' unchanged.
    Dim LogCount As Long

    'Get the Count of Log Entry Detail Records
    LogCount = InputTokens(2)

    ' A mismatch is only reported, and UpdateLogRecord stores the trailer's count rather than
    ' EntryCount. For example, a trailer of 500 with 498 stored entries shows the message and
    ' writes 500.
    If Not EntryCount = LogCount Then
      MessageBox.Show("Count and Entry number are not equal" + vbCrLf +
                      "Log Count = " + LogCount.ToString + " Entry Count = " + EntryCount.ToString)
    End If

    Dim sqlConnection12 As New SqlConnection(DBConString)
    sqlConnection12.Open()

    Dim sqlCmd5 As New SqlCommand("UpdateLogRecord", sqlConnection12)

    With sqlCmd5
      .CommandType = CommandType.StoredProcedure
      .Parameters.Add("@LogNbr", SqlDbType.BigInt).Value = LogNbr
      .Parameters.Add("@LogBeginDateTime", SqlDbType.DateTime).Value = LogBeginDate
      .Parameters.Add("@LogEndDateTime", SqlDbType.DateTime).Value = LogEndDate
      .Parameters.Add("@LogCount", SqlDbType.BigInt).Value = LogCount
      .Parameters.Add("@Result", SqlDbType.Int).Direction = Data.ParameterDirection.ReturnValue
    End With

    Dim ReturnCode As Integer
    Dim NumRecs As Long

    NumRecs = sqlCmd5.ExecuteNonQuery()

    ReturnCode = sqlCmd5.Parameters("@Result").Value
    If Not ReturnCode = 0 Then
      LoginDMS("ERROR - Type_9_99 Update Log Record Result = " + ReturnCode.ToString)
    End If
    sqlConnection12.Close()

  End Sub

#End Region

#Region "Utility functions"

  ''' <summary>
  ''' Rebuilds DBEntries and ProgEntries from the Databases and Programs rows for HostName, keyed by
  ''' name. It must run after HostName is set and before any entry record looks up a number.
  ''' </summary>
  Public Sub SetupLists()

    'Open a connection to the Database
    Dim sqlConnection5 As SqlConnection
    Dim sqlCmd3 As SqlCommand
    Dim MyReader As SqlDataReader = Nothing

    sqlConnection5 = New SqlConnection(DBConString)
    sqlConnection5.Open()

    'Create instances of the SortedList Class
    DBEntries = New System.Collections.SortedList
    ProgEntries = New System.Collections.SortedList

    Dim SQLstr As String

    SQLstr = "Select DBNbr, DBName, DBHost from Databases " +
             "Where DBHost = @DBHost"

    sqlCmd3 = New SqlCommand(SQLstr, sqlConnection5)

    With sqlCmd3
      .CommandType = CommandType.Text
      .Parameters.Add("@DBHost", SqlDbType.VarChar, 50).Value = HostName
    End With

    MyReader = sqlCmd3.ExecuteReader()
    Dim DBNbr As Integer
    Dim NewDB As DBEntry
    Dim DBName As String

    If MyReader.HasRows Then
      Do While MyReader.Read()

        DBNbr = MyReader("DBNbr")
        ' SortedList.Add throws ArgumentException on a duplicate key, so two rows with the same
        ' name on one host stop the list build.
        DBName = MyReader("DBName")

        'Add the Host Name to the Database entry
        NewDB = New DBEntry(DBNbr, DBName, HostName)

        'Append new entry to Database list
        DBEntries.Add(DBName, NewDB)

      Loop
    End If

    MyReader.Close()

    sqlConnection5.Close()
    MyReader = Nothing
    sqlCmd3 = Nothing
    sqlConnection5 = Nothing

    'Read the Programs on this Host

    sqlConnection5 = New SqlConnection(DBConString)
    sqlConnection5.Open()

    SQLstr = "Select ProgNbr, ProgName, ProgHost from Programs " +
             "Where ProgHost = @ProgHost"

    sqlCmd3 = New SqlCommand(SQLstr, sqlConnection5)

    With sqlCmd3
      .CommandType = CommandType.Text
      .Parameters.Add("@ProgHost", SqlDbType.VarChar, 50).Value = HostName
    End With

    Try
      MyReader = sqlCmd3.ExecuteReader()
    Catch ex As Exception
      ' Without the host's programs the load cannot go on, as when the database list fails above.
      MessageBox.Show(ex.ToString)
      sqlConnection5.Close()
      Throw
    End Try

    Dim ProgNbr As Integer
    Dim NewProg As ProgEntry
    Dim ProgName As String

    If MyReader.HasRows Then
      Do While MyReader.Read()

        ProgNbr = MyReader("ProgNbr")
        ProgName = MyReader("ProgName")

        'Append new entry to Program list
        NewProg = New ProgEntry(ProgNbr, ProgName, HostName)
        ' Programs are keyed by name just like databases, so GetProgNumber finds them with
        ' IndexOfKey.
        ProgEntries.Add(ProgName, NewProg)

      Loop
    End If

    MyReader.Close()
    sqlConnection5.Close()

  End Sub

  Public Function GetDBNumber(ByVal DBName As String) As Integer

    'Check if the Database name entry has already been created

    Dim DBidx As Integer

    DBidx = DBEntries.IndexOfKey(DBName)

    If DBidx <> -1 Then

      Dim MyDBEntry As DBEntry

      'The DBname entry was previously created. Get the associated database number
      MyDBEntry = DBEntries.GetByIndex(DBidx)

      'Set the Database number
      Return MyDBEntry.DBNbr

    End If

    'Not in list of Databases Add database thru a Stored Proc and get a DBNumber
    Dim MyDBconnection1 As New SqlConnection(DBConString)
    MyDBconnection1.Open()

    Dim MyCommand1 As New SqlCommand("AddDBRecord", MyDBconnection1)

    With MyCommand1
      .CommandType = CommandType.StoredProcedure
      .Parameters.Add("@DBName", SqlDbType.VarChar, 50).Value = DBName
      .Parameters.Add("@DBHost", SqlDbType.VarChar, 50).Value = HostName
      .Parameters.Add("@DBNbr", SqlDbType.Int).Direction = Data.ParameterDirection.Output
      .Parameters.Add("@Result", SqlDbType.Int).Direction = Data.ParameterDirection.ReturnValue
    End With

    Dim ReturnCode As Integer
    Dim NumRecs As Integer

    NumRecs = MyCommand1.ExecuteNonQuery()

    ReturnCode = MyCommand1.Parameters("@Result").Value
    If Not ReturnCode = 0 Then
      LoginDMS("ERROR - Type_1_35 Add Database Record Result = " + ReturnCode.ToString)
    End If

    ' DBidx is reused here to hold the new database number, not a list index.
    DBidx = MyCommand1.Parameters("@DBNbr").Value

    MyDBconnection1.Close()

    'Add new entry to the the Databases List
    Dim NewDB As DBEntry

    NewDB = New DBEntry(DBidx, DBName, HostName)

    DBEntries.Add(DBName, NewDB)

    Return DBidx

  End Function

  Public Function GetProgNumber(ByVal ProgName As String) As Integer

    'Check if the Program name entry has already been created

    Dim ProgIdx As Integer

    ProgIdx = ProgEntries.IndexOfKey(ProgName)

    If ProgIdx <> -1 Then

      Dim myProgEntry As ProgEntry

      'The ProgName entry was previously created. Get the associated program number
      myProgEntry = ProgEntries.GetByIndex(ProgIdx)

      'Set the Program Number
      Return myProgEntry.ProgNbr

    End If

    'Not in list of programs Add program through a stored proc and get a ProgNumber

    Dim MyProgconnection1 As New SqlConnection(DBConString)
    MyProgconnection1.Open()

    Dim MyCommand1 As New SqlCommand("AddProgRecord", MyProgconnection1)

    With MyCommand1
      .CommandType = CommandType.StoredProcedure
      .Parameters.Add("@ProgName", SqlDbType.VarChar, 250).Value = ProgName
      .Parameters.Add("@ProgHost", SqlDbType.VarChar, 50).Value = HostName
      .Parameters.Add("@ProgNbr", SqlDbType.Int).Direction = Data.ParameterDirection.Output
      .Parameters.Add("@Result", SqlDbType.Int).Direction = Data.ParameterDirection.ReturnValue
    End With

    Dim ReturnCode As Integer
    Dim NumRecs As Integer

    NumRecs = MyCommand1.ExecuteNonQuery()

    ReturnCode = MyCommand1.Parameters("@Result").Value
    If Not ReturnCode = 0 Then
      LoginDMS("ERROR - Type_1_35 Add Program Record Result = " + ReturnCode.ToString)
    End If

    ' ProgIdx is likewise reused to hold the new program number returned by the procedure.
    ProgIdx = MyCommand1.Parameters("@ProgNbr").Value

    MyProgconnection1.Close()

    'Add new entry to the the Program List
    Dim NewProg As ProgEntry

    NewProg = New ProgEntry(ProgIdx, ProgName, HostName)

    ProgEntries.Add(ProgName, NewProg)

    Return ProgIdx

  End Function

#End Region

End Module
End Namespace
