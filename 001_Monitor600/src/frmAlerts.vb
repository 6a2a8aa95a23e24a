Imports C1.Win.C1FlexGrid
Imports System.Net.Mail   'Used to Send Email
Imports System.Net

''' <summary>
''' Shows the alert rules of the item picked elsewhere (SelectedHost, SelectedUsercode, SelectedName
''' and SelectedFamily) in the grid and edits the alert options. LoadView fills the grid from the
''' shared Alerts table in MyDataSet and copies the Options values into the controls. Add and Edit
''' set the shared AlertAdd flag, and for edits EditingRow, then open frmAddAlert as a modal dialog
''' and reload the view. Delete removes a row from the in-memory table at once. Done checks the
''' timing and e-mail fields, writes them to Options, rebuilds the alert timespans and saves the
''' whole data set to the data file, while Cancel only closes the form, so option edits are dropped.
''' </summary>
Public Class frmAlerts

    ''' <summary>
    ''' Index of the hidden grid column that holds each alert's AlertID. Edit and Delete read it to
    ''' find the row in the Alerts table.
    ''' </summary>
    Private Const AlertColumn As Integer = 7

    Friend AddAlert As frmAddAlert
    ''' <summary>
    ''' Set to True at the start of Add, Edit and Delete, before the selection check, so it marks an
    ''' attempted change rather than a completed one.
    ''' </summary>
    Friend dbDirty As Boolean = False
    Friend CurRowCount As Integer = 0
    ''' <summary>
    ''' Set by txtInterval_Validating; Done stops early when it is True, leaving the error icon that
    ''' the validator already showed.
    ''' </summary>
    Private IntervalError As Boolean = False
    Private WarnIntervalError As Boolean = False

    ''' <summary>
    ''' The form is placed at the shared InitPoint before it is maximized, and the grid and option
    ''' controls are filled before the form first shows.
    ''' </summary>
    Private Sub Alerts_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load


        Me.Location = InitPoint
        Me.WindowState = FormWindowState.Maximized
        LoadView()


    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch on every call, so Add, Edit and Delete call it again to show
    ''' their changes; it also resets the option controls from Options, which discards any unsaved
    ''' edits in those boxes.
    ''' </summary>
    Private Sub LoadView()

        Dim MyRow As DataRow
        ' The order here fixes the grid layout; the last column, AlertID, is hidden (width 0) and
        ' is the key that Edit and Delete read back from column 7.
        Dim ColumnNames() As String = {"Active", "Level", "Structure", "Element", "Condition", "Value", "Calc Type", "AlertID"} 'Columns in Alerts View

        Dim X_col As Integer
        ' The designer's ColumnInfo gives the grid 8 columns, matching the 8 names, so the loop
        ' stays inside the array.
        Dim ColCount As Integer = fg.Cols.Count - 1 'Zero base so minus 1

        fg.Clear()        'Cleans data off the Grid prior to displaying

        CurRowCount = 0

        For X_col = 0 To ColCount                     'Build the Columns and Column Headings
            fg.Item(0, X_col) = ColumnNames(X_col)
        Next


        fg.Cols(0).Width = 55
        fg.Cols(0).DataType = GetType(Boolean)
        fg.Cols(1).Width = 65
        fg.Cols(2).Width = 125
        fg.Cols(3).Width = 145
        fg.Cols(4).Width = 60
        fg.Cols(5).Width = 60
        fg.Cols(6).Width = 60
        fg.Cols(AlertColumn).Width = 0
        fg.Cols(AlertColumn).Format = "n"
        'Adjust Width and Heights of Grid
        fg.Rows.Count = MyDataSet.Tables("Alerts").Rows.Count + 1
        ' Counts only the rows that match the selected item, so grid rows stay packed under the
        ' header even when other items' rows are skipped.
        Dim RowCount As Integer = 0

        For X_col = 0 To MyDataSet.Tables("Alerts").Rows.Count - 1
            MyRow = MyDataSet.Tables("Alerts").Rows(X_col)


            ' Table columns 0 to 3 identify the monitored item; only rules whose four values all
            ' equal the current selection are shown.
            If MyRow.Item(0).ToString = SelectedHost And
                MyRow.Item(1).ToString = SelectedUsercode And
                MyRow.Item(2).ToString = SelectedName And
                MyRow.Item(3).ToString = SelectedFamily Then

                ' Table columns are reordered for display: for example, a matching row with Active
                ' "True" in column 11 and AlertID "17" in column 4 becomes grid row RowCount+1
                ' with "True" in column 0 and 17 in hidden column 7.
                fg.Item(RowCount + 1, 0) = MyRow.Item(11).ToString
                fg.Item(RowCount + 1, 1) = MyRow.Item(5).ToString
                fg.Item(RowCount + 1, 2) = MyRow.Item(6).ToString
                fg.Item(RowCount + 1, 3) = MyRow.Item(7).ToString
                fg.Item(RowCount + 1, 4) = MyRow.Item(8).ToString
                fg.Item(RowCount + 1, 5) = MyRow.Item(9).ToString
                fg.Item(RowCount + 1, 6) = MyRow.Item(10).ToString
                fg.Item(RowCount + 1, AlertColumn) = MyRow.Item(4).ToString
                RowCount += 1
            End If


        Next

        ' The grid was first sized for every table row; this trims it to the header plus matches,
        ' e.g. 20 table rows with 3 matches gives 4 grid rows.
        fg.Rows.Count = RowCount + 1

        txtInterval.Text = Options.AlertInterval
        ckAlertsEnabled.Checked = Options.AlertEnabled
        txtEmailAddr.Text = Options.AlertEmailAddr
        ckEmail.Checked = Options.AlertEmail
        ckPopUp.Checked = Options.AlertPopUp
        txtWarnTime.Text = Options.AlertWarnInterval
        txtSMTPServer.Text = Options.AlertSMTPServer
        ckAuthReq.Checked = Options.AlertSMTPAuthReq
        txtUserId.Text = Options.AlertSMTPUserid
        txtPassword.Text = Options.AlertSMTPPassword

    End Sub

    Private Sub btnCancel_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnCancel.LinkClicked
        Me.Close()
    End Sub

    ''' <summary>
    ''' AlertAdd 0 tells frmAddAlert to create a new rule; ShowDialog blocks until that dialog
    ''' closes, so the dialog is disposed and the view reloaded only afterwards.
    ''' </summary>
    Private Sub btnAdd_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnAdd.LinkClicked

        dbDirty = True

        AlertAdd = 0            '0 means Add
        AddAlert = New frmAddAlert
        AddAlert.ShowDialog(Me)
        AddAlert.Dispose()
        LoadView()


    End Sub

    Private Sub btnEdit_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnEdit.LinkClicked


        dbDirty = True

        Dim RowNumber As Integer

        ' Row 0 is the header, so a RowSel below 1 means no alert row is selected.
        RowNumber = fg.RowSel

        If RowNumber < 1 Then
            MsgBox("You must select an item to Edit")
            Exit Sub
        End If

        AlertAdd = 1 'Set the Flag to update the record
        ' The AlertID stored in the hidden column tells frmAddAlert which table row to update.
        EditingRow = Integer.Parse(fg.Item(RowNumber, AlertColumn).ToString)
        AddAlert = New frmAddAlert
        AddAlert.ShowDialog(Me)
        AddAlert.Dispose()
        LoadView()
    End Sub

    ''' <summary>
    ''' Validation stops at the first failing check and shows it with the error provider; the form
    ''' closes and saves only when every check passes.
    ''' </summary>
    Private Sub btnDone_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnDone.LinkClicked

        Dim WarnTime As Integer = 30
        Dim Interval As Integer = 10


        ' A blank box is not parsed, leaving the default it is saved with below (30 and 10) for
        ' the comparisons.
        If txtWarnTime.Text <> "" Then

            Try
                WarnTime = Integer.Parse(txtWarnTime.Text)
            Catch ex As Exception
                EP.SetError(txtWarnTime, "Warning Time must be numeric")
                Exit Sub
            End Try

        End If

        If txtInterval.Text <> "" Then

            Try
                Interval = Integer.Parse(txtInterval.Text)
            Catch ex As Exception
                EP.SetError(txtInterval, "Interval Time must be numeric")
                Exit Sub
            End Try


        End If

        ' With a warning time of 30 and an interval of 10 the check passes; 5 and 10 fails.
        If WarnTime < Interval Then
            EP.SetError(txtWarnTime, "Warning Time must be greater than Interval Time")
        Else
            EP.SetError(txtWarnTime, "")

            If Interval < 1 Then
                EP.SetError(txtInterval, "Interval Time must be gtr than 0")
            Else
                EP.SetError(txtInterval, "")


                If ckEmail.Checked = True Or ckPopUp.Checked = True Then
                    If txtWarnTime.Text = "" Then
                        EP.SetError(txtWarnTime, "If Email Warning or PopUp Warning are checked you specify a Warning Time Interval")

                        Exit Sub
                    End If
                End If

                If ckEmail.Checked = True Then
                    If txtEmailAddr.Text = "" Then
                        EP.SetError(txtEmailAddr, "If Email is checked you must specify an email address")
                        Exit Sub
                    End If

                    If txtSMTPServer.Text = "" Then
                        EP.SetError(txtSMTPServer, "If Email is checked you must specify an SMTP Server")
                        Exit Sub
                    End If
                    If ckAuthReq.Checked = True Then
                        If txtUserId.Text = "" Then
                            EP.SetError(txtUserId, "If Email is checked you must specify an SMTP UserID")
                            Exit Sub
                        End If
                        If txtPassword.Text = "" Then
                            EP.SetError(txtPassword, "If Email is checked you must specify an SMTP Password")
                            Exit Sub
                        End If
                    Else
                        ' Without authentication the user ID and password are blanked so they are
                        ' saved empty in Options.
                        txtUserId.Text = "" 'If no Authentication Required, clean out UID and PW
                        txtPassword.Text = ""

                    End If

                End If

                If IntervalError = True Then
                    Exit Sub
                End If

                If ckAlertsEnabled.Checked = True Then

                    Options.AlertEnabled = True 'Change Alerts to Active
                    Globals.alActive = True

                Else

                    Options.AlertEnabled = False 'Change Alerts to Not Active
                    Globals.alActive = False

                End If

                'Update Options Screen On Memory Table
                If txtInterval.Text = "" Then
                    ' Blank boxes are saved with the same defaults the designer puts in the text
                    ' boxes, 10 and 30 minutes.
                    Options.AlertInterval = "10"
                Else
                    Options.AlertInterval = txtInterval.Text
                End If

                Options.AlertEmail = ckEmail.Checked


                If txtWarnTime.Text = "" Then
                    Options.AlertWarnInterval = "30"
                Else
                    Options.AlertWarnInterval = txtWarnTime.Text
                End If

                Options.AlertPopUp = ckPopUp.Checked
                Options.AlertSMTPAuthReq = ckAuthReq.Checked
                Options.AlertEmailAddr = txtEmailAddr.Text
                Options.AlertSMTPServer = txtSMTPServer.Text
                Options.AlertSMTPUserid = txtUserId.Text
                Options.AlertSMTPPassword = txtPassword.Text
                ' Both values are whole minutes; for example "10" becomes a 00:10:00 timespan.
                ' Parsing succeeds here because non-blank text was already parsed above and blanks
                ' were replaced by defaults.
                alTimeInterval = New TimeSpan(0, Integer.Parse(Options.AlertInterval), 0)
                Globals.alTimeWarnInterval = New TimeSpan(0, Integer.Parse(Options.AlertWarnInterval), 0)


                ' Called only after Options, the active flag and both timespans hold the new
                ' values.
                Globals.Build_Alerts()

                ' Writes the whole data set, including the Alerts table and the schema, to the
                ' file named by DatabasesTitle, so deletions and dialog edits reach disk only
                ' through Done.
                MyDataSet.WriteXml(DatabasesTitle, XmlWriteMode.WriteSchema)

                Me.Close()
            End If


        End If
    End Sub

    ''' <summary>
    ''' Deletes immediately, without confirmation and without opening frmAddAlert.
    ''' </summary>
    Private Sub btnDelete_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnDelete.LinkClicked

        dbDirty = True

        Dim RowNumber As Integer

        RowNumber = fg.RowSel

        If RowNumber < 1 Then
            MsgBox("You must select an item to Delete")
            Exit Sub
        End If

        AlertAdd = 2 'Set the Flag to Delete the record
        EditingRow = Integer.Parse(fg.Item(RowNumber, AlertColumn).ToString)
        ' Rows.Find looks up by the Alerts table's primary key, using the AlertID read from the
        ' hidden grid column.
        MyRow = MyDataSet.Tables("Alerts").Rows.Find(EditingRow)   'Find the Record to Delete
        MyRow.Delete()

        ' AcceptChanges takes the deleted row out of the table entirely, so LoadView no longer
        ' sees it and the next WriteXml does not carry it.
        MyDataSet.Tables("Alerts").AcceptChanges()
        LoadView()


    End Sub


    ''' <summary>
    ''' Runs when focus leaves the interval box: a blank box is refilled with "10" and passes, while
    ''' non-numeric text or a value below 1 sets IntervalError and an error icon.
    ''' </summary>
    Private Sub txtInterval_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInterval.Validating
        Dim Interval As Integer

        IntervalError = False

        If txtInterval.Text = "" Then
            txtInterval.Text = "10"
            Exit Sub
        End If

        Try
            Interval = Integer.Parse(txtInterval.Text)

        Catch ex As Exception
            EP.SetError(txtInterval, "Alert Interval Must be Numeric")
            IntervalError = True
            Exit Sub

        End Try

        If Interval < 1 Then
            EP.SetError(txtInterval, "Alert Interval must be 1 or higher")
            IntervalError = True
        Else
            EP.SetError(txtInterval, "")

        End If

    End Sub

    ''' <summary>
    ''' An address is required only while Email Warnings is checked; otherwise any earlier error
    ''' icon is cleared.
    ''' </summary>
    Private Sub txtEmailAddr_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtEmailAddr.Validating

        If ckEmail.Checked = True Then
            If txtEmailAddr.Text = "" Then
                EP.SetError(txtEmailAddr, "If email is checked you must supply an email address")

            Else
                EP.SetError(txtEmailAddr, "")

            End If

        Else
            EP.SetError(txtEmailAddr, "")

        End If

    End Sub

    ''' <summary>
    ''' A warning time is required only when e-mail or pop-up warnings are on; any text given must
    ''' parse as an integer.
    ''' </summary>
    Private Sub txtWarnTime_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtWarnTime.Validating

        WarnIntervalError = False

        If ckEmail.Checked = True Or ckPopUp.Checked = True Then
            If txtWarnTime.Text = "" Then
                EP.SetError(txtWarnTime, "If Email Warning or PopUp Warning are checked you specify a Warning Time Interval")

                Exit Sub
            End If
        End If

        Try
            Dim WarnTime As Integer = Integer.Parse(txtWarnTime.Text)
        Catch ex As Exception
            EP.SetError(txtWarnTime, "Warn Interval must be numeric")
            WarnIntervalError = True
            Exit Sub
        End Try

        EP.SetError(txtWarnTime, "")

    End Sub

    Private Sub btnCancel_Click_1(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sends a single HTML test message using the values currently in the boxes, not the saved
    ''' Options, so settings can be tried before Done. Any failure, including a badly formed address
    ''' rejected by MailAddress, is shown with the full exception text.
    ''' </summary>
    Private Sub cmdTestEmail_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdTestEmail.LinkClicked

        Dim MyMailMessage As MailMessage
        Dim MySmtpClient As SmtpClient
        Dim MyCredential As NetworkCredential
        Dim MyFrom As MailAddress
        Dim MyTo As MailAddress
        Dim MySubject As String
        Dim MyBody As String = ""

        Try

            MyFrom = New MailAddress("monitor@mailer.example")
            MyTo = New MailAddress(txtEmailAddr.Text)
            MySubject = "bridaVex Test Email"
            MyBody += "<br>" & "This is a test Email Message from bridaVex Monitor"
            MyBody += "<br>"
            MyBody += "Time was " & DateTime.Now.ToString
            ' IsBodyHtml is set below, so the <br> tags show as line breaks.
            MyBody = "<html><body>" + MyBody + "</body></html>"

            MyMailMessage = New MailMessage(MyFrom, MyTo)
            MyMailMessage.IsBodyHtml = True
            MyMailMessage.Subject = MySubject
            MyMailMessage.Body = MyBody

            MySmtpClient = New SmtpClient(txtSMTPServer.Text)

            MyCredential = New NetworkCredential(txtUserId.Text, txtPassword.Text)

            If ckAuthReq.Checked Then
                MySmtpClient.Credentials = MyCredential
                MySmtpClient.UseDefaultCredentials = False
            Else
                MySmtpClient.UseDefaultCredentials = True
            End If

            MySmtpClient.Send(MyMailMessage)

        Catch ae As Exception

            MessageBox.Show(ae.ToString())

        Finally
            If MyMailMessage IsNot Nothing Then MyMailMessage.Dispose()
            If MySmtpClient IsNot Nothing Then MySmtpClient.Dispose()
        End Try


    End Sub
End Class
