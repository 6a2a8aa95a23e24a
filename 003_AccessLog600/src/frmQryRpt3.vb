Namespace AccessLog_60._0
Public Class frmQryRpt3
    Dim SortItems(5) As String
    Dim Orderby As String

    ''' <summary>
    ''' Places the form at InitPoint and then maximizes it; the loop fills all six SortItems slots,
    ''' indices 0 to 5.
    ''' </summary>
    Private Sub frmQryRpt3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
        Me.WindowState = FormWindowState.Maximized

        For i = 0 To 5
            SortItems(i) = ""
        Next
    End Sub
    ''' <summary>
    ''' Always sorts by LogHost then DBName, then appends one column per ListBox2 entry in list
    ''' order. It also builds a readable label list, stored in ReportSortOrder, with the SQL going
    ''' to QueryOrderStr. For example, with Program Name then Date Time it gives " ORDER BY LogHost,
    ''' DBName, ProgName, EntDateTime " and "Host, Database, Program Name, Date Time ".
    ''' </summary>
    Private Sub BuildOrderBy()
        Dim i As Integer

        Dim OrderbyStr As String = " ORDER BY LogHost, DBName"
        Dim sortStr As String
        Dim LogFieldName As String = ""
        Dim LogSortField As String = ""

        sortStr = "Host, Database"

        ' With an empty sort list, both strings end after DBName and Database with only a trailing
        ' space.
        If ListBox2.Items.Count > 0 Then
            OrderbyStr = OrderbyStr & ", "
            sortStr = sortStr & ", "
            For i = 0 To Me.ListBox2.Items.Count - 1
                ' These comparisons must match the item texts that the designer and btnReset_Click
                ' put into ListBox1.
                If Me.ListBox2.Items(i) = "Date Time" Then
                    LogFieldName = "EntDateTime"
                    LogSortField = "Date Time"
                ElseIf Me.ListBox2.Items(i) = "Program Name" Then
                    LogFieldName = "ProgName"
                    LogSortField = "Program Name"
                ElseIf Me.ListBox2.Items(i) = "Mix Number" Then
                    LogFieldName = "EntMixNbr"
                    LogSortField = "Mix Nbr"
                ElseIf Me.ListBox2.Items(i) = "Structure Name" Then
                    LogFieldName = "EntStrName"
                    LogSortField = "Str Name"
                ElseIf Me.ListBox2.Items(i) = "Usercode" Then
                    LogFieldName = "EntUsercode"
                    LogSortField = "Usercode"
                End If

                ' Every item but the last gets a comma; the last gets a space, so no comma dangles
                ' before any text added later.
                If i < ListBox2.Items.Count - 1 Then
                    OrderbyStr = OrderbyStr & LogFieldName & ", "
                    sortStr = sortStr & LogSortField & ", "
                Else
                    OrderbyStr = OrderbyStr & LogFieldName & " "
                    sortStr = sortStr & LogSortField & " "
                End If
            Next
        Else
            sortStr = sortStr & " "
            OrderbyStr = OrderbyStr & " "
        End If

        ReportSortOrder = sortStr
        QueryOrderStr = OrderbyStr

    End Sub
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        SetUpBoxes()
    End Sub
    ''' <summary>
    ''' Moves the selected field from ListBox1 to the end of ListBox2. Each field can therefore be
    ''' added only once, and the order of adding sets the sort priority.
    ''' </summary>
    Private Sub SetUpBoxes()
        Dim itemstr As String
        ' With nothing selected, a red prompt shows in Label3 and nothing moves; a later
        ' successful add does not hide it.
        If Me.ListBox1.SelectedIndex = -1 Then
            Label3.Visible = True
            Me.Label3.Text = "You must select a field to add"
            Return
        Else
            itemstr = Me.ListBox1.SelectedItem.ToString
            Me.ListBox1.Items.RemoveAt(Me.ListBox1.SelectedIndex)
            ListBox1.Refresh()
            Me.ListBox2.Items.Add(itemstr)
        End If
    End Sub
    ''' <summary>
    ''' Restores all five fields in their designer order and empties the sort list.
    ''' </summary>
    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        Me.ListBox1.Items.Clear()
        Me.ListBox1.Items.Add("Date Time")
        Me.ListBox1.Items.Add("Program Name")
        Me.ListBox1.Items.Add("Mix Number")
        Me.ListBox1.Items.Add("Structure Name")
        Me.ListBox1.Items.Add("Usercode")
        Me.ListBox1.Refresh()
        Me.ListBox2.Items.Clear()
        Me.ListBox2.Refresh()
    End Sub
    Private Sub btnDoReport_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnDoReport.LinkClicked

        ' BuildOrderBy must run first, because QueryOrderStr is appended to the query below. A
        ' TransactionCount of 500, for example, gives "SELECT TOP 500 "; zero or less means no row
        ' limit.
        BuildOrderBy()
        QueryStr = ""

        If AccessLogInfo.TransactionCount > 0 Then
            TopQueryStr = "SELECT TOP " & AccessLogInfo.TransactionCount & " "
        Else
            TopQueryStr = "SELECT "
        End If
        QueryStr = TopQueryStr & BasicQueryStr & " " & QueryWhereStr & QueryOrderStr

        ' Summary needs at least one sort field, and the first must be Program Name. Otherwise it
        ' returns before RunReports, though QueryStr is already set.
        If rb1.Checked = True Then
            If Me.ListBox2.Items.Count < 1 Then
                Me.Label3.Visible = True
                Label3.Text = "First Sort Item must be Program Name for Report Format Summary"
                Return
            Else
                Me.Label3.Visible = False
                Label3.Text = ""
                If Me.ListBox2.Items(0) <> "Program Name" Then
                    Me.Label3.Visible = True
                    Label3.Text = "First Sort Item must be Program Name for Report Format Summary"
                    Return
                Else
                    Me.Label3.Visible = False
                    Label3.Text = ""
                    ReportType = 0
                    ReportSubType = 0
                End If
            End If
        End If

        ' Detailed sets subtype 1. rb3, set hidden in the designer, sets subtype 2.
        If rb2.Checked = True Then
            ReportType = 0
            ReportSubType = 1
        End If
        If rb3.Checked = True Then
            ReportType = 0
            ReportSubType = 2
        End If

        RunReports()

        ' Clears the error flag after the message, so a later successful run does not repeat it.
        If RunReportsError Then
            MessageBox.Show("Unexpected Report Error, " & vbCrLf & "Check Error Logs and Report to Tech Support")
            RunReportsError = False
        End If

    End Sub
    ''' <summary>
    ''' Back closes only this form and clears CloseRpt1.
    ''' </summary>
    Private Sub btnReturn_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnReturn.LinkClicked
        CloseRpt1 = False
        Me.Close()
    End Sub
    ''' <summary>
    ''' Closes the two earlier query forms and shows QryReportsForm again. RptState 0 restores
    ''' RptLoc, 1 minimizes it and any other value maximizes it; QryRptCancel is then set before
    ''' this form closes.
    ''' </summary>
    Private Sub btnCancel_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnCancel.LinkClicked
        QryRpt1Form.Close()
        QryRpt2Form.Close()
        QryReportsForm.Show()
        If QryReportsForm.RptState = FormWindowState.Normal Then
            QryReportsForm.Location = QryReportsForm.RptLoc
        ElseIf QryReportsForm.RptState = FormWindowState.Minimized Then
            QryReportsForm.WindowState = FormWindowState.Minimized
        Else
            QryReportsForm.WindowState = FormWindowState.Maximized
        End If

        QryRptCancel = True
        Me.Close()
    End Sub


End Class
End Namespace
