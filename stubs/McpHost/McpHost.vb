' Stands in for the monitor agent on the MCP host that Monitor600 connects to: a plain stand-in that
' serves the databases of its data file, with counters that grow with the time since each database was
' first opened here.
'
' Usage: McpHost.exe [port] [data file]      (port 33333 and McpHost.dat beside the exe by default)
'
' Protocol, kept the same as Monitor600's HostComm: text lines of comma-separated tokens, always led by
' 0 MsgID, 1 RecType, 2 MsgType, 3 DBId. The client numbers its requests and the host echoes the number;
' every reply ends with an EN record, or is one ER record instead.
'
'   request     MsgID,RQ,OPEN,0,DBName,Family        DBName as SelectedDBName, e.g. *PAYROLL
'               MsgID,RQ,DYN|LOG|PHY|USE|CLOSE,DBId
'   OPEN        MsgID,ST,OPEN,DBId,Struct#,Name,Type,BlockSize,BlockFactor   one per structure
'   DYN         MsgID,DY,DYN,DBId,OpenDateTime,StatsStart (both yyyyMMddHHmmss),Inquiry,Update,
'               AllowedCore,MaxCore,CurrentCore,MaxBuffers,OverlayGoal,OverlayRate,AllowedResident,
'               ResidentCurrent,ForcedOverlays,NormalOverlays,AFN,ABSN,AuditWrites,AuditWaitTime,
'               TransactionCount,SyncPoints,ControlPoints,AuditBlockSize,AvgBlockSize,CPTime,
'               CPFlushedBuffs,BTRWaits,BTRWaitTime                  (numbers with a "." decimal point)
'   LOG         MsgID,SR,LOG,DBId,Struct#,Sec#,Finds,Adds,Changes,Deletes[,ControlChanges]
'               (ControlChanges for data sets, Type 2, only)
'   PHY         MsgID,SR,PHY,DBId,Struct#,Sec#,Reads,Writes,ReadIOW,WriteIOW,IOTime,ReadAhead,WriteAhead
'   USE         MsgID,SR,USE,DBId,Struct#,Sec#,Random,Serial,Buffers,BigBuffers,Inquiry,Update
'               (one SR record per structure section, whole numbers)
'   end         MsgID,EN,MsgType,DBId,RecordCount
'   error       MsgID,ER,MsgType,DBId,Text
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

Module McpHost

    ''' <summary>
    ''' A database of the data file: its structure lines and when it was first opened here.
    ''' </summary>
    Private Class Database
        Friend Name, Family As String
        Friend Structures As New List(Of String())
        Friend Opened As Date = Date.MinValue
    End Class

    Private Databases As New List(Of Database)

    Sub Main(ByVal Args() As String)
        Dim Port As Integer = If(Args.Length > 0, Integer.Parse(Args(0)), 33333)
        Dim DataFile As String = If(Args.Length > 1, Args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "McpHost.dat"))

        For Each Line As String In File.ReadAllLines(DataFile)
            Dim Fields() As String = Line.Split(","c)
            If Fields(0) = "DATABASE" Then Databases.Add(New Database With {.Name = Fields(1), .Family = Fields(2)})
            If Fields(0) = "STRUCTURE" Then Databases(Databases.Count - 1).Structures.Add(Fields)
        Next
        Dim Listener As New TcpListener(IPAddress.Loopback, Port)
        Listener.Start()
        Console.WriteLine("McpHost listening on 127.0.0.1:" & Port & " with " & Databases.Count & " databases")
        Do
            Dim Client As TcpClient = Listener.AcceptTcpClient()
            Dim Worker As New Threading.Thread(Sub() Serve(Client))
            Worker.IsBackground = True
            Worker.Start()
        Loop
    End Sub

    ''' <summary>
    ''' Answers one connection's requests until the client goes away.
    ''' </summary>
    Private Sub Serve(ByVal Client As TcpClient)
        Dim Db As Database = Nothing
        Dim Line As String
        Try
            Using Client
                Dim Reader As New StreamReader(Client.GetStream)
                Dim Writer As New StreamWriter(Client.GetStream)
                Line = Reader.ReadLine()
                Do While Line IsNot Nothing
                    Dim Tokens() As String = Line.Split(","c)
                    If Tokens(2) = "OPEN" Then
                        Db = Databases.Find(Function(d) String.Equals(d.Name, Tokens(4), StringComparison.OrdinalIgnoreCase) And
                                                String.Equals(d.Family, Tokens(5), StringComparison.OrdinalIgnoreCase))
                    End If
                    Writer.Write(Answer(Tokens, Db))
                    Writer.Flush()
                    If Tokens(2) = "CLOSE" Then Db = Nothing
                    Line = Reader.ReadLine()
                Loop
            End Using
        Catch ex As IOException
            ' The client went away.
        End Try
    End Sub

    ''' <summary>
    ''' The reply lines to one request.
    ''' </summary>
    Private Function Answer(ByVal Tokens() As String, ByVal Db As Database) As String
        Dim Head As String = Tokens(0) & ","
        Dim MsgType As String = Tokens(2)
        Dim DBId As String = (Databases.IndexOf(Db) + 1).ToString
        Dim Out As New Text.StringBuilder
        Dim Count As Integer = 0

        If Db Is Nothing Then
            If MsgType = "OPEN" Then Return Head & "ER,OPEN,0,Database " & Tokens(4) & " on " & Tokens(5) & " is not known to this host" & vbCrLf
            Return Head & "ER," & MsgType & ",0,No database is open" & vbCrLf
        End If
        If MsgType = "OPEN" And Db.Opened = Date.MinValue Then Db.Opened = Date.Now
        ' Whole seconds since the database was first opened; every counter grows with it.
        Dim S As Long = CLng(Math.Floor(Date.Now.Subtract(Db.Opened).TotalSeconds))
        Dim Opened As String = Format(Db.Opened, "yyyyMMddHHmmss")

        Select Case MsgType
            Case "OPEN"
                For Each St() As String In Db.Structures
                    Out.Append(Head & "ST,OPEN," & DBId & "," & St(1) & "," & St(3) & "," & St(4) & "," & St(5) & "," & St(6) & vbCrLf)
                    Count += 1
                Next
            Case "DYN"
                Dim Values() As Object = {Opened, Opened, 3 + S \ 120 Mod 4, 2 + S \ 90 Mod 3, 50000000, 60000000, 20000000 + S * 1000 Mod 5000000,
                    4000, 0.5, 0.1 + (S Mod 60) / 1000, 10000000, 4000000 + S * 100 Mod 1000000, S \ 10, S * 2, 1 + S \ 3600, S * 4, S * 4,
                    S * 9, S * 3, S \ 60, S \ 30, 4096, 3000, S \ 15, S \ 100, S \ 20, S * 0.4}
                Out.Append(Head & "DY,DYN," & DBId)
                For Each V As Object In Values
                    Out.Append("," & Convert.ToString(V, Globalization.CultureInfo.InvariantCulture))
                Next
                Out.Append(vbCrLf)
                Count = 1
            Case "LOG", "PHY", "USE"
                For Each St() As String In Db.Structures
                    For Section As Integer = 1 To Integer.Parse(St(2))
                        Out.Append(Head & "SR," & MsgType & "," & DBId & "," & St(1) & "," & Section & Statistics(MsgType, St, Section, S) & vbCrLf)
                        Count += 1
                    Next
                Next
            Case "CLOSE"
            Case Else
                Return Head & "ER," & MsgType & "," & DBId & ",Unknown request" & vbCrLf
        End Select
        Return Out.ToString & Head & "EN," & MsgType & "," & DBId & "," & Count & vbCrLf
    End Function

    ''' <summary>
    ''' The counts of one structure section after S seconds, each at its own steady rate.
    ''' </summary>
    Private Function Statistics(ByVal MsgType As String, ByVal St() As String, ByVal Section As Integer, ByVal S As Long) As String
        Dim Number As Integer = Integer.Parse(St(1))
        Dim R As Long = (Number * 7 + Section * 3) Mod 23 + 1
        Dim Counts() As Long
        Select Case MsgType
            Case "LOG"
                Counts = {S * R * 5, S * R \ 3, S * R \ 2, S * R \ 7}
                If St(4) = "2" Then Counts = {S * R * 5, S * R \ 3, S * R \ 2, S * R \ 7, S * R \ 11}
            Case "PHY"
                Counts = {S * R * 2, S * R, S * R * 2 * (2 + Number Mod 3), S * R * (3 + Section), S * R * 3 \ 2, S * R \ 2, S * R \ 5}
            Case Else
                Counts = {1 + (R + S \ 30) Mod 5, (Number + S \ 60) Mod 3, Integer.Parse(St(6)) * 2 + (S \ 10 + R) Mod 20,
                          (S \ 20 + Number) Mod 4, 1 + R Mod 4, R Mod 3}
        End Select
        Return "," & String.Join(",", Counts)
    End Function

End Module
