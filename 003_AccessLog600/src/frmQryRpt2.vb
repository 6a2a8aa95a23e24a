Namespace AccessLog_60._0
''' <summary>
''' Second step of the query report: further conditions on any field, each in its own Qry* slot
''' and listed with the first step's. Next builds QueryWhereStr from them all and opens the sort
''' and format step (frmQryRpt3) in its place.
''' </summary>
Public Class frmQryRpt2
    Friend WithEvents QryRpt3 As frmQryRpt3

    Private Sub frmQryRpt2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Location = InitPoint
        cboField.Items.AddRange(QryFieldNames)
        cboCondition.Items.AddRange(QryConditions)
        cboField.SelectedIndex = 0
        cboCondition.SelectedIndex = 0
        ShowConditions()
    End Sub

    Private Sub ShowConditions()
        ListBox1.Items.Clear()
        For i = 0 To 19
            If QryType(i) > 0 Then
                ListBox1.Items.Add(QryFieldNames(QryField(i)) & " " & QryConditions(QryCondition(i)) & " " & QryValue1(i) &
                                   If(QryCondition(i) = 4, " and " & QryValue2(i), ""))
            End If
        Next
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        lblError.Text = AddQrySlot(cboField.SelectedIndex, cboCondition.SelectedIndex, txtValue1.Text, txtValue2.Text)
        ShowConditions()
    End Sub

    ''' <summary>
    ''' QryCancelIdx becomes the slot of the chosen line, counting used slots only; that slot is
    ''' then freed.
    ''' </summary>
    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        Dim n As Integer = ListBox1.SelectedIndex
        If n < 0 Then Return
        QryCancelIdx = -1
        Do
            QryCancelIdx += 1
            If QryType(QryCancelIdx) > 0 Then n -= 1
        Loop While n >= 0
        QryType(QryCancelIdx) = 0
        ShowConditions()
    End Sub

    Private Sub btnNext_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnNext.LinkClicked
        BuildQueryWhere()
        QryRpt3 = New frmQryRpt3
        QryRpt3.MdiParent = MdiParent
        Hide()
        QryRpt3.Show()
    End Sub

    Private Sub btnBack_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnBack.LinkClicked
        CloseRpt1 = False
        Close()
    End Sub

    Private Sub btnCancel_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnCancel.LinkClicked
        CloseRpt1 = True
        Close()
    End Sub

    ''' <summary>
    ''' Back on the last step shows this step again. Cancel there has already closed this step and
    ''' the first and brought back the reports menu, as QryRptCancel tells.
    ''' </summary>
    Private Sub QryRpt3_FormClosed(sender As Object, e As FormClosedEventArgs) Handles QryRpt3.FormClosed
        If QryRptCancel Then
            QryRptCancel = False
        Else
            Show()
        End If
    End Sub

End Class
End Namespace
