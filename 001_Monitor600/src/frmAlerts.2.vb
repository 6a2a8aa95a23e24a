Imports System.Net.Mail
Imports System.Net


Public Class frmAlerts

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Index of the hidden grid column that holds each alert's AlertID. Edit and Delete read it to
    ''' find the row in the Alerts table.
    ''' </summary>
    Private Const AlertColumn As Integer = 7
    Friend AddAlert As frmAddAlert
    Friend dbDirty As Boolean = False
    Friend CurRowCount As Integer = 0
    Dim IntervalError As Boolean = False
    Dim WarnIntervalError As Boolean = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Alerts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
        Me.WindowState = FormWindowState.Maximized
        LoadView()
    End Sub
    Private Sub LoadView()
        Dim I As Integer
        Dim dr As DataRow
        Dim RowCount As Integer

        Dim Hdg(7) As String
        Hdg(0) = "Active"
        Hdg(1) = "Level"
        Hdg(2) = "Structure"
        Hdg(3) = "Element"
        Hdg(4) = "Condition"
        Hdg(5) = "Value"
        Hdg(6) = "Calc Type"
        Hdg(7) = "AlertID"

        fg.Clear()
        CurRowCount = 0

        ' Hdg has 8 entries, matching the 8 columns set in ColumnInfo. A grid with more columns
        ' would index past the end of Hdg.
        For I = 0 To fg.Cols.Count - 1
            fg(0, I) = Hdg(I)
        Next
        fg.Cols(0).Width = 55
        fg.Cols(0).DataType = GetType(Boolean)
        fg.Cols(1).Width = 65
        fg.Cols(2).Width = 125
        fg.Cols(3).Width = 145
        fg.Cols(4).Width = 60
        fg.Cols(5).Width = 60
        fg.Cols(6).Width = 60
        fg.Cols(7).Width = 0
        fg.Cols(7).Format = "n"

        ' Sized for every alert first and trimmed at the end once the matching rows are counted.
        ' With 12 alerts and 3 matching the selection, the grid goes from 13 rows to 4.
        fg.Rows.Count = MyDataSet.Tables("Alerts").Rows.Count + 1
        RowCount = 0
        For I = 0 To MyDataSet.Tables("Alerts").Rows.Count - 1
            dr = MyDataSet.Tables("Alerts").Rows(I)

            ' Only alerts whose host, usercode, name and family all match the current selection
            ' are listed.
            If (dr(0).ToString = SelectedHost And dr(1).ToString = SelectedUsercode And dr(2).ToString = SelectedName And dr(3).ToString = SelectedFamily) Then

                ' Data starts at row 1 because row 0 holds the headings.
                fg(RowCount + 1, 0) = dr(11).ToString()
                fg(RowCount + 1, 1) = dr(5).ToString()
                fg(RowCount + 1, 2) = dr(6).ToString()
                fg(RowCount + 1, 3) = dr(7).ToString()
                fg(RowCount + 1, 4) = dr(8).ToString
                fg(RowCount + 1, 5) = dr(9).ToString()
                fg(RowCount + 1, 6) = dr(10).ToString()
                fg(RowCount + 1, 7) = dr(4).ToString
                RowCount = RowCount + 1
            End If
        Next
        fg.Rows.Count = RowCount + 1
        txtInterval.Text = AlertInterval
        ckAlertsEnabled.Checked = AlertEnabled
        txtEmailAddr.Text = AlertEmailAddr

        ckEmail.Checked = AlertEmail
        ckPopUp.Checked = AlertPopUp
        txtWarnTime.Text = AlertWarnInterval
        txtSMTPServer.Text = AlertSMTPServer
        ckAuthReq.Checked = AlertSMTPAuthReq
        txtUserId.Text = AlertSMTPUserid
        txtPassword.Text = AlertSMTPPassword

    End Sub

    Private Sub btnCancel_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnCancel.LinkClicked
        Me.Close()
    End Sub
    Private Sub btnAdd_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnAdd.LinkClicked
        dbDirty = True
        ' AlertAdd is set to 0 for add, 1 for edit and 2 for delete before the row is handled.
        AlertAdd = 0
        AddAlert = New frmAddAlert
        AddAlert.ShowDialog(Me)
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here. The
        ' grid is then reloaded from the dataset.
        AddAlert.Dispose()
        LoadView()
    End Sub

    Private Sub btnEdit_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnEdit.LinkClicked

        Dim s As Integer
        dbDirty = True
        s = fg.RowSel

        ' Row 0 is the heading row, so any value below 1 means no alert row is selected.
        If s < 1 Then
            MsgBox("You must select an item to Edit")
        Else
            AlertAdd = 1
            EditingRow = Integer.Parse(fg(s, AlertColumn).ToString)
            AddAlert = New frmAddAlert
            AddAlert.ShowDialog(Me)
            AddAlert.Dispose()
            LoadView()

        End If
    End Sub

    Private Sub btnDone_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnDone.LinkClicked
        Dim WarnInterval As Integer
        Dim PollInterval As Integer

        If txtWarnTime.Text <> "" Then
            Try
                WarnInterval = Integer.Parse(txtWarnTime.Text)
            Catch ex As Exception
                EP.SetError(txtWarnTime, "Warning Time must be numeric")
                Return
            End Try
        End If
        If txtInterval.Text <> "" Then
            Try
                PollInterval = Integer.Parse(txtInterval.Text)
            Catch ex As Exception
                EP.SetError(txtInterval, "Interval Time must be numeric")
                Return
            End Try
        End If
        ' An empty box leaves its value at 0. The test is strict, so a warning time equal to the
        ' interval passes: 10 and 10 are accepted, while a warning time of 5 with an interval of
        ' 10 is rejected.
        If WarnInterval < PollInterval Then
            EP.SetError(txtWarnTime, "Warning Time must be greater than Interval Time")
            Return
        Else
            EP.SetError(txtWarnTime, "")
        End If
        If PollInterval < 1 Then
            EP.SetError(txtInterval, "Interval Time must be gtr than 10")
            Return
        Else

            EP.SetError(txtInterval, "")
        End If
        If ckEmail.Checked = True Or ckPopUp.Checked = True Then
            If txtWarnTime.Text = "" Then
                EP.SetError(txtWarnTime, "If Email Warning or PopUp Warning are checked you specify a Warning Time Interval")
                Return
            End If
            If ckEmail.Checked = True Then
                If txtEmailAddr.Text = "" Then
                    EP.SetError(txtEmailAddr, "If Email is checked you must specify an email address")
                    Return
                End If
                If txtSMTPServer.Text = "" Then
                    EP.SetError(txtSMTPServer, "If Email is checked you must specify an SMTP Server")
                    Return
                End If
                If ckAuthReq.Checked = True Then
                    If txtUserId.Text = "" Then
                        EP.SetError(txtUserId, "If Email is checked you must specify an SMTP UserID")
                        Return
                    End If
                    If txtPassword.Text = "" Then
                        EP.SetError(txtPassword, "If Email is checked you must specify an SMTP Password")
                        Return
                    End If
                Else
                    ' Without authorization the user ID and password are blanked, so they are not
                    ' saved.
                    txtUserId.Text = ""
                    txtPassword.Text = ""
                End If
            End If
        End If

        ' This flag is set by txtInterval_Validating, and while it is set nothing is saved.
        If IntervalError Then
            Return
        End If

        If ckAlertsEnabled.Checked = True Then
            AlertEnabled = True
            alActive = True
        Else
            AlertEnabled = False
            alActive = False
        End If
        ' An empty box falls back to 10 minutes, the same as the designer default and the
        ' Validating handler.
        If txtInterval.Text = "" Then
            AlertInterval = "10"
        Else
            AlertInterval = txtInterval.Text
        End If

        AlertEmail = ckEmail.Checked
        ' An empty box falls back to 30 minutes, matching the designer default.
        If txtWarnTime.Text = "" Then
            AlertWarnInterval = "30"

        Else
            AlertWarnInterval = txtWarnTime.Text
        End If
        AlertPopUp = ckPopUp.Checked
        AlertSMTPAuthReq = ckAuthReq.Checked
        AlertEmailAddr = txtEmailAddr.Text
        AlertSMTPServer = txtSMTPServer.Text
        AlertSMTPUserid = txtUserId.Text
        AlertSMTPPassword = txtPassword.Text
        ' The value is in minutes, so "10" gives a TimeSpan of 00:10:00. Parsing here cannot fail,
        ' because the text either parsed above or was replaced by a default.
        alTimeInterval = New TimeSpan(0, Integer.Parse(AlertInterval), 0)
        alTimeWarnInterval = New TimeSpan(0, Integer.Parse(AlertWarnInterval), 0)
        Build_Alerts()
        ' WriteSchema puts the schema in the file with the data, so column types and keys come
        ' back when the file is read.
        MyDataSet.WriteXml(DatabasesTitle, XmlWriteMode.WriteSchema)
        Me.Close()
    End Sub

    Private Sub btnDelete_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnDelete.LinkClicked

        Dim s As Integer
        dbDirty = True

        s = fg.RowSel
        If s < 1 Then
            MsgBox("You must select an item to Delete")
        Else
            AlertAdd = 2
            EditingRow = Integer.Parse(fg(s, AlertColumn).ToString)
            ' Rows.Find looks up the AlertID in the table's primary key. AcceptChanges removes the
            ' row from the table at once instead of leaving it marked Deleted. The XML file is
            ' written only by Done.
            MyRow = MyDataSet.Tables("Alerts").Rows.Find(EditingRow)
            MyRow.Delete()
            MyDataSet.Tables("Alerts").AcceptChanges()

            LoadView()

        End If

    End Sub

    Private Sub txtInterval_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInterval.Validating
        Dim PollInterval As Integer
        IntervalError = False
        ' An empty box is filled with the default and raises no error.
        If txtInterval.Text = "" Then
            txtInterval.Text = "10"
            Return
        End If


        Try
            PollInterval = Integer.Parse(txtInterval.Text)

        Catch ex As Exception
            EP.SetError(txtInterval, "Alert Interval Must be Numeric")
            IntervalError = True
            Return
        End Try

        ' Zero and negative intervals are rejected.
        If PollInterval < 1 Then
            EP.SetError(txtInterval, "Alert Interval must be 10 or higher")
            IntervalError = True
        Else
            EP.SetError(txtInterval, "")
        End If

    End Sub

    Private Sub txtEmailAddr_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtEmailAddr.Validating

        If ckEmail.Checked = True Then
            If txtEmailAddr.Text = "" Then
                EP.SetError(txtEmailAddr, "If email is checked you must supply an email address")
                Return
            End If
        Else
            EP.SetError(txtEmailAddr, "")
        End If
    End Sub

    Private Sub txtWarnTime_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtWarnTime.Validating
        Dim PollInterval As Integer


        WarnIntervalError = False
        If ckEmail.Checked = True Or ckPopUp.Checked = True Then
            If txtWarnTime.Text = "" Then
                EP.SetError(txtWarnTime, "If Email Warning or PopUp Warning are checked you specify a Warning Time Interval")
                Return
            End If

        End If
        Try
            PollInterval = Integer.Parse(txtWarnTime.Text)
        Catch ex As Exception
            EP.SetError(txtWarnTime, "Warn Interval must be numeric")
            WarnIntervalError = True
            Return
        End Try
        EP.SetError(txtWarnTime, "")
    End Sub

    Private Sub btnCancel_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub cmdTestEmail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdTestEmail.LinkClicked

        Dim msgBody As String = ""
        Dim msg As MailMessage
        Dim mySmtpClient As SmtpClient
        Dim authInfo As NetworkCredential
        Try
            Dim mail As New MailAddress("alerts@pinewood.example")
            ' MailAddress throws on an empty or malformed address. The Catch below then shows that
            ' exception.
            Dim toMailaddress As New MailAddress(txtEmailAddr.Text)
            Dim subject As String = "Pinewood Test Email"
            msgBody = msgBody + "<br>This is a test Email Message from Pinewood Monitor"

            msgBody = msgBody + "<br>"
            msgBody = msgBody + "Time was " + DateTime.Now.ToString
            ' The body is wrapped in an html element and sent with IsBodyHtml, so the br tags
            ' become line breaks.
            msgBody = "<html><body>" + msgBody + "</body></html>"
            msg = New MailMessage(mail, toMailaddress)
            msg.IsBodyHtml = True
            msg.Subject = subject
            msg.Body = msgBody
            mySmtpClient = New SmtpClient(txtSMTPServer.Text)
            authInfo = New System.Net.NetworkCredential(txtUserId.Text, txtPassword.Text)
            If ckAuthReq.Checked = True Then
                mySmtpClient.Credentials = authInfo
                mySmtpClient.UseDefaultCredentials = False
            Else
                mySmtpClient.UseDefaultCredentials = True

            End If
            mySmtpClient.Credentials = authInfo
            mySmtpClient.Send(msg)
        Catch ex As Exception
            ' Every failure, from a bad address to a refused connection, shows the full exception
            ' text.
            MessageBox.Show(ex.ToString())
        End Try

    End Sub
End Class
