Public Class frmAddDB


    Private Sub btnCancel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnCancel.LinkClicked
        Me.Close()
    End Sub

    Private Sub frmAddDB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' DBAdd picks the mode: 0 prepares a blank entry to add, and 1 loads the row at EditingRow
        ' for editing. Any other value skips both, so the designer's "Add" caption and title stay
        ' and no action tooltips are set.
        Select Case DBAdd
            Case 0

                btnAdd.Text = "Add"
                Me.Text = "Adding Database Entry"

                Me.TT.SetToolTip(btnAdd, "Click to Add Entry to DB Directory")
                Me.TT.SetToolTip(btnCancel, "Click to Cancel Add and exit")

            Case 1

                btnAdd.Text = "Edit"
                Me.Text = "Editing Database Entry"

                MyRow = MyDataSet.Tables("Databases").Rows(EditingRow)
                ' Every text field is shown uppercased, the same way btnAdd_LinkClicked stores it.
                Me.txtHost.Text = MyRow.Item("DBHost").ToString.ToUpper
                Me.txtUserCode.Text = MyRow.Item("DBUsercode").ToString.ToUpper
                Me.txtName.Text = MyRow.Item("DBName").ToString.ToUpper
                Me.txtFamily.Text = MyRow.Item("DBFamily").ToString.ToUpper
                ' CBool on a DBNull value throws, so a missing flag is first written back into the
                ' row as False. This changes the row on load, even if the edit is then cancelled.
                If IsDBNull(MyRow.Item("DBRDBDatabase")) Then MyRow.Item("DBRDBDatabase") = False
                Me.ckRDBDatabase.Checked = CBool(MyRow.Item("DBRDBDatabase"))
                Me.txtRDBFunc.Text = MyRow.Item("RDBLibFunctionName").ToString.ToUpper
                Me.txtIPAddr.Text = MyRow.Item("DBIPAddr").ToString.ToUpper

                Me.TT.SetToolTip(btnAdd, "Click to Save Edit")
                Me.TT.SetToolTip(btnCancel, "Click to Cancel Edit")
        End Select

        Me.TT.SetToolTip(txtHost, "The name of the MCP Host you will connect to for this database (required)")
        Me.TT.SetToolTip(txtUserCode, "The usercode of the database or use '*' for non-usercode databases (required)")
        Me.TT.SetToolTip(txtName, "The database name (required)")
        Me.TT.SetToolTip(txtFamily, "The pack family the database control file is located on (required)")
        Me.TT.SetToolTip(Me.txtIPAddr, "The IP address for the host the database is located on (optional)")
        Me.TT.SetToolTip(Me.txtRDBFunc, "The SL Function Name to connect to for RDB (optional)")
    End Sub

    Private Sub btnAdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnAdd.LinkClicked
        ' Every required field is checked before returning, so all blank fields are flagged at
        ' once rather than one per click.
        Dim HaveError As Boolean = False
        Dim NewDirectory As Boolean = False

        ' Only an exactly empty string fails; a field holding just spaces passes this check.
        If Me.txtHost.Text = "" Then
            Me.EP.SetError(txtHost, "Host is required")
            HaveError = True
        Else
            Me.EP.SetError(txtHost, "")
        End If
        If Me.txtUserCode.Text = "" Then
            Me.EP.SetError(txtUserCode, "Usercode is required")
            HaveError = True
        Else
            Me.EP.SetError(txtUserCode, "")
        End If
        If Me.txtName.Text = "" Then
            Me.EP.SetError(txtName, "DB Name is required")
            HaveError = True
        Else
            Me.EP.SetError(txtName, "")
        End If
        If Me.txtFamily.Text = "" Then
            Me.EP.SetError(txtFamily, "Pack Family Name is required")
            HaveError = True
        Else
            Me.EP.SetError(txtFamily, "")
        End If
        If HaveError Then
            Return
        End If

        Select Case DBAdd
            Case 0

                ' NewRow builds a detached row with the table's columns; it joins the table only
                ' when Rows.Add succeeds below.
                MyRow = MyDataSet.Tables("Databases").NewRow
                MyRow.Item("DBHost") = Me.txtHost.Text.ToUpper
                MyRow.Item("DBUsercode") = Me.txtUserCode.Text.ToUpper
                MyRow.Item("DBName") = Me.txtName.Text.ToUpper
                MyRow.Item("DBFamily") = Me.txtFamily.Text.ToUpper
                MyRow.Item("DBRDBDatabase") = Me.ckRDBDatabase.Checked
                MyRow.Item("DBIPAddr") = Me.txtIPAddr.Text.ToUpper
                ' The function name depends on the RDB flag. For example, checked with a blank
                ' name stores "RDBSUPPORT", and unchecked with "XYZ" stores "". The text box is
                ' rewritten too, so the form shows what was saved.
                If Me.ckRDBDatabase.Checked Then
                    If Me.txtRDBFunc.Text = "" Then
                        Me.txtRDBFunc.Text = "RDBSUPPORT"
                    End If
                Else
                    Me.txtRDBFunc.Text = ""
                End If
                MyRow.Item("RDBLibFunctionName") = Me.txtRDBFunc.Text.ToUpper

                Try
                    ' A ConstraintException from Rows.Add is reported as a duplicate entry.
                    ' Returning here skips Close, so the dialog stays open with the typed values
                    ' for correction.
                    MyDataSet.Tables("Databases").Rows.Add(MyRow)
                Catch ex As System.Data.ConstraintException
                    MessageBox.Show("Duplicate Database, Not Added", "Duplicate Entry")
                    Return
                End Try

            Case 1


                ' Editing writes straight into the existing row, so no separate Add step is
                ' needed. BeginEdit holds the key check until EndEdit below.
                MyRow = MyDataSet.Tables("Databases").Rows(EditingRow)
                MyRow.BeginEdit()
                MyRow.Item("DBHost") = Me.txtHost.Text.ToUpper
                MyRow.Item("DBUsercode") = Me.txtUserCode.Text.ToUpper
                MyRow.Item("DBName") = Me.txtName.Text.ToUpper
                MyRow.Item("DBFamily") = Me.txtFamily.Text.ToUpper
                MyRow.Item("DBRDBDatabase") = Me.ckRDBDatabase.Checked
                MyRow.Item("DBIPAddr") = Me.txtIPAddr.Text.ToUpper
                ' This uses the same RDB rule as the add branch, so both modes store the function
                ' name the same way.
                If Me.ckRDBDatabase.Checked Then
                    If Me.txtRDBFunc.Text = "" Then
                        Me.txtRDBFunc.Text = "RDBSUPPORT"
                    End If
                Else
                    Me.txtRDBFunc.Text = ""
                End If
                MyRow.Item("RDBLibFunctionName") = Me.txtRDBFunc.Text.ToUpper

                Try
                    ' As in the add branch, an edit that matches another entry is reported as a
                    ' duplicate; the row keeps its old values and the dialog stays open.
                    MyRow.EndEdit()
                Catch ex As System.Data.ConstraintException
                    MyRow.CancelEdit()
                    MessageBox.Show("Duplicate Database, Not Changed", "Duplicate Entry")
                    Return
                End Try

                ' AcceptChanges commits every pending change in the table, not just this row, and
                ' leaves all rows Unchanged. The add branch does not call it, so a new row keeps
                ' its Added state.
                MyDataSet.Tables("Databases").AcceptChanges()


        End Select

        ' The dialog closes only after a successful add or edit; the failure paths return before
        ' reaching here.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each Validating handler repeats its field's required check from btnAdd_LinkClicked when
    ''' focus leaves the box. They never set e.Cancel, so the user can still move off a blank field
    ''' with only the error icon shown.
    ''' </summary>
    Private Sub txtHost_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHost.Validating
        If Me.txtHost.Text = "" Then
            Me.EP.SetError(Me.txtHost, "Host is required")
        Else
            Me.EP.SetError(Me.txtHost, "")
        End If
    End Sub
    Private Sub txtUserCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtUserCode.Validating
        If Me.txtUserCode.Text = "" Then
            Me.EP.SetError(Me.txtUserCode, "Usercode is required")
        Else
            Me.EP.SetError(Me.txtUserCode, "")
        End If
    End Sub
    Private Sub txtName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtName.Validating
        If Me.txtName.Text = "" Then
            Me.EP.SetError(Me.txtName, "DB Name is required")
        Else
            Me.EP.SetError(Me.txtName, "")
        End If
    End Sub
    Private Sub txtFamily_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFamily.Validating
        If Me.txtFamily.Text = "" Then
            Me.EP.SetError(Me.txtFamily, "Pack Family Name is required")
        Else
            Me.EP.SetError(Me.txtFamily, "")
        End If
    End Sub

End Class
