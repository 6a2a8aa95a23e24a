Namespace AccessLog_60._0
''' <summary>
''' The program's log, its exception logger, and the pieces of the query reports' WHERE clause
''' that the Qry* arrays in Globals describe.
''' </summary>
Module Utilities

  ''' <summary>
  ''' Column, readable name and kind of value of each field a query condition can name; QryField
  ''' holds an index into these. Kind 1 is text, 2 a number and 3 a date and time, the values QryType
  ''' takes; a slot whose QryType is 0 is unused.
  ''' </summary>
  Friend ReadOnly QryColumns() As String = {"LogHost", "DBName", "ProgName", "EntDateTime", "EntMixNbr", "EntStrName", "EntUsercode", "EntAccesscode"}
  Friend ReadOnly QryFieldNames() As String = {"Host", "Database", "Program Name", "Date Time", "Mix Number", "Structure Name", "Usercode", "Access Code"}
  Friend ReadOnly QryFieldTypes() As Integer = {1, 1, 1, 3, 2, 1, 1, 1}
  ''' <summary>
  ''' QryCondition holds an index into these; condition 4 (Between) uses both values of its slot.
  ''' </summary>
  Friend ReadOnly QryConditions() As String = {"Equal To", "Not Equal To", "Not Less Than", "Not Greater Than", "Between"}
  Private ReadOnly QryOperators() As String = {" = ", " <> ", " >= ", " <= ", " >= "}

  ''' <summary>
  ''' Appends a time-stamped line to the program's log, DMSLogFileName. A line telling of an error,
  ''' an invalid record or a bad line also sets LoadError, so the loader warns at the end of the file.
  ''' </summary>
  Friend Sub LoginDMS(ByVal Msg As String)
    If Msg.StartsWith("ERROR") Or Msg.StartsWith("Invalid") Or Msg.StartsWith("RecordType Bad") Then LoadError = True
    IO.File.AppendAllText(DMSLogFileName, Format(Now, "yyyy-MM-dd HH:mm:ss") & " " & Msg & vbCrLf)
  End Sub

  Friend Sub ExceptionLogger(ByVal ex As Exception)
    LoginDMS("EXCEPTION - " & ex.ToString)
  End Sub

  ''' <summary>
  ''' Puts one condition into the first unused Qry* slot. Returns "" or, when every slot is used
  ''' or a value does not suit its field, the message to show instead.
  ''' </summary>
  Friend Function AddQrySlot(ByVal Field As Integer, ByVal Condition As Integer, ByVal Value1 As String, ByVal Value2 As String) As String
    Dim i As Integer = Array.IndexOf(QryType, 0)
    Dim Kind As Integer = QryFieldTypes(Field)
    If i < 0 Then Return "No more than 20 conditions can be used"
    For Each Value In If(Condition = 4, {Value1, Value2}, {Value1})
      If Kind = 2 And Not IsNumeric(Value) Then Return QryFieldNames(Field) & " needs a number"
      If Kind = 3 And Not IsDate(Value) Then Return QryFieldNames(Field) & " needs a date and time such as 2024-03-15 08:30:00"
    Next
    QryField(i) = Field
    QryCondition(i) = Condition
    QryValue1(i) = Value1
    QryValue2(i) = Value2
    If Kind = 3 Then
      QryDateTime1(i) = CDate(Value1)
      If Condition = 4 Then QryDateTime2(i) = CDate(Value2)
    End If
    QryType(i) = Kind
    Return ""
  End Function

  ''' <summary>
  ''' Builds QueryWhereStr from the used Qry* slots, all joined by AND: "" when none is used, else
  ''' a WHERE clause whose values are the parameters @Q{slot}A and @Q{slot}B.
  ''' </summary>
  Friend Sub BuildQueryWhere()
    Dim Col As String
    QueryWhereStr = ""
    For i = 0 To 19
      If QryType(i) > 0 Then
        Col = QryColumns(QryField(i))
        QueryWhereStr &= If(QueryWhereStr = "", "WHERE ", " AND ") & Col & QryOperators(QryCondition(i)) & "@Q" & i & "A"
        If QryCondition(i) = 4 Then QueryWhereStr &= " AND " & Col & " <= @Q" & i & "B"
      End If
    Next
  End Sub

  ''' <summary>
  ''' Runs QueryStr against DBConString, with the values of the used Qry* slots as its parameters,
  ''' and returns every row.
  ''' </summary>
  Friend Function QueryTable() As DataTable
    Dim dt As New DataTable
    Using cn As New SqlConnection(DBConString)
      cn.Open()
      Dim cmd As New SqlCommand(QueryStr, cn)
      For i = 0 To 19
        If QryType(i) > 0 Then
          AddQryValue(cmd, "@Q" & i & "A", QryType(i), QryValue1(i), QryDateTime1(i))
          If QryCondition(i) = 4 Then AddQryValue(cmd, "@Q" & i & "B", QryType(i), QryValue2(i), QryDateTime2(i))
        End If
      Next
      dt.Load(cmd.ExecuteReader())
    End Using
    Return dt
  End Function

  ''' <summary>
  ''' Called in a query report's ReportStart: the rows of QueryStr become its DataSource. With none
  ''' the report is flagged through ReportNoData and cancelled, and the preview tells the user.
  ''' </summary>
  Friend Sub SetQuerySource(ByVal Rpt As GrapeCity.ActiveReports.SectionReport)
    Dim dt As DataTable = QueryTable()
    If dt.Rows.Count = 0 Then
      ReportNoData = True
      Rpt.Cancel()
    Else
      Rpt.DataSource = dt
    End If
  End Sub

  Private Sub AddQryValue(ByVal cmd As SqlCommand, ByVal Name As String, ByVal Kind As Integer, ByVal Value As String, ByVal Moment As Date)
    Select Case Kind
      Case 1
        cmd.Parameters.Add(Name, SqlDbType.VarChar, 250).Value = Value
      Case 2
        cmd.Parameters.Add(Name, SqlDbType.BigInt).Value = CLng(Value)
      Case 3
        cmd.Parameters.Add(Name, SqlDbType.DateTime).Value = Moment
    End Select
  End Sub

End Module
End Namespace
