' Stands in for Microsoft SQL Server: the T-SQL reader. It cuts T-SQL text into tokens and rewrites
' the T-SQL the programs and their scripts use into SQLite's dialect (TOP, CONVERT, CAST, GETDATE,
' ISNULL, DATEDIFF, DATEADD, string + and the like). Plain token-level rewriting, no full parser.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>One token of T-SQL text: Kind is w word, v @variable, s 'string', n number, q [name], p punctuation.</summary>
Public Class Tok
    Public Text As String
    Public Kind As Char

    Public Sub New(text As String, kind As Char)
        Me.Text = text
        Me.Kind = kind
    End Sub

    ''' <summary>The text in upper case, for keyword checks.</summary>
    Public ReadOnly Property Upper As String
        Get
            Return Text.ToUpperInvariant()
        End Get
    End Property

    ''' <summary>True when this is the word w (any case).</summary>
    Public Function IsWord(w As String) As Boolean
        Return (Kind = "w"c OrElse Kind = "p"c) AndAlso String.Equals(Text, w, StringComparison.OrdinalIgnoreCase)
    End Function
End Class

''' <summary>An error the stand-in reports the way SQL Server does: a message number and text.</summary>
Public Class SqlError
    Inherits Exception
    Public Number As Integer

    Public Sub New(num As Integer, msg As String)
        MyBase.New(msg)
        Number = num
    End Sub
End Class

Public Module TSql
    ' Dates are kept in SQLite as text in this one layout, so comparing and sorting them as text works.
    Public Const DateFormat As String = "yyyy-MM-dd HH:mm:ss.fff"
    Public Const NowSql As String = "(strftime('%Y-%m-%d %H:%M:%f','now','localtime'))"

    ''' <summary>Cuts T-SQL text into tokens, dropping blanks and comments.</summary>
    Public Function Tokens(sql As String) As List(Of Tok)
        Dim list As New List(Of Tok)
        Dim i As Integer = 0
        Dim n As Integer = sql.Length
        While i < n
            Dim c As Char = sql(i)
            Dim j As Integer = i + 1
            If Char.IsWhiteSpace(c) Then
                i += 1
                Continue While
            ElseIf c = "-"c AndAlso j < n AndAlso sql(j) = "-"c Then
                While j < n AndAlso sql(j) <> vbLf : j += 1 : End While
                i = j
                Continue While
            ElseIf c = "/"c AndAlso j < n AndAlso sql(j) = "*"c Then
                j = sql.IndexOf("*/", j + 1)
                i = If(j < 0, n, j + 2)
                Continue While
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso j < n AndAlso sql(j) = "'"c) Then
                ' N'..' is the same string to SQLite.
                Dim s As Integer = If(c = "'"c, i, j)
                j = s + 1
                Do
                    While j < n AndAlso sql(j) <> "'"c : j += 1 : End While
                    If j + 1 < n AndAlso sql(j + 1) = "'"c Then j += 2 Else Exit Do
                Loop
                If j >= n Then Throw New SqlError(105, "Unclosed quotation mark after the character string '" & sql.Substring(s) & "'.")
                list.Add(New Tok(sql.Substring(s, j - s + 1), "s"c))
                i = j + 1
                Continue While
            ElseIf c = "["c OrElse c = """"c Then
                j = sql.IndexOf(If(c = "["c, "]"c, """"c), j)
                If j < 0 Then Throw New SqlError(105, "Unclosed quotation mark near " & sql.Substring(i))
                list.Add(New Tok(sql.Substring(i, j - i + 1), "q"c))
                i = j + 1
                Continue While
            ElseIf c = "@"c OrElse Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse "_@#$".IndexOf(sql(j)) >= 0) : j += 1 : End While
                list.Add(New Tok(sql.Substring(i, j - i), If(c = "@"c, "v"c, "w"c)))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso j < n AndAlso Char.IsDigit(sql(j))) Then
                While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "."c OrElse
                    ((sql(j) = "-"c OrElse sql(j) = "+"c) AndAlso (sql(j - 1) = "e"c OrElse sql(j - 1) = "E"c) AndAlso Not sql.Substring(i, 2).Equals("0x", StringComparison.OrdinalIgnoreCase)))
                    j += 1
                End While
                list.Add(New Tok(sql.Substring(i, j - i), "n"c))
            Else
                If j < n AndAlso Array.IndexOf({"<=", ">=", "<>", "!=", "!<", "!>", "||"}, sql.Substring(i, 2)) >= 0 Then j += 1
                list.Add(New Tok(sql.Substring(i, j - i), "p"c))
            End If
            i = j
        End While
        Return list
    End Function

    ''' <summary>Index of the ")" that closes the "(" at index open.</summary>
    Public Function Closing(t As List(Of Tok), open As Integer) As Integer
        Dim depth As Integer = 0
        For i As Integer = open To t.Count - 1
            If t(i).Text = "(" Then depth += 1
            If t(i).Text = ")" Then
                depth -= 1
                If depth = 0 Then Return i
            End If
        Next
        Throw New SqlError(102, "Incorrect syntax: missing ')'.")
    End Function

    ''' <summary>Splits tokens a..b-1 at the commas outside parentheses; each part is {from, to}.</summary>
    Public Function SplitCommas(t As List(Of Tok), a As Integer, b As Integer) As List(Of Integer())
        Dim parts As New List(Of Integer())
        Dim depth As Integer = 0
        Dim s As Integer = a
        For i As Integer = a To b - 1
            If t(i).Text = "(" Then depth += 1
            If t(i).Text = ")" Then depth -= 1
            If depth = 0 AndAlso t(i).Text = "," Then
                parts.Add({s, i})
                s = i + 1
            End If
        Next
        If b > s Then parts.Add({s, b})
        Return parts
    End Function

    ''' <summary>Joins tokens a..b-1 back into text unchanged.</summary>
    Public Function Join(t As List(Of Tok), a As Integer, b As Integer) As String
        Dim sb As New StringBuilder
        For i As Integer = a To b - 1
            sb.Append(t(i).Text).Append(" "c)
        Next
        Return sb.ToString().Trim()
    End Function

    ''' <summary>The kind of value a T-SQL type holds: int, bigint, float, bit, datetime, varchar or "".</summary>
    Public Function Category(typeName As String) As String
        If typeName Is Nothing Then Return ""
        Dim u As String = typeName.ToUpperInvariant().Trim("[ ]".ToCharArray())
        Dim p As Integer = u.IndexOf("("c)
        If p >= 0 Then u = u.Substring(0, p).Trim()
        Select Case u
            Case "INT", "INTEGER", "SMALLINT", "TINYINT" : Return "int"
            Case "BIGINT" : Return "bigint"
            Case "FLOAT", "REAL", "DECIMAL", "NUMERIC", "MONEY", "SMALLMONEY", "DOUBLE" : Return "float"
            Case "BIT" : Return "bit"
            Case "DATETIME", "DATE", "SMALLDATETIME", "DATETIME2" : Return "datetime"
            Case "VARCHAR", "NVARCHAR", "CHAR", "NCHAR", "TEXT", "NTEXT", "SYSNAME" : Return "varchar"
        End Select
        Return ""
    End Function

    ''' <summary>The length in a type such as VARCHAR(50); 0 when none is given.</summary>
    Public Function TypeLength(typeName As String) As Integer
        Dim m As Match = Regex.Match(If(typeName, ""), "\(\s*(\d+)")
        Return If(m.Success, CInt(m.Groups(1).Value), 0)
    End Function

    ''' <summary>Reads a date written in any of the layouts T-SQL literals use; Nothing when it is none.</summary>
    Public Function ParseDate(s As String) As Object
        Dim d As Date
        s = s.Trim().Replace("."c, "-"c).Replace("/"c, "-"c)
        ' The fraction after the seconds was turned into "-fff" above; put its point back.
        s = Regex.Replace(s, "(:\d\d)-(\d+)$", "$1.$2")
        If Date.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
        Return Nothing
    End Function

End Module

''' <summary>
''' Rewrites T-SQL tokens into SQLite text. Variables become SQLite parameters (@name in lower case);
''' @@ROWCOUNT, @@IDENTITY and SCOPE_IDENTITY() become the values the running batch holds.
''' </summary>
Public Class Translator
    ''' <summary>Declared type of a variable, or Nothing when it is not declared.</summary>
    Public VarType As Func(Of String, String) = Function(v) Nothing
    ''' <summary>True when the name is a character column of some table.</summary>
    Public IsCharColumn As Func(Of String, Boolean) = Function(c) False
    Public RowCount As Long
    Public Identity As Object

    Private Shared ReadOnly StringFuncs As String() = {"LTRIM", "RTRIM", "UPPER", "LOWER", "SUBSTRING", "LEFT", "RIGHT", "REPLACE", "ISNULL"}

    ''' <summary>Translates tokens a..b-1.</summary>
    Public Function Run(t As List(Of Tok), a As Integer, b As Integer) As String
        Dim sb As New StringBuilder
        Dim pending As New List(Of KeyValuePair(Of Integer, String))
        Dim i As Integer = a
        While i < b
            For Each p In pending.ToArray()
                If p.Key = i Then sb.Append(p.Value) : pending.Remove(p)
            Next
            Dim k As Tok = t(i)
            Dim u As String = k.Upper
            If k.Kind = "w"c AndAlso i + 1 < b AndAlso t(i + 1).Text = "(" Then
                Dim f As String = Func(u, t, i + 1)
                If f IsNot Nothing Then
                    sb.Append(f).Append(" "c)
                    i = Closing(t, i + 1) + 1
                    Continue While
                End If
            End If
            If (u = "DBO" OrElse u = "[DBO]") AndAlso i + 1 < b AndAlso t(i + 1).Text = "." Then
                ' Tables live in one SQLite file per database: no schema name.
                i += 2
                Continue While
            ElseIf u = "WITH" AndAlso i + 2 < b AndAlso t(i + 1).Text = "(" AndAlso t(i + 2).Upper = "NOLOCK" Then
                i = Closing(t, i + 1) + 1
                Continue While
            ElseIf u = "TOP" AndAlso i > a AndAlso (t(i - 1).IsWord("SELECT") OrElse t(i - 1).IsWord("DISTINCT")) Then
                ' SELECT TOP n ... becomes SELECT ... LIMIT n, at the end of this select or its parentheses.
                Dim s As Integer = If(t(i - 1).IsWord("DISTINCT"), i - 2, i - 1)
                Dim endAt As Integer = If(s > a AndAlso t(s - 1).Text = "(", Closing(t, s - 1), b)
                Dim nEnd As Integer = If(t(i + 1).Text = "(", Closing(t, i + 1) + 1, i + 2)
                pending.Add(New KeyValuePair(Of Integer, String)(endAt, " LIMIT " & Run(t, i + 1, nEnd) & " "))
                i = nEnd
                Continue While
            ElseIf u = "INSERT" AndAlso i + 1 < b AndAlso Not t(i + 1).IsWord("INTO") Then
                sb.Append("INSERT INTO ")
            ElseIf u = "DELETE" AndAlso i + 1 < b AndAlso Not t(i + 1).IsWord("FROM") Then
                sb.Append("DELETE FROM ")
            ElseIf k.Kind = "v"c Then
                sb.Append(Var(k.Text)).Append(" "c)
            ElseIf k.Kind = "s"c AndAlso DateShapeOf(k.Text) Then
                sb.Append(DateLiteralOf(k.Text)).Append(" "c)
            ElseIf k.Text = "+" AndAlso (IsText(t, i - 1, a, True) OrElse IsText(t, i + 1, b, False)) Then
                sb.Append("|| ")
            Else
                sb.Append(k.Text).Append(" "c)
            End If
            i += 1
        End While
        For Each p In pending
            sb.Append(p.Value)
        Next
        Return sb.ToString()
    End Function

    Private Shared Function DateShapeOf(lit As String) As Boolean
        Return Regex.IsMatch(lit, "^'\d{4}-\d\d-\d\d( \d\d?:\d\d(:\d\d(\.\d{1,7})?)?)?'$")
    End Function

    Private Shared Function DateLiteralOf(lit As String) As String
        Dim d As Object = ParseDate(lit.Substring(1, lit.Length - 2))
        If d Is Nothing Then Throw New SqlError(241, "Conversion failed when converting date and/or time from character string.")
        Return "'" & CDate(d).ToString(DateFormat, CultureInfo.InvariantCulture) & "'"
    End Function

    ''' <summary>A variable as SQLite sees it: a parameter, or the value of @@ROWCOUNT / @@IDENTITY.</summary>
    Private Function Var(name As String) As String
        Select Case name.ToUpperInvariant()
            Case "@@ROWCOUNT" : Return RowCount.ToString()
            Case "@@IDENTITY" : Return If(Identity Is Nothing, "NULL", CStr(Identity))
            Case "@@ERROR", "@@TRANCOUNT" : Return "0"
        End Select
        If VarType(name) Is Nothing Then Throw New SqlError(137, "Must declare the scalar variable """ & name & """.")
        Return ParamName(name)
    End Function

    ''' <summary>The SQLite parameter name of a T-SQL variable (T-SQL names ignore case).</summary>
    Public Shared Function ParamName(name As String) As String
        Return "@" & name.TrimStart("@"c).ToLowerInvariant().Replace("#", "_h_")
    End Function

    ''' <summary>True when the operand beside a "+" at index j is text: a string, a character variable or column, a string function.</summary>
    Private Function IsText(t As List(Of Tok), j As Integer, limit As Integer, before As Boolean) As Boolean
        If (before AndAlso j < limit) OrElse (Not before AndAlso j >= limit) Then Return False
        Dim k As Tok = t(j)
        If k.Kind = "s"c Then Return True
        If k.Kind = "v"c Then Return Not k.Text.StartsWith("@@") AndAlso Category(VarType(k.Text)) = "varchar"
        If Not before AndAlso j + 2 < limit AndAlso t(j + 1).Text = "." Then k = t(j + 2)
        If (k.Kind = "w"c OrElse k.Kind = "q"c) AndAlso IsCharColumn(k.Text.Trim("[]".ToCharArray())) Then Return True
        If Not before AndAlso k.Kind = "w"c AndAlso j + 1 < limit AndAlso t(j + 1).Text = "(" Then Return Array.IndexOf(StringFuncs, k.Upper) >= 0
        If before AndAlso k.Text = ")" Then
            Dim depth As Integer = 0
            For o As Integer = j To limit Step -1
                If t(o).Text = ")" Then depth += 1
                If t(o).Text = "(" Then depth -= 1
                If depth = 0 Then Return o > limit AndAlso Array.IndexOf(StringFuncs, t(o - 1).Upper) >= 0
            Next
        End If
        Return False
    End Function

    ''' <summary>The SQLite text for a T-SQL function call whose "(" is at index open; Nothing when it needs no rewriting.</summary>
    Private Function Func(name As String, t As List(Of Tok), open As Integer) As String
        Dim close As Integer = Closing(t, open)
        Dim args As List(Of Integer()) = SplitCommas(t, open + 1, close)
        Dim arg = Function(n As Integer) As String
                      If n >= args.Count Then Throw New SqlError(174, "The " & name.ToLowerInvariant() & " function requires more arguments.")
                      Return "(" & Run(t, args(n)(0), args(n)(1)) & ")"
                  End Function
        Select Case name
            Case "GETDATE", "CURRENT_TIMESTAMP"
                Return NowSql
            Case "SCOPE_IDENTITY"
                Return If(Identity Is Nothing, "NULL", CStr(Identity))
            Case "ISNULL"
                Return "IFNULL(" & arg(0) & ", " & arg(1) & ")"
            Case "LEN"
                Return "LENGTH(RTRIM(" & arg(0) & "))"
            Case "CHARINDEX"
                Return "INSTR(" & arg(1) & ", " & arg(0) & ")"
            Case "LEFT"
                Return "SUBSTR(" & arg(0) & ", 1, " & arg(1) & ")"
            Case "RIGHT"
                Return "SUBSTR(" & arg(0) & ", -" & arg(1) & ")"
            Case "YEAR", "MONTH", "DAY"
                Return Part(name, arg(0))
            Case "DATEPART"
                Return Part(t(args(0)(0)).Upper, arg(1))
            Case "CONVERT"
                Return CastTo(Join(t, args(0)(0), args(0)(1)), t, args(1))
            Case "CAST"
                Dim asAt As Integer = -1
                Dim depth As Integer = 0
                For j As Integer = open + 1 To close - 1
                    If t(j).Text = "(" Then depth += 1
                    If t(j).Text = ")" Then depth -= 1
                    If depth = 0 AndAlso t(j).IsWord("AS") Then asAt = j
                Next
                If asAt < 0 Then Throw New SqlError(102, "Incorrect syntax near 'CAST'.")
                Return CastTo(Join(t, asAt + 1, close), t, {open + 1, asAt})
            Case "DATEDIFF"
                Dim a1 As String = arg(1)
                Dim b1 As String = arg(2)
                Select Case Unit(t(args(0)(0)).Upper)
                    Case "year" : Return "(" & Part("YEAR", b1) & " - " & Part("YEAR", a1) & ")"
                    Case "month" : Return "((" & Part("YEAR", b1) & " - " & Part("YEAR", a1) & ") * 12 + " & Part("MONTH", b1) & " - " & Part("MONTH", a1) & ")"
                    ' DATEDIFF counts the boundaries crossed: compare both dates cut down to the unit.
                    Case "day" : Return Span("%Y-%m-%d 00:00:00", a1, b1, 1)
                    Case "hour" : Return Span("%Y-%m-%d %H:00:00", a1, b1, 24)
                    Case "minute" : Return Span("%Y-%m-%d %H:%M:00", a1, b1, 1440)
                    Case "second" : Return Span("%Y-%m-%d %H:%M:%S", a1, b1, 86400)
                End Select
            Case "DATEADD"
                Dim u As String = Unit(t(args(0)(0)).Upper)
                If u <> "" Then Return "strftime('%Y-%m-%d %H:%M:%f', " & arg(2) & ", " & arg(1) & " || ' " & u & "s')"
            Case Else
                Return Nothing
        End Select
        Throw New SqlError(155, "'" & t(args(0)(0)).Text & "' is not a recognized " & name.ToLowerInvariant() & " option.")
    End Function

    Private Shared Function Unit(p As String) As String
        Select Case p
            Case "YEAR", "YY", "YYYY" : Return "year"
            Case "MONTH", "MM", "M" : Return "month"
            Case "DAY", "DD", "D" : Return "day"
            Case "HOUR", "HH" : Return "hour"
            Case "MINUTE", "MI", "N" : Return "minute"
            Case "SECOND", "SS", "S" : Return "second"
        End Select
        Return ""
    End Function

    Private Shared Function Part(p As String, d As String) As String
        Dim f As String = Unit(p)
        If f = "" Then Throw New SqlError(155, "'" & p & "' is not a recognized datepart option.")
        Return "CAST(strftime('" & {"%Y", "%m", "%d", "%H", "%M", "%S"}(Array.IndexOf({"year", "month", "day", "hour", "minute", "second"}, f)) & "', " & d & ") AS INTEGER)"
    End Function

    Private Shared Function Span(fmt As String, a As String, b As String, perDay As Integer) As String
        Return "CAST(ROUND((julianday(strftime('" & fmt & "', " & b & ")) - julianday(strftime('" & fmt & "', " & a & "))) * " & perDay & ") AS INTEGER)"
    End Function

    ''' <summary>CAST / CONVERT of the tokens in range r to a T-SQL type.</summary>
    Private Function CastTo(typeName As String, t As List(Of Tok), r As Integer()) As String
        Select Case Category(typeName)
            Case "int", "bigint", "bit"
                Return "CAST(" & Run(t, r(0), r(1)) & " AS INTEGER)"
            Case "float"
                Return "CAST(" & Run(t, r(0), r(1)) & " AS REAL)"
            Case "varchar"
                Return "CAST(" & Run(t, r(0), r(1)) & " AS TEXT)"
            Case "datetime"
                ' CONVERT(DATETIME, 'yyyy-MM-dd HH:mm:ss', 102): a literal becomes the stored layout.
                If r(1) = r(0) + 1 AndAlso t(r(0)).Kind = "s"c Then Return DateLiteralOf(t(r(0)).Text)
                Return "strftime('%Y-%m-%d %H:%M:%f', " & Run(t, r(0), r(1)) & ")"
        End Select
        Throw New SqlError(243, "Type " & typeName & " is not a defined system type.")
    End Function
End Class
