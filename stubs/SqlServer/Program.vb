' Stands in for Microsoft SQL Server: a TDS listener on loopback that Mono's System.Data.SqlClient
' connects to, running each database's T-SQL script and the programs' SQL on SQLite.
'   dotnet SqlServer.dll [--port 1433] [--data <folder>] <DatabaseName>=<script.sql> ...
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Reads --port, --data and Name=script arguments (any other argument, or none, prints usage and
''' returns 2), opens one SqlDatabase per script as &lt;name&gt;.db in the data folder, then serves
''' each loopback connection, IPv4 and where possible IPv6, with a TdsSession on its own background
''' thread.
''' </summary>
Module Program
    Function Main(args As String()) As Integer
        Dim port As Integer = 1433
        Dim data As String = Path.Combine(AppContext.BaseDirectory, "Data")
        Dim scripts As New List(Of String())
        Dim i As Integer = 0
        While i < args.Length
            If args(i) = "--port" AndAlso i + 1 < args.Length Then
                port = CInt(args(i + 1))
                i += 1
            ElseIf args(i) = "--data" AndAlso i + 1 < args.Length Then
                data = args(i + 1)
                i += 1
            ElseIf args(i).Contains("="c) Then
                scripts.Add(args(i).Split({"="c}, 2))
            Else
                scripts.Clear()
                Exit While
            End If
            i += 1
        End While
        If scripts.Count = 0 Then
            Console.Error.WriteLine("usage: dotnet SqlServer.dll [--port 1433] [--data <folder>] <DatabaseName>=<script.sql> ...")
            Return 2
        End If
        Directory.CreateDirectory(data)
        Dim dbs As New Dictionary(Of String, SqlDatabase)(StringComparer.OrdinalIgnoreCase)
        Try
            For Each s As String() In scripts
                dbs(s(0)) = New SqlDatabase(s(0), Path.Combine(data, s(0) & ".db"), s(1))
            Next
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Return 1
        End Try
        ' "localhost" may resolve to either loopback address, so both listen.
        Dim listeners As New List(Of TcpListener) From {New TcpListener(IPAddress.Loopback, port)}
        Try
            listeners(0).Start()
        Catch ex As SocketException
            Console.Error.WriteLine("Port " & port & ": " & ex.Message)
            Return 1
        End Try
        Try
            Dim v6 As New TcpListener(IPAddress.IPv6Loopback, port)
            v6.Start()
            listeners.Add(v6)
        Catch ex As SocketException
        End Try
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & port & ", databases " & String.Join(", ", dbs.Keys) & " in " & data)
        For Each l As TcpListener In listeners
            Dim listener As TcpListener = l
            Dim t As New Thread(Sub() Accept(listener, dbs)) With {.IsBackground = True}
            t.Start()
        Next
        Thread.Sleep(Timeout.Infinite)
        Return 0
    End Function

    ''' <summary>Accepts connections, one thread each.</summary>
    Private Sub Accept(listener As TcpListener, dbs As Dictionary(Of String, SqlDatabase))
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            client.NoDelay = True
            Dim t As New Thread(AddressOf New TdsSession(client, dbs).Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub
End Module
