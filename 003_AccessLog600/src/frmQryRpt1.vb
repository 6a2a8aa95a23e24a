Namespace AccessLog_60._0
''' <summary>
''' First step of the query report: host, database, program and date-time range. Next turns them
''' into the first Qry* slots, sets BasicQueryStr and opens the conditions step in its place.
''' </summary>
Public Class frmQryRpt1
    Friend WithEvents QryRpt2 As frmQryRpt2

    Private Sub frmQryRpt1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Location = InitPoint
        cboHost.Items.Add("(All)")
        Using cn As New SqlConnection(DBConString)
            cn.Open()
            Dim Reader As SqlDataReader = New SqlCommand("Select LogHost From Logs Group By LogHost Order By LogHost", cn).ExecuteReader()
            Do While Reader.Read()
                cboHost.Items.Add(Reader("LogHost"))
            Loop
        End Using
        cboHost.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' A host's databases and programs are read with the loader's own lists (SetupLists).
    ''' </summary>
    Private Sub cboHost_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboHost.SelectedIndexChanged
        cboDatabase.Items.Clear()
        cboProgram.Items.Clear()
        cboDatabase.Items.Add("(All)")
        cboProgram.Items.Add("(All)")
        If cboHost.SelectedIndex > 0 Then
            HostName = cboHost.Text
            SetupLists()
            For Each Key In DBEntries.Keys
                cboDatabase.Items.Add(Key)
            Next
            For Each Key In ProgEntries.Keys
                cboProgram.Items.Add(Key)
            Next
        End If
        cboDatabase.SelectedIndex = 0
        cboProgram.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Starts the query with every slot unused, adds one per choice made here, and sets the select
    ''' list and joins. Returns "" or the message telling what to correct.
    ''' </summary>
    Friend Function SetCriteria() As String
        Dim Msg As String = ""
        Array.Clear(QryType, 0, QryType.Length)
        If cboHost.SelectedIndex > 0 Then Msg = AddQrySlot(0, 0, cboHost.Text, "")
        If cboDatabase.SelectedIndex > 0 Then Msg = AddQrySlot(1, 0, cboDatabase.Text, "")
        If cboProgram.SelectedIndex > 0 Then Msg = AddQrySlot(2, 0, cboProgram.Text, "")
        If txtFrom.Text <> "" And txtTo.Text <> "" Then
            Msg = AddQrySlot(3, 4, txtFrom.Text, txtTo.Text)
        ElseIf txtFrom.Text <> "" Then
            Msg = AddQrySlot(3, 2, txtFrom.Text, "")
        ElseIf txtTo.Text <> "" Then
            Msg = AddQrySlot(3, 3, txtTo.Text, "")
        End If
        ' frmQryRpt3 puts SELECT before this and the WHERE and ORDER BY after it.
        BasicQueryStr = "LogHost, DBName, ProgName, EntDateTime, EntMixNbr, EntStkNbr, EntStrNbr, EntStrName, " &
                        "EntDMSIIVerb, EntResult, EntUsercode, EntAccesscode FROM Entries " &
                        "JOIN Logs ON EntLogNbr = LogNbr JOIN Databases ON EntDBNbr = DBNbr JOIN Programs ON EntProgNbr = ProgNbr"
        Return Msg
    End Function

    Private Sub btnNext_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnNext.LinkClicked
        lblError.Text = SetCriteria()
        If lblError.Text <> "" Then Return
        QryRpt2 = New frmQryRpt2
        QryRpt2Form = QryRpt2
        ' Closing the next step any way but Back ends the query.
        CloseRpt1 = True
        QryRpt2.MdiParent = MdiParent
        Hide()
        QryRpt2.Show()
    End Sub

    Private Sub btnCancel_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnCancel.LinkClicked
        Close()
    End Sub

    ''' <summary>
    ''' Back on the next step shows this one again; otherwise this step closes too. Cancel on the
    ''' last step closes this form before the second, so it is gone by then.
    ''' </summary>
    Private Sub QryRpt2_FormClosed(sender As Object, e As FormClosedEventArgs) Handles QryRpt2.FormClosed
        If IsDisposed Then Return
        If CloseRpt1 Then
            Close()
        Else
            Show()
        End If
    End Sub

End Class
End Namespace
