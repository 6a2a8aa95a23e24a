' Test fixture: starts the SQL Server stand-in (stubs/SqlServer, built beforehand) with "dotnet" on a
' free loopback port, with a new temporary data folder and the given database scripts; Dispose stops
' it and deletes the folder. Built as its own library for the test projects that need a database.
Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Class SqlStandIn
    Implements IDisposable

    Private ReadOnly Server As Process
    Private ReadOnly DataFolder As String
    Private ReadOnly FirstDatabase As String
    Private ReadOnly Errors As New System.Text.StringBuilder
    Public ReadOnly Port As Integer

    ''' <summary>Starts the stand-in with database name / script path pairs, e.g. ("AccessLog", "x/AccessLog.sql").</summary>
    Public Sub New(ParamArray nameAndScript As String())
        Dim dir As New DirectoryInfo(Path.GetDirectoryName(GetType(SqlStandIn).Assembly.Location))
        While dir IsNot Nothing AndAlso Not Directory.Exists(Path.Combine(dir.FullName, "stubs", "SqlServer"))
            dir = dir.Parent
        End While
        If dir Is Nothing Then Throw New FileNotFoundException("stubs/SqlServer not found above " & GetType(SqlStandIn).Assembly.Location)
        Dim dll As String = Path.Combine(dir.FullName, "stubs", "SqlServer", "bin", "Debug", "net10.0", "SqlServer.dll")
        Dim free As New TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Port = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        DataFolder = Path.Combine(Path.GetTempPath(), "sqlstandin-" & Guid.NewGuid().ToString("N"))
        FirstDatabase = nameAndScript(0)
        Dim args As String = """" & dll & """ --port " & Port & " --data """ & DataFolder & """"
        For i As Integer = 0 To nameAndScript.Length - 2 Step 2
            args &= " """ & nameAndScript(i) & "=" & Path.GetFullPath(nameAndScript(i + 1)) & """"
        Next
        Dim psi As New ProcessStartInfo("dotnet", args) With {.UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True}
        Server = Process.Start(psi)
        ' Both outputs are drained so a chatty stand-in never blocks on a full pipe.
        AddHandler Server.ErrorDataReceived, Sub(s, e) AddError(e.Data)
        Server.BeginOutputReadLine()
        Server.BeginErrorReadLine()
        ' Wait until it accepts connections, or report why it stopped.
        Dim until As Date = Now.AddSeconds(30)
        Do
            If Server.HasExited Then
                Server.WaitForExit()
                Throw New InvalidOperationException("SQL stand-in stopped: " & Errors.ToString())
            End If
            Try
                Using c As New TcpClient()
                    c.Connect(IPAddress.Loopback, Port)
                End Using
                Exit Do
            Catch ex As SocketException
                If Now > until Then Throw New TimeoutException("SQL stand-in did not start on port " & Port)
                Thread.Sleep(100)
            End Try
        Loop
    End Sub

    Private Sub AddError(line As String)
        SyncLock Errors
            Errors.AppendLine(line)
        End SyncLock
    End Sub

    ''' <summary>Connection string to the first database given.</summary>
    Public ReadOnly Property ConnectionString As String
        Get
            Return ConnectionStringFor(FirstDatabase)
        End Get
    End Property

    Public Function ConnectionStringFor(database As String) As String
        Return "Data Source=localhost," & Port & ";Initial Catalog=" & database & ";User ID=dba;Password=dba"
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            If Not Server.HasExited Then Server.Kill()
            Server.WaitForExit(5000)
        Catch ex As InvalidOperationException
        End Try
        Try
            Directory.Delete(DataFolder, True)
        Catch ex As IOException
        End Try
    End Sub
End Class
