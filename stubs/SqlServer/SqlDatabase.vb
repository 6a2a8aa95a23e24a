' Stands in for Microsoft SQL Server: one database. Its rows live in a SQLite file; at every start
' the database's T-SQL script is read again: tables it lacks are created, its stored procedures are
' kept in memory, and its other statements run only when the file is new.
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

''' <summary>A parameter of a stored procedure.</summary>
Public Class ProcParam
    Public Name As String
    Public Type As String
    Public DefaultToks As List(Of Tok)
    Public IsOut As Boolean
End Class

''' <summary>A stored procedure from the script: its parameters and parsed body.</summary>
Public Class Proc
    Public Name As String
    Public Params As New List(Of ProcParam)
    Public Body As List(Of Stmt)
End Class

Public Class SqlDatabase
    Public Name As String
    Public Conn As SqliteConnection
    Public ReadOnly Procs As New Dictionary(Of String, Proc)(StringComparer.OrdinalIgnoreCase)
    ' Declared T-SQL type of each column, by table and column: SQLite keeps only a loose affinity.
    Private ReadOnly ColTypes As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly CharCols As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

    Public Sub New(dbName As String, file As String, script As String)
        Name = dbName
        Dim isNew As Boolean = Not System.IO.File.Exists(file)
        Conn = New SqliteConnection("Data Source=" & file)
        Conn.Open()
        Using cmd As SqliteCommand = Conn.CreateCommand()
            cmd.CommandText = "PRAGMA journal_mode=WAL; PRAGMA synchronous=NORMAL;"
            cmd.ExecuteNonQuery()
        End Using
        Dim n As Integer = 0
        For Each batch As String In Regex.Split(System.IO.File.ReadAllText(script), "^[ \t]*GO[ \t]*(?:--[^\n]*)?\r?$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
            n += 1
            Try
                Dim t As List(Of Tok) = Tokens(batch)
                If t.Count = 0 OrElse RunDdl(t) OrElse Not isNew Then Continue For
                Dim r As New Runner(Me, New TdsWriter(), False)
                r.Exec(Parser.Parse(t))
            Catch ex As Exception
                Throw New Exception(script & ", batch " & n & ": " & ex.Message, ex)
            End Try
        Next
    End Sub

    ''' <summary>The T-SQL type a table's column was declared with; Nothing when unknown.</summary>
    Public Function ColumnType(table As String, column As String) As String
        Dim t As String = Nothing
        ColTypes.TryGetValue(table & "." & column, t)
        Return t
    End Function

    ''' <summary>True when some table has a character column of this name (for string + string).</summary>
    Public Function IsCharColumn(column As String) As Boolean
        Return CharCols.Contains(column)
    End Function

    ''' <summary>A command on this database with every variable bound as a parameter.</summary>
    Public Function Command(sql As String, vars As Dictionary(Of String, VarSlot)) As SqliteCommand
        Dim cmd As SqliteCommand = Conn.CreateCommand()
        cmd.CommandText = sql
        If vars IsNot Nothing Then
            For Each v In vars
                If sql.IndexOf(Translator.ParamName(v.Key), StringComparison.Ordinal) >= 0 Then
                    cmd.Parameters.AddWithValue(Translator.ParamName(v.Key), If(v.Value.Value, DBNull.Value))
                End If
            Next
        End If
        Return cmd
    End Function

    ''' <summary>Runs CREATE TABLE / INDEX / PROCEDURE; False when the batch is none of these.</summary>
    Public Function RunDdl(t As List(Of Tok)) As Boolean
        If t.Count < 3 OrElse Not (t(0).IsWord("CREATE") OrElse t(0).IsWord("ALTER")) Then Return False
        Dim i As Integer = 1
        While t(i).IsWord("UNIQUE") OrElse t(i).IsWord("CLUSTERED") OrElse t(i).IsWord("NONCLUSTERED") : i += 1 : End While
        Select Case t(i).Upper
            Case "PROC", "PROCEDURE"
                i += 1
                Dim p As Proc = ParseProc(t, i)
                Procs(p.Name) = p
            Case "TABLE"
                i += 1
                CreateTable(t, i)
            Case "INDEX"
                Dim close As Integer = Closing(t, t.FindIndex(i, Function(x) x.Text = "("))
                Exec("CREATE " & If(t(1).IsWord("UNIQUE"), "UNIQUE ", "") & "INDEX IF NOT EXISTS " & New Translator().Run(t, i + 1, close + 1))
            Case Else
                Return False
        End Select
        Return True
    End Function

    Private Sub Exec(sql As String)
        Using cmd As SqliteCommand = Conn.CreateCommand()
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Reads a possibly qualified, bracketed object name and returns its last part.</summary>
    Private Shared Function ObjName(t As List(Of Tok), ByRef i As Integer) As String
        Dim n As String = t(i).Text.Trim("[]""".ToCharArray())
        i += 1
        While i + 1 < t.Count AndAlso t(i).Text = "."
            n = t(i + 1).Text.Trim("[]""".ToCharArray())
            i += 2
        End While
        Return n
    End Function

    ''' <summary>
    ''' CREATE TABLE in SQLite form: an IDENTITY column becomes INTEGER PRIMARY KEY AUTOINCREMENT,
    ''' character columns compare without case as SQL Server's usual collation does.
    ''' </summary>
    Private Sub CreateTable(t As List(Of Tok), i As Integer)
        Dim table As String = ObjName(t, i)
        Dim close As Integer = Closing(t, i)
        Dim cols As New List(Of String)
        Dim identity As String = Nothing
        Dim tr As New Translator With {.VarType = Function(v) Nothing}
        For Each part In SplitCommas(t, i + 1, close)
            Dim a As Integer = part(0)
            If t(a).IsWord("CONSTRAINT") Then a += 2
            If Array.IndexOf({"PRIMARY", "UNIQUE", "FOREIGN", "CHECK"}, t(a).Upper) >= 0 Then
                cols.Add(String.Join(" ", t.GetRange(a, part(1) - a).Where(Function(x) Not x.IsWord("CLUSTERED") AndAlso Not x.IsWord("NONCLUSTERED")).Select(Function(x) x.Text)))
                Continue For
            End If
            Dim col As String = t(a).Text.Trim("[]""".ToCharArray())
            Dim typeEnd As Integer = If(a + 2 < part(1) AndAlso t(a + 2).Text = "(", Closing(t, a + 2) + 1, a + 2)
            Dim type As String = Join(t, a + 1, typeEnd).Replace(" ", "").Trim("[]".ToCharArray()).ToUpperInvariant()
            ColTypes(table & "." & col) = type
            If Category(type) = "varchar" Then CharCols.Add(col)
            Dim rest As New List(Of Tok)
            Dim isIdentity As Boolean = False
            Dim j As Integer = typeEnd
            While j < part(1)
                If t(j).IsWord("IDENTITY") Then
                    isIdentity = True
                    If j + 1 < part(1) AndAlso t(j + 1).Text = "(" Then j = Closing(t, j + 1)
                ElseIf Not t(j).IsWord("CLUSTERED") AndAlso Not t(j).IsWord("NONCLUSTERED") Then
                    rest.Add(t(j))
                End If
                j += 1
            End While
            If isIdentity Then
                identity = col
                cols.Add(t(a).Text & " INTEGER PRIMARY KEY AUTOINCREMENT")
            Else
                cols.Add(t(a).Text & " " & Regex.Replace(type, "\(MAX\)", "") & " " & tr.Run(rest, 0, rest.Count) & If(Category(type) = "varchar", " COLLATE NOCASE", ""))
            End If
        Next
        If identity IsNot Nothing Then
            ' The identity column is already SQLite's key: a table key on it goes, another one becomes UNIQUE.
            For c As Integer = cols.Count - 1 To 0 Step -1
                Dim m As Match = Regex.Match(cols(c), "^PRIMARY\s+KEY\s*\((.*)\)$", RegexOptions.IgnoreCase)
                If Not m.Success Then Continue For
                If m.Groups(1).Value.Trim(" []".ToCharArray()).Equals(identity, StringComparison.OrdinalIgnoreCase) Then cols.RemoveAt(c) Else cols(c) = "UNIQUE (" & m.Groups(1).Value & ")"
            Next
        End If
        Exec("CREATE TABLE IF NOT EXISTS [" & table & "] (" & String.Join(", ", cols) & ")")
    End Sub

    ''' <summary>CREATE PROCEDURE name [(] @p type [= default] [OUTPUT], ... [)] AS body.</summary>
    Private Function ParseProc(t As List(Of Tok), i As Integer) As Proc
        Dim p As New Proc With {.Name = ObjName(t, i)}
        Dim asAt As Integer = i
        Dim depth As Integer = 0
        While asAt < t.Count AndAlso Not (depth = 0 AndAlso t(asAt).IsWord("AS"))
            If t(asAt).Text = "(" Then depth += 1
            If t(asAt).Text = ")" Then depth -= 1
            asAt += 1
        End While
        If asAt >= t.Count Then Throw New SqlError(156, "Incorrect syntax: AS expected in CREATE PROCEDURE " & p.Name & ".")
        Dim a As Integer = i
        Dim b As Integer = asAt
        If a < b AndAlso t(a).Text = "(" Then
            b = Closing(t, a)
            a += 1
        End If
        For Each part In SplitCommas(t, a, b)
            Dim j As Integer = part(0)
            If t(j).Kind <> "v"c Then Continue For
            Dim pp As New ProcParam With {.Name = t(j).Text}
            j += 1
            If t(j).IsWord("AS") Then j += 1
            Dim typeEnd As Integer = If(j + 1 < part(1) AndAlso t(j + 1).Text = "(", Closing(t, j + 1) + 1, j + 1)
            pp.Type = Join(t, j, typeEnd).Replace(" ", "").ToUpperInvariant()
            j = typeEnd
            Dim e As Integer = part(1)
            While e > j AndAlso (t(e - 1).IsWord("OUTPUT") OrElse t(e - 1).IsWord("OUT") OrElse t(e - 1).IsWord("READONLY"))
                If Not t(e - 1).IsWord("READONLY") Then pp.IsOut = True
                e -= 1
            End While
            If j < e AndAlso t(j).Text = "=" Then pp.DefaultToks = t.GetRange(j + 1, e - j - 1)
            p.Params.Add(pp)
        Next
        p.Body = Parser.Parse(t.GetRange(asAt + 1, t.Count - asAt - 1))
        Return p
    End Function
End Class
