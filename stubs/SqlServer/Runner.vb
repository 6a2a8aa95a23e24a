' Stands in for Microsoft SQL Server: runs T-SQL batches and stored procedure bodies. A small
' statement interpreter (DECLARE, SET, SELECT @x =, IF / ELSE, BEGIN / END, RETURN) that hands every
' SELECT / INSERT / UPDATE / DELETE, translated, to SQLite and writes the results as TDS tokens.
Imports System.Globalization
Imports Microsoft.Data.Sqlite

''' <summary>One parsed statement; Toks holds its tokens (for IF: the condition).</summary>
Public Class Stmt
    Public Kind As String
    Public Toks As List(Of Tok)
    Public Body As List(Of Stmt)
    Public ThenS As Stmt
    Public ElseS As Stmt
End Class

''' <summary>A variable or parameter: its declared T-SQL type and its value as SQLite stores it.</summary>
Public Class VarSlot
    Public Type As String
    Public Value As Object
End Class

Public Module Parser
    Private ReadOnly Starts As String() = {"SELECT", "INSERT", "UPDATE", "DELETE", "DECLARE", "SET", "RETURN", "IF", "ELSE", "BEGIN", "END", "WHILE", "PRINT", "EXEC", "EXECUTE", "USE"}

    ''' <summary>Parses T-SQL tokens into statements (T-SQL needs no ";" between them).</summary>
    Public Function Parse(t As List(Of Tok)) As List(Of Stmt)
        Dim list As New List(Of Stmt)
        Dim i As Integer = 0
        While i < t.Count
            Dim s As Stmt = ParseOne(t, i)
            If s IsNot Nothing Then list.Add(s)
        End While
        Return list
    End Function

    Private Function ParseOne(t As List(Of Tok), ByRef i As Integer) As Stmt
        Dim u As String = t(i).Upper
        If u = ";" Then
            i += 1
            Return Nothing
        ElseIf u = "BEGIN" Then
            Dim b As New Stmt With {.Kind = "block", .Body = New List(Of Stmt)}
            i += 1
            While i < t.Count AndAlso Not t(i).IsWord("END")
                Dim s As Stmt = ParseOne(t, i)
                If s IsNot Nothing Then b.Body.Add(s)
            End While
            If i >= t.Count Then Throw New SqlError(102, "Incorrect syntax: END expected.")
            i += 1
            Return b
        ElseIf u = "IF" Then
            Dim e As Integer = EndOf(t, i)
            Dim s As New Stmt With {.Kind = "if", .Toks = t.GetRange(i + 1, e - i - 1)}
            i = e
            If i >= t.Count Then Throw New SqlError(102, "Incorrect syntax near the end of the IF.")
            s.ThenS = ParseOne(t, i)
            If i < t.Count AndAlso t(i).IsWord("ELSE") Then
                i += 1
                s.ElseS = ParseOne(t, i)
            End If
            Return s
        End If
        Dim kind As String
        Select Case u
            Case "SELECT", "INSERT", "UPDATE", "DELETE" : kind = "sql"
            Case "DECLARE", "RETURN", "USE" : kind = u.ToLowerInvariant()
            Case "SET" : kind = If(i + 1 < t.Count AndAlso t(i + 1).Kind = "v"c, "set", "option")
            ' PRINT sends nothing here, while SQL Server returns its text to the client as an
            ' informational message.
            Case "PRINT" : kind = "noop"
            ' WHILE, EXEC and EXECUTE end the statement before them but land in this branch and
            ' fail with error 102, while SQL Server runs loops and procedure calls.
            Case Else : Throw New SqlError(102, "Incorrect syntax near '" & t(i).Text & "'.")
        End Select
        Dim en As Integer = EndOf(t, i)
        If en = i + 1 AndAlso kind <> "return" Then Throw New SqlError(102, "Incorrect syntax near '" & t(i).Text & "'.")
        Dim st As New Stmt With {.Kind = kind, .Toks = t.GetRange(i, en - i)}
        i = en
        Return st
    End Function

    ''' <summary>Index of the first token after the statement that starts at s.</summary>
    Private Function EndOf(t As List(Of Tok), s As Integer) As Integer
        Dim first As String = t(s).Upper
        Dim depth As Integer = 0
        Dim caseDepth As Integer = 0
        Dim seenSet As Boolean = False
        Dim seenBody As Boolean = False
        For j As Integer = s + 1 To t.Count - 1
            Dim k As Tok = t(j)
            If k.Text = "(" Then depth += 1
            If k.Text = ")" Then depth -= 1
            If depth <> 0 Then Continue For
            If k.Text = ";" Then Return j
            If k.Kind <> "w"c Then Continue For
            Dim u As String = k.Upper
            If u = "CASE" Then caseDepth += 1
            If u = "END" AndAlso caseDepth > 0 Then
                caseDepth -= 1
                Continue For
            End If
            If caseDepth > 0 Then Continue For
            If u = "VALUES" Then seenBody = True
            If u = "SELECT" Then
                ' INSERT ... SELECT and UNION SELECT belong to the statement before them.
                If first = "INSERT" AndAlso Not seenBody Then
                    seenBody = True
                    Continue For
                End If
                If Array.IndexOf({"UNION", "ALL", "EXCEPT", "INTERSECT"}, t(j - 1).Upper) >= 0 Then Continue For
            End If
            If u = "SET" AndAlso first = "UPDATE" AndAlso Not seenSet Then
                seenSet = True
                Continue For
            End If
            If Array.IndexOf(Starts, u) >= 0 Then Return j
        Next
        Return t.Count
    End Function
End Module

''' <summary>Runs statements against one database, writing result sets and counts to Out.</summary>
Public Class Runner
    Public Db As SqlDatabase
    Public Out As TdsWriter
    Public InProc As Boolean
    Public ReadOnly Vars As New Dictionary(Of String, VarSlot)(StringComparer.OrdinalIgnoreCase)
    Public NoCount As Boolean
    Public ReturnStatus As Integer
    Public UseDb As Action(Of String)
    Private Returned As Boolean
    Private ReadOnly Tr As New Translator

    Public Sub New(database As SqlDatabase, writer As TdsWriter, inProcedure As Boolean)
        Db = database
        Out = writer
        InProc = inProcedure
        Tr.VarType = Function(n)
                         Dim v As VarSlot = Nothing
                         Return If(Vars.TryGetValue(n, v), v.Type, Nothing)
                     End Function
        Tr.IsCharColumn = AddressOf Db.IsCharColumn
    End Sub

    ''' <summary>Runs a stored procedure with the parameters a call supplied (name, value).</summary>
    Public Sub CallProc(p As Proc, supplied As List(Of KeyValuePair(Of String, Object)))
        For n As Integer = 0 To supplied.Count - 1
            Dim s = supplied(n)
            ' An unnamed value takes the parameter at its own position even after named ones, and
            ' a parameter given twice keeps the later value; SQL Server rejects both calls with an
            ' error.
            Dim pp As ProcParam = If(s.Key = "", If(n < p.Params.Count, p.Params(n), Nothing),
                                     p.Params.Find(Function(x) x.Name.Equals(s.Key, StringComparison.OrdinalIgnoreCase)))
            If pp Is Nothing Then Throw New SqlError(8145, s.Key & " is not a parameter for procedure " & p.Name & ".")
            Vars(pp.Name) = New VarSlot With {.Type = pp.Type, .Value = Coerce(s.Value, pp.Type)}
        Next
        For Each pp As ProcParam In p.Params
            If Vars.ContainsKey(pp.Name) Then Continue For
            If pp.DefaultToks Is Nothing Then Throw New SqlError(201, "Procedure or function '" & p.Name & "' expects parameter '" & pp.Name & "', which was not supplied.")
            Vars(pp.Name) = New VarSlot With {.Type = pp.Type, .Value = Coerce(Eval(pp.DefaultToks, 0, pp.DefaultToks.Count), pp.Type)}
        Next
        Exec(p.Body)
    End Sub

    Public Sub Exec(list As List(Of Stmt))
        For Each s As Stmt In list
            If Returned Then Exit For
            ExecOne(s)
        Next
    End Sub

    Private Sub ExecOne(s As Stmt)
        If s Is Nothing Then Return
        Dim t As List(Of Tok) = s.Toks
        Select Case s.Kind
            Case "block"
                Exec(s.Body)
            Case "if"
                If CLng(If(Eval(Tokens("CASE WHEN " & Join(t, 0, t.Count) & " THEN 1 ELSE 0 END"), 0, -1), 0L)) = 1 Then ExecOne(s.ThenS) Else ExecOne(s.ElseS)
            Case "declare"
                For Each part In SplitCommas(t, 1, t.Count)
                    Dim j As Integer = part(0)
                    Dim name As String = t(j).Text
                    j += 1
                    If t(j).IsWord("AS") Then j += 1
                    Dim eq As Integer = t.FindIndex(j, part(1) - j, Function(x) x.Text = "=")
                    Dim type As String = Join(t, j, If(eq < 0, part(1), eq)).Replace(" ", "").ToUpperInvariant()
                    Vars(name) = New VarSlot With {.Type = type}
                    If eq >= 0 Then Vars(name).Value = Coerce(Eval(t, eq + 1, part(1)), type)
                Next
            Case "set"
                If t.Count < 4 OrElse t(2).Text <> "=" Then Throw New SqlError(102, "Incorrect syntax near '" & Join(t, 0, t.Count) & "'.")
                Assign(t(1).Text, Eval(t, 3, t.Count))
                Tr.RowCount = 1
            Case "option"
                ' Only NOCOUNT takes effect; any other SET option, such as SET ROWCOUNT, is
                ' accepted and ignored, while SQL Server applies it.
                If t.Count > 2 AndAlso t(1).IsWord("NOCOUNT") Then NoCount = t(2).IsWord("ON")
            Case "return"
                ReturnStatus = If(t.Count > 1, CInt(If(Eval(t, 1, t.Count), 0L)), 0)
                Returned = True
            Case "use"
                If UseDb IsNot Nothing Then UseDb(t(1).Text.Trim("[]".ToCharArray()))
            Case "sql"
                If t(0).IsWord("SELECT") Then
                    Dim a As Integer = If(t(1).IsWord("TOP"), If(t(2).Text = "(", Closing(t, 2) + 1, 3), 1)
                    If a + 1 < t.Count AndAlso t(a).Kind = "v"c AndAlso t(a + 1).Text = "=" Then
                        SelectAssign(t, a)
                        Return
                    End If
                End If
                RunSql(t)
        End Select
    End Sub

    Private Sub Assign(name As String, value As Object)
        Dim v As VarSlot = Nothing
        If Not Vars.TryGetValue(name, v) Then Throw New SqlError(137, "Must declare the scalar variable """ & name & """.")
        v.Value = Coerce(value, v.Type)
    End Sub

    ''' <summary>The value of the T-SQL expression in tokens a..b-1 (b = -1: all of them).</summary>
    Private Function Eval(t As List(Of Tok), a As Integer, b As Integer) As Object
        If b < 0 Then b = t.Count
        Using cmd As SqliteCommand = Db.Command("SELECT " & Tr.Run(t, a, b), Vars)
            Dim v As Object = cmd.ExecuteScalar()
            Return If(TypeOf v Is DBNull, Nothing, v)
        End Using
    End Function

    ''' <summary>SELECT [TOP n] @a = expr, @b = expr [FROM ...]: the variables take the last row's values.</summary>
    Private Sub SelectAssign(t As List(Of Tok), a As Integer)
        Dim fromAt As Integer = a
        Dim depth As Integer = 0
        While fromAt < t.Count AndAlso Not (depth = 0 AndAlso t(fromAt).IsWord("FROM"))
            If t(fromAt).Text = "(" Then depth += 1
            If t(fromAt).Text = ")" Then depth -= 1
            fromAt += 1
        End While
        Dim names As New List(Of String)
        Dim exprs As New List(Of String)
        For Each part In SplitCommas(t, a, fromAt)
            If t(part(0)).Kind <> "v"c OrElse t(part(0) + 1).Text <> "=" Then Throw New SqlError(141, "A SELECT statement that assigns a value to a variable must not be combined with data-retrieval operations.")
            names.Add(t(part(0)).Text)
            exprs.Add(Tr.Run(t, part(0) + 2, part(1)))
        Next
        Dim sql As String = "SELECT " & String.Join(", ", exprs) & " " & Tr.Run(t, fromAt, t.Count)
        If a > 1 Then sql &= " LIMIT " & Tr.Run(t, 2, a)
        Dim rows As Long = 0
        Using cmd As SqliteCommand = Db.Command(sql, Vars), r As SqliteDataReader = cmd.ExecuteReader()
            While r.Read()
                rows += 1
                For c As Integer = 0 To names.Count - 1
                    Assign(names(c), If(r.IsDBNull(c), Nothing, r.GetValue(c)))
                Next
            End While
        End Using
        Tr.RowCount = rows
    End Sub

    ''' <summary>Runs a SELECT / INSERT / UPDATE / DELETE and writes its rows or its row count.</summary>
    Private Sub RunSql(t As List(Of Tok))
        Dim sql As String = Tr.Run(t, 0, t.Count)
        Dim curCmd As Integer = Array.IndexOf({"SELECT", "?", "INSERT", "DELETE", "UPDATE"}, t(0).Upper) + &HC1
        Dim done As Byte = If(InProc, TdsWriter.DoneInProc, TdsWriter.Done)
        Using cmd As SqliteCommand = Db.Command(sql, Vars), r As SqliteDataReader = cmd.ExecuteReader()
            If r.FieldCount > 0 Then
                Dim rows As List(Of Object()) = Nothing
                Dim cols As List(Of Column) = Describe(r, rows)
                Out.ColMetadata(cols)
                For Each row As Object() In rows
                    Out.Row(cols, row)
                Next
                Tr.RowCount = rows.Count
            Else
                Tr.RowCount = Math.Max(r.RecordsAffected, 0)
            End If
        End Using
        If t(0).IsWord("INSERT") Then
            Using cmd As SqliteCommand = Db.Command("SELECT last_insert_rowid()", Nothing)
                ' last_insert_rowid gives a rowid after an INSERT into any table, even one with no
                ' IDENTITY column, and both @@IDENTITY and SCOPE_IDENTITY() read this one value;
                ' SQL Server reports only values generated for IDENTITY columns.
                Tr.Identity = cmd.ExecuteScalar()
            End Using
        End If
        Out.DoneToken(done, If(NoCount, 0, TdsWriter.DoneCount) Or TdsWriter.DoneMore, curCmd, Tr.RowCount)
    End Sub

    ''' <summary>
    ''' Reads all rows and gives each column the SQL Server type of its data: the declared type of the
    ''' table column it comes from, else the kind of values it holds.
    ''' </summary>
    Private Function Describe(r As SqliteDataReader, ByRef rows As List(Of Object())) As List(Of Column)
        Dim schema As Data.DataTable = r.GetSchemaTable()
        Dim cols As New List(Of Column)
        Dim declared As New List(Of String)
        For c As Integer = 0 To r.FieldCount - 1
            Dim table As String = schema.Rows(c)("BaseTableName").ToString()
            Dim d As String = Nothing
            If table <> "" Then d = If(Db.ColumnType(table, schema.Rows(c)("BaseColumnName").ToString()), r.GetDataTypeName(c))
            declared.Add(d)
        Next
        rows = New List(Of Object())
        While r.Read()
            Dim row(r.FieldCount - 1) As Object
            For c As Integer = 0 To r.FieldCount - 1
                row(c) = If(r.IsDBNull(c), Nothing, r.GetValue(c))
            Next
            rows.Add(row)
        End While
        For c As Integer = 0 To r.FieldCount - 1
            Dim cat As String = Category(declared(c))
            If cat = "" Then cat = Infer(rows, c)
            ' SQLite names an unnamed expression after its text; SQL Server leaves it without a name.
            Dim name As String = r.GetName(c)
            If schema.Rows(c)("BaseTableName").ToString() = "" AndAlso Not Text.RegularExpressions.Regex.IsMatch(name, "^[A-Za-z_][\w ]*$") Then name = ""
            Dim col As New Column With {.Name = name, .Type = TdsType.ForCategory(cat, TypeLength(declared(c)))}
            For Each row As Object() In rows
                row(c) = ToClient(row(c), cat)
                If cat = "varchar" AndAlso row(c) IsNot Nothing AndAlso col.Type.Size <> &HFFFF Then
                    ' Longer than 8000 bytes goes as varchar(max).
                    Dim n As Integer = TdsWriter.Ansi.GetByteCount(CStr(row(c)))
                    col.Type.Size = If(n > 8000, &HFFFF, Math.Max(col.Type.Size, n))
                End If
            Next
            cols.Add(col)
        Next
        Return cols
    End Function

    ''' <summary>The type of a computed column, from its values.</summary>
    Private Shared Function Infer(rows As List(Of Object()), c As Integer) As String
        Dim cat As String = "int"
        Dim allDates As Boolean = True
        Dim anyText As Boolean = False
        For Each row As Object() In rows
            Dim v As Object = row(c)
            If TypeOf v Is String Then
                anyText = True
                allDates = allDates AndAlso Text.RegularExpressions.Regex.IsMatch(CStr(v), "^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d(\.\d+)?$")
            ElseIf TypeOf v Is Double Then
                If cat <> "varchar" Then cat = "float"
            ElseIf TypeOf v Is Long AndAlso cat = "int" AndAlso (CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue) Then
                cat = "bigint"
            End If
        Next
        If anyText Then Return If(allDates AndAlso cat = "int", "datetime", "varchar")
        Return cat
    End Function

    ''' <summary>A stored value as the .NET value of a column type.</summary>
    Public Shared Function ToClient(v As Object, cat As String) As Object
        If v Is Nothing Then Return Nothing
        Select Case cat
            Case "int" : Return Convert.ToInt32(v, CultureInfo.InvariantCulture)
            Case "bigint" : Return Convert.ToInt64(v, CultureInfo.InvariantCulture)
            Case "float" : Return Convert.ToDouble(v, CultureInfo.InvariantCulture)
            Case "bit" : Return Convert.ToDouble(v, CultureInfo.InvariantCulture) <> 0
            Case "datetime" : Return If(TypeOf v Is Date, v, ParseDate(CStr(v)))
            Case Else : Return If(TypeOf v Is Date, CDate(v).ToString(DateFormat, CultureInfo.InvariantCulture), Convert.ToString(v, CultureInfo.InvariantCulture))
        End Select
    End Function

    ''' <summary>A value as SQLite keeps it for a variable of a T-SQL type (dates as text in DateFormat).</summary>
    Public Shared Function Coerce(v As Object, type As String) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
        If TypeOf v Is Boolean Then v = If(CBool(v), 1L, 0L)
        If TypeOf v Is Date Then v = CDate(v).ToString(DateFormat, CultureInfo.InvariantCulture)
        Try
            Select Case Category(type)
                ' Text such as '3.7' becomes 3 here, and an INT value beyond the int range is kept
                ' whole, while SQL Server fails that string conversion and raises an overflow
                ' error for the out-of-range value.
                Case "int", "bigint" : Return CLng(Fix(Convert.ToDouble(v, CultureInfo.InvariantCulture)))
                Case "float" : Return Convert.ToDouble(v, CultureInfo.InvariantCulture)
                ' A string such as 'TRUE' fails here with error 245, while SQL Server converts
                ' 'TRUE' and 'FALSE' to bit.
                Case "bit" : Return If(Convert.ToDouble(v, CultureInfo.InvariantCulture) <> 0, 1L, 0L)
                Case "datetime"
                    If TypeOf v Is String Then
                        Dim d As Object = ParseDate(CStr(v))
                        If d Is Nothing Then Throw New FormatException()
                        Return CDate(d).ToString(DateFormat, CultureInfo.InvariantCulture)
                    End If
                Case "varchar"
                    Dim s As String = Convert.ToString(v, CultureInfo.InvariantCulture)
                    Dim n As Integer = TypeLength(type)
                    ' A type with no length, such as plain VARCHAR, truncates nothing here, while
                    ' SQL Server gives a variable declared that way a length of 1.
                    Return If(n > 0 AndAlso s.Length > n, s.Substring(0, n), s)
            End Select
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
            Throw New SqlError(245, "Conversion failed when converting the value '" & Convert.ToString(v, CultureInfo.InvariantCulture) & "' to data type " & type & ".")
        End Try
        If TypeOf v Is Decimal OrElse TypeOf v Is Single Then Return Convert.ToDouble(v)
        If TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte Then Return Convert.ToInt64(v)
        Return v
    End Function
End Class
