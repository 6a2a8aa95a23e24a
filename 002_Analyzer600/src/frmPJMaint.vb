''' <summary>
''' Adds, changes and deletes print jobs: the header RunPrintJob reads through GetPJHeader (host or
''' All, database or All, printer Default, PDF or a printer name, PDF folder) and the report lines
''' it reads through GetPJDetail, each a ReportList entry kept as "type,subtype".
''' </summary>
Public Class frmPJMaint
    ''' <summary>
    ''' Name of the job on screen as it was loaded; empty for a new job. Saving under another name
    ''' renames the job.
    ''' </summary>
    Dim LoadedName As String = ""

    ''' <summary>
    ''' Fills the choices before any job is shown: hosts and databases each led by All, printers led
    ''' by Default and PDF and then the installed printers, and every ReportList entry as a report
    ''' line; it ends on an empty new job.
    ''' </summary>
    Private Sub frmPJMaint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
        cboHost.Items.Add("All")
        cboDatabase.Items.Add("All")
        For Each Row As DataRow In ProcTable("PJDBs1", "@Param1", "").Rows
            ' PJDBs1 gives one row per host and database pair, so the Contains checks keep each
            ' host and each database name in its list once.
            If Not cboHost.Items.Contains(Row.Item(0).ToString) Then cboHost.Items.Add(Row.Item(0).ToString)
            If Not cboDatabase.Items.Contains(Row.Item(1).ToString) Then cboDatabase.Items.Add(Row.Item(1).ToString)
        Next
        cboPrinter.Items.Add("Default")
        cboPrinter.Items.Add("PDF")
        For Each PrinterName As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            cboPrinter.Items.Add(PrinterName)
        Next
        ' A line reads "type,subtype name", as GetPJDetail gives it back.
        For Each Entry As String In ReportList
            cboReports.Items.Add(Entry.Split(","c)(0) & "," & Entry.Split(","c)(1) & " " & Entry.Split(","c)(3))
        Next
        ListJobs()
        ClearJob()
    End Sub

    Private Sub ListJobs()
        lstJobs.Items.Clear()
        For Each Row As DataRow In ProcTable("GetPJNames").Rows
            lstJobs.Items.Add(Row.Item(0).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Resets the screen to a new job: an empty LoadedName makes Save add rather than rewrite, with
    ''' All, All and PDF as the starting header.
    ''' </summary>
    Private Sub ClearJob()
        LoadedName = ""
        txtName.Text = ""
        cboHost.Text = "All"
        cboDatabase.Text = "All"
        cboPrinter.Text = "PDF"
        txtPDFdir.Text = ""
        lstLines.Items.Clear()
    End Sub

    Private Sub lstJobs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstJobs.SelectedIndexChanged
        If lstJobs.SelectedIndex = -1 Then Exit Sub
        ' Header columns 1 to 4 hold host, database, printer and PDF folder; a name with no header
        ' row leaves the screen as it was.
        Dim dtHeader As DataTable = ProcTable("GetPJHeader", "@PJName", lstJobs.Text)
        If dtHeader.Rows.Count = 0 Then Exit Sub
        LoadedName = lstJobs.Text
        txtName.Text = LoadedName
        cboHost.Text = dtHeader.Rows(0).Item(1).ToString
        cboDatabase.Text = dtHeader.Rows(0).Item(2).ToString
        cboPrinter.Text = dtHeader.Rows(0).Item(3).ToString
        txtPDFdir.Text = dtHeader.Rows(0).Item(4).ToString
        lstLines.Items.Clear()
        For Each Row As DataRow In ProcTable("GetPJDetail", "@PJName", LoadedName).Rows
            ' Joins detail columns 5 and 2 with a space, so a stored line reads the same as one
            ' added from cboReports and Save can split either.
            lstLines.Items.Add(Row.Item(5).ToString & " " & Row.Item(2).ToString)
        Next
    End Sub

    Private Sub cmdAddLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddLine.Click
        If cboReports.SelectedIndex <> -1 Then
            ' Only a report picked from the list is added, so every line keeps the type,subtype
            ' name form.
            lstLines.Items.Add(cboReports.Text)
        End If
    End Sub

    Private Sub cmdRemoveLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveLine.Click
        If lstLines.SelectedIndex <> -1 Then
            lstLines.Items.RemoveAt(lstLines.SelectedIndex)
        End If
    End Sub

    Private Sub cmdNew_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdNew.LinkClicked
        ' ClearSelected raises SelectedIndexChanged with index -1, which exits at once, so
        ' ClearJob alone decides the emptied screen.
        lstJobs.ClearSelected()
        ClearJob()
    End Sub

    Private Sub cmdSave_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdSave.LinkClicked
        Dim JobName As String = txtName.Text.Trim
        If JobName = "" Or cboHost.Text.Trim = "" Or cboDatabase.Text.Trim = "" Or cboPrinter.Text.Trim = "" Then
            MessageBox.Show("Name, Host, Database and Printer are required", "Print Job", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' A clash counts only under a name other than the loaded one; saving under the loaded name
        ' rewrites that job.
        If JobName <> LoadedName And lstJobs.Items.Contains(JobName) Then
            MessageBox.Show("Print Job " & JobName & " already exists", "Print Job", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' A change rewrites the whole job; a changed name removes the old one.
        If LoadedName <> "" Then ProcTable("PJDelete", "@PJName", LoadedName)
        ProcTable("PJAddHeader", "@PJName", JobName, "@Host", cboHost.Text.Trim, "@Database", cboDatabase.Text.Trim,
                "@Printer", cboPrinter.Text.Trim, "@PDFdir", txtPDFdir.Text.Trim)
        For i As Integer = 0 To lstLines.Items.Count - 1
            ' Splitting on space and comma into at most 3 parts keeps spaces in the name: "1,2 Pop
            ' Growth Report" gives "1", "2" and "Pop Growth Report".
            Dim Line As String() = lstLines.Items(i).ToString.Split(New Char() {" "c, ","c}, 3)
            ProcTable("PJAddDetail", "@PJName", JobName, "@RptName", Line(2), "@Type", CInt(Line(0)), "@SubType", CInt(Line(1)))
        Next
        ListJobs()
        ' Selecting the saved name raises SelectedIndexChanged, which reloads the job and sets
        ' LoadedName to JobName, so a second Save rewrites it instead of reporting it as existing.
        lstJobs.SelectedItem = JobName
    End Sub

    Private Sub cmdDelete_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdDelete.LinkClicked
        ' A job that was never loaded or saved has no rows to delete.
        If LoadedName = "" Then Exit Sub
        ProcTable("PJDelete", "@PJName", LoadedName)
        ListJobs()
        ClearJob()
    End Sub

    Private Sub cmdMainMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdMainMenu.LinkClicked
        Me.Close()
    End Sub

End Class
