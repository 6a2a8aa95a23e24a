' Stands in for Microsoft SQL Server: one client connection speaking TDS 7.4 (pre-login without
' encryption, LOGIN7, SQL batches, RPC calls by name and sp_executesql). Requests run one at a
' time per database; the reply is built in memory and sent after the database is free again.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions

Public Class TdsSession
    Private ReadOnly Client As TcpClient
    Private ReadOnly Net As NetworkStream
    Private ReadOnly Databases As Dictionary(Of String, SqlDatabase)
    Private Db As SqlDatabase
    Private PacketSize As Integer = 4096

    Public Sub New(tcp As TcpClient, dbs As Dictionary(Of String, SqlDatabase))
        Client = tcp
        Net = tcp.GetStream()
        Databases = dbs
    End Sub

    ''' <summary>Answers requests until the client closes the connection.</summary>
    Public Sub Run()
        Try
            Do
                Dim type As Integer
                Dim msg As Byte() = ReadMessage(type)
                If msg Is Nothing Then Exit Do
                Dim w As New TdsWriter
                Select Case type
                    Case &H12 : PreLogin(w)
                    Case &H10 : Login(msg, w)
                    Case &H1, &H3 : Request(type, msg, w)
                    Case &H6 : w.DoneToken(TdsWriter.Done, &H20, 0, 0)
                    Case Else
                        w.ErrorToken(40000, 16, "The stand-in does not handle TDS message type " & type & ".", "")
                        w.DoneToken(TdsWriter.Done, TdsWriter.DoneError, 0, 0)
                End Select
                Send(w.Buf.ToArray())
                ' The login reply still goes in packets of the old size; everything after it in 8000-byte packets.
                If type = &H10 AndAlso Db IsNot Nothing Then PacketSize = 8000
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine("Connection error: " & ex.ToString())
        Finally
            Client.Close()
        End Try
    End Sub

    ''' <summary>Reads packets until end of message; Nothing when the client has gone.</summary>
    Private Function ReadMessage(ByRef type As Integer) As Byte()
        Dim body As New MemoryStream
        Dim head(7) As Byte
        Do
            If Not ReadFully(head, 8) Then Return Nothing
            type = head(0)
            Dim len As Integer = head(2) * 256 + head(3) - 8
            Dim data(len - 1) As Byte
            If Not ReadFully(data, len) Then Return Nothing
            body.Write(data, 0, len)
            ' Only the end-of-message bit of the status byte is checked. The reset-connection bits
            ' are ignored, so the chosen database and other session state carry over. SQL Server
            ' would reset the session before running that request.
            If (head(1) And 1) = 1 Then Return body.ToArray()
        Loop
    End Function

    Private Function ReadFully(buf As Byte(), count As Integer) As Boolean
        Dim got As Integer = 0
        While got < count
            Dim n As Integer = Net.Read(buf, got, count - got)
            If n <= 0 Then Return False
            got += n
        End While
        Return True
    End Function

    ''' <summary>Sends a reply as tabular-result packets of the agreed size.</summary>
    Private Sub Send(data As Byte())
        Dim pos As Integer = 0
        Dim id As Integer = 1
        Do
            Dim n As Integer = Math.Min(PacketSize - 8, data.Length - pos)
            Dim last As Boolean = pos + n >= data.Length
            Dim p(n + 7) As Byte
            p(0) = 4
            p(1) = If(last, 1, 0)
            p(2) = CByte((n + 8) >> 8)
            p(3) = CByte((n + 8) And 255)
            p(6) = CByte(id And 255)
            Array.Copy(data, pos, p, 8, n)
            Net.Write(p, 0, p.Length)
            pos += n
            id += 1
            If last Then Exit Do
        Loop
    End Sub

    ''' <summary>Pre-login reply: version, no encryption available, no MARS.</summary>
    Private Sub PreLogin(w As TdsWriter)
        ' Option, offset and length of VERSION, ENCRYPTION, INSTOPT, THREADID, MARS; then their data.
        w.Raw({0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 0, 4, 0, 34, 0, 1, &HFF,
               15, 0, 7, &HD0, 0, 0, 2, 0, 0})
    End Sub

    ''' <summary>LOGIN7: any user and password; the database named in the login, else the first one.</summary>
    Private Sub Login(msg As Byte(), w As TdsWriter)
        Dim dbName As String = Encoding.Unicode.GetString(msg, BitConverter.ToUInt16(msg, 68), BitConverter.ToUInt16(msg, 70) * 2)
        If dbName = "" Then
            Db = Databases.Values.First()
        ElseIf Not Databases.TryGetValue(dbName, Db) Then
            w.ErrorToken(4060, 11, "Cannot open database """ & dbName & """ requested by the login. The login failed.", "")
            w.DoneToken(TdsWriter.Done, TdsWriter.DoneError, 0, 0)
            Return
        End If
        w.EnvChange(1, Db.Name, "master")
        w.U8(&HE3) : w.U16(8) : w.U8(7) : w.U8(5) : w.Raw(TdsType.Latin1) : w.U8(0)
        Dim prog As String = "Microsoft SQL Server"
        ' LOGINACK always reports TDS 7.4 and one fixed server version, whatever TDS version the
        ' client's LOGIN7 asked for. SQL Server answers with the version it negotiated and its own
        ' build.
        w.U8(&HAD) : w.U16(10 + prog.Length * 2) : w.U8(1) : w.Raw({&H74, 0, 0, 4}) : w.BVarChar(prog) : w.Raw({15, 0, 7, &HD0})
        ' This always announces an 8000-byte packet size and ignores the size the client requested
        ' in LOGIN7. SQL Server uses the client's requested size within its configured limits.
        w.EnvChange(4, "8000", "4096")
        w.DoneToken(TdsWriter.Done, 0, 0, 0)
    End Sub

    ''' <summary>A SQL batch or an RPC; any error goes back as an ERROR token and ends the request.</summary>
    Private Sub Request(type As Integer, msg As Byte(), w As TdsWriter)
        Dim r As New BinaryReader(New MemoryStream(msg))
        r.ReadBytes(r.ReadInt32() - 4) ' ALL_HEADERS
        Dim procName As String = ""
        Dim done As Byte = If(type = 1, TdsWriter.Done, TdsWriter.DoneProc)
        SyncLock Db
            Dim run As New Runner(Db, w, type = 3)
            run.UseDb = Sub(name)
                            Dim other As SqlDatabase = Nothing
                            If Not Databases.TryGetValue(name, other) Then Throw New SqlError(911, "Database '" & name & "' does not exist.")
                            w.EnvChange(1, other.Name, Db.Name)
                            Db = other
                        End Sub
            Try
                If type = 1 Then
                    Dim sql As String = Encoding.Unicode.GetString(r.ReadBytes(CInt(r.BaseStream.Length - r.BaseStream.Position)))
                    Dim t As List(Of Tok) = Tokens(sql)
                    If Not Db.RunDdl(t) Then run.Exec(Parse(t))
                    w.Finish()
                Else
                    Rpc(r, run, procName)
                End If
            Catch ex As Exception
                Dim se As SqlError = TryCast(ex, SqlError)
                Dim number As Integer = If(se IsNot Nothing, se.Number, If(TypeOf ex Is Microsoft.Data.Sqlite.SqliteException, 102, 50000))
                Dim text As String = ex.Message
                ' SQLite's words for a missing table or column, as SQL Server numbers and words them.
                Dim m As Match = Regex.Match(text, "no such (table|column): (?:\w+\.)?(\w+)")
                If m.Success Then
                    number = If(m.Groups(1).Value = "table", 208, 207)
                    text = "Invalid " & If(number = 208, "object", "column") & " name '" & m.Groups(2).Value & "'."
                End If
                w.ErrorToken(number, 16, text, procName)
                w.DoneToken(done, TdsWriter.DoneError, 0, 0)
            End Try
        End SyncLock
    End Sub


    ''' <summary>RPC: a stored procedure by name, or sp_executesql (by name or ProcID 10).</summary>
    Private Sub Rpc(r As BinaryReader, run As Runner, ByRef procName As String)
        Dim nameLen As Integer = r.ReadUInt16()
        If nameLen = &HFFFF Then
            Dim id As Integer = r.ReadUInt16()
            If id <> 10 Then Throw New SqlError(2812, "Could not find stored procedure with ID " & id & ".")
            procName = "sp_executesql"
        Else
            procName = Encoding.Unicode.GetString(r.ReadBytes(nameLen * 2))
            Dim dot As Integer = procName.LastIndexOf("."c)
            procName = procName.Substring(dot + 1).Trim("[]".ToCharArray())
        End If
        ' The RPC option flags are read and dropped, whereas SQL Server acts on them, for example
        ' recompiling or leaving out result metadata.
        r.ReadUInt16() ' option flags
        Dim names As New List(Of String)
        Dim types As New List(Of TdsType)
        Dim outs As New List(Of Boolean)
        Dim values As New List(Of KeyValuePair(Of String, Object))
        While r.BaseStream.Position < r.BaseStream.Length
            Dim name As String = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2))
            Dim status As Integer = r.ReadByte()
            Dim t As TdsType = ReadType(r)
            names.Add(name)
            types.Add(t)
            outs.Add((status And 1) = 1)
            values.Add(New KeyValuePair(Of String, Object)(name, ReadValue(r, t)))
        End While
        If procName.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            ' Parameters from the third one onward become variables, typed by the TDS type each
            ' was sent with. The second parameter, the declaration list, is never parsed. SQL
            ' Server takes the parameter types from that list.
            For n As Integer = 2 To values.Count - 1
                run.Vars(names(n)) = New VarSlot With {.Type = types(n).TypeName(), .Value = Runner.Coerce(values(n).Value, types(n).TypeName())}
            Next
            run.Exec(Parse(Tokens(CStr(values(0).Value))))
        Else
            Dim p As Proc = Nothing
            If Not Db.Procs.TryGetValue(procName, p) Then Throw New SqlError(2812, "Could not find stored procedure '" & procName & "'.")
            run.CallProc(p, values)
        End If
        run.Out.ReturnStatus(run.ReturnStatus)
        For n As Integer = 0 To names.Count - 1
            If Not outs(n) Then Continue For
            Dim v As VarSlot = Nothing
            Dim value As Object = If(run.Vars.TryGetValue(names(n), v), v.Value, values(n).Value)
            run.Out.ReturnValue(n, names(n), types(n), ToType(value, types(n)))
        Next
        run.Out.DoneToken(TdsWriter.DoneProc, 0, 0, 0)
    End Sub

    ''' <summary>A stored value as the .NET value of the TDS type an output parameter was sent with.</summary>
    Private Shared Function ToType(v As Object, t As TdsType) As Object
        Select Case t.Code
            Case &H26 : Return Runner.ToClient(v, "bigint")
            Case &H68 : Return Runner.ToClient(v, "bit")
            Case &H6D : Return Runner.ToClient(v, "float")
            Case &H6F : Return Runner.ToClient(v, "datetime")
            Case &HA5, &HAD : Return v
        End Select
        Return Runner.ToClient(v, "varchar")
    End Function

    Private Shared Function ReadType(r As BinaryReader) As TdsType
        Dim t As New TdsType With {.Code = r.ReadByte()}
        Select Case t.Code
            Case &H26, &H68, &H6D, &H6F : t.Size = r.ReadByte()
            Case &HA7, &HAF, &HE7, &HEF : t.Size = r.ReadUInt16() : t.Collation = r.ReadBytes(5)
            Case &HA5, &HAD : t.Size = r.ReadUInt16()
            Case &H23, &H63 : t.Size = r.ReadInt32() : t.Collation = r.ReadBytes(5)
            Case Else : Throw New SqlError(8016, "The stand-in does not take parameters of TDS type 0x" & t.Code.ToString("X2") & ".")
        End Select
        Return t
    End Function

    Private Shared Function ReadValue(r As BinaryReader, t As TdsType) As Object
        Select Case t.Code
            Case &HA7, &HAF, &HE7, &HEF, &HA5, &HAD, &H23, &H63
                Dim bytes As Byte()
                If t.Code = &H23 OrElse t.Code = &H63 Then
                    ' TEXT / NTEXT: a four-byte length.
                    Dim n As Integer = r.ReadInt32()
                    If n = -1 Then Return Nothing
                    bytes = r.ReadBytes(n)
                ElseIf t.Size = &HFFFF Then
                    ' (max) types come in chunks.
                    If r.ReadUInt64() = ULong.MaxValue Then Return Nothing
                    Dim all As New MemoryStream
                    Do
                        Dim n As Integer = r.ReadInt32()
                        If n = 0 Then Exit Do
                        all.Write(r.ReadBytes(n), 0, n)
                    Loop
                    bytes = all.ToArray()
                Else
                    Dim n As Integer = r.ReadUInt16()
                    If n = &HFFFF Then Return Nothing
                    bytes = r.ReadBytes(n)
                End If
                If t.Code = &HA5 OrElse t.Code = &HAD Then Return bytes
                Return If(t.Code = &HE7 OrElse t.Code = &HEF OrElse t.Code = &H63, Encoding.Unicode.GetString(bytes), TdsWriter.Ansi.GetString(bytes))
        End Select
        Dim len As Integer = r.ReadByte()
        If len = 0 Then Return Nothing
        Dim b As Byte() = r.ReadBytes(len)
        Select Case t.Code
            Case &H26
                Select Case len
                    Case 1 : Return CLng(b(0))
                    Case 2 : Return CLng(BitConverter.ToInt16(b, 0))
                    Case 4 : Return CLng(BitConverter.ToInt32(b, 0))
                    Case Else : Return BitConverter.ToInt64(b, 0)
                End Select
            Case &H68 : Return b(0) <> 0
            Case &H6D : Return If(len = 4, CDbl(BitConverter.ToSingle(b, 0)), BitConverter.ToDouble(b, 0))
            Case Else : Return #1/1/1900#.AddDays(BitConverter.ToInt32(b, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(b, 4) / 0.3))
        End Select
    End Function
End Class
