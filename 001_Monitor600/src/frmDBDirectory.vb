' Lists the entries of the shared MyDataSet "Databases" table in a C1FlexGrid. Depending on
' OpeningDB at load, the user either picks an entry to connect to or adds, edits and deletes
' entries. LoadView rebuilds the grid after every change and stores each row's table position in a
' hidden column 7, so handlers can map a sorted grid row back to its DataRow. Add and edit set
' DBAdd and EditingRow before showing frmAddDB modally; delete removes the DataRow here. Selecting
' copies the grid cells into the shared Selected* values and sets ConnectionRequested and
' DatabaseSelected; closing saves the table only if dbDirty is set.
Imports C1.Win.C1FlexGrid
Imports System.ComponentModel

Public Class frmDBDirectory
    ' Native Code Module: DBDirectory rev 01/18/2011
    ' V5.00 04/24/11 Add IP address to Database directory
    Friend AddDB As frmAddDB
	''' <summary>
	''' Set at the start of the add, edit and delete handlers; the Closing handler writes the table
	''' to disk only when this is True.
	''' </summary>
	Friend dbDirty As Boolean = False
	Friend CurRowCount As Integer = 0
#Region " Windows Form Designer generated code "

	Private Sub DBDirectory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.Location = InitPoint
		Me.WindowState = FormWindowState.Maximized
		' Only the select and double-click handlers set this back to True, so any other way of
		' closing reports no connection.
		ConnectionRequested = False
		LoadView()
		' OpeningDB picks the mode: selection only, or directory maintenance.
		If OpeningDB = True Then
			Me.Text = "Open Database"
			btnCancel.Visible = True
			btnSelect.Visible = True
			btnAdd.Visible = False
			btnEdit.Visible = False
			btnDelete.Visible = False
			btnDone.Visible = False
			TT.SetToolTip(btnCancel, "Click to stop database connection")
			TT.SetToolTip(btnSelect, "Click to connect to selected database")
		Else
			Me.Text = "Database Directory"
			btnAdd.Visible = True
			btnEdit.Visible = True
			btnDelete.Visible = True
			btnDone.Visible = True
			btnCancel.Visible = False
			btnSelect.Visible = False
			TT.SetToolTip(btnAdd, "Click to Add New Database")
			TT.SetToolTip(btnEdit, "Click to Edit Database Entry")
			TT.SetToolTip(btnDelete, "Click to Delete Database Entry")
			TT.SetToolTip(btnDone, "Click when finished changing or viewing Database Directory")
		End If
	End Sub

#End Region

	Private Sub btnDelete_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnDelete.LinkClicked
		dbDirty = True
		Dim SelectedRow As Integer = fg.RowSel
		' Grid row 0 holds the headings, so a RowSel below 1 means no data row is selected.
		If SelectedRow < 1 Then
			MsgBox("You must select an item to Delete")
			Exit Sub
		End If
		DBAdd = 2
		' Column 7 holds the table index written by LoadView; after sorting, grid row 1 may hold
		' table row 3, so the grid row number cannot be used directly.
		EditingRow = Integer.Parse(fg.Item(SelectedRow, 7).ToString)
		MyRow = MyDataSet.Tables("Databases").Rows(EditingRow)
        MyRow.Delete()
        ' AcceptChanges removes the deleted row from the table at once, which shifts the indices
        ' of later rows; the LoadView that follows rewrites column 7 to match.
        MyDataSet.AcceptChanges()
		LoadView()
	End Sub

	Private Sub btnEdit_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnEdit.LinkClicked
		dbDirty = True
		Dim SelectedRow As Integer = fg.RowSel
		If SelectedRow < 1 Then
			MsgBox("You must select an item to Edit")
			Exit Sub
		End If
		'Call the Add screen with selected row
		DBAdd = 1
		EditingRow = Integer.Parse(fg.Item(SelectedRow, 7).ToString)
		AddDB = New frmAddDB
        ' ShowDialog blocks until frmAddDB closes, so the LoadView below sees its changes.
        AddDB.ShowDialog(Me)
		AddDB.Dispose()
		LoadView()
	End Sub

	Private Sub btnDone_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnDone.LinkClicked
		Me.Close()
	End Sub

	Private Sub btnAdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnAdd.LinkClicked
		dbDirty = True
		DBAdd = 0
		AddDB = New frmAddDB
        AddDB.ShowDialog(Me)
		AddDB.Dispose()
		LoadView()
	End Sub

	Private Sub LoadView()
		' Indexed by grid column; the loop below needs fg.Cols.Count to be at most eight.
		Dim Headings() As String = {"Host", "Usercode/DBPath", "DB Name", "Family", "RDB Database", "RDB Func", "Host IP", "Index"}
		Dim MyRow As DataRow
		Dim i, j As Integer
		fg.Clear()
		CurRowCount = 0
		For j = 0 To fg.Cols.Count - 1
			fg(0, j) = Headings(j)
		Next j
		fg.Cols(0).Width = 100
		fg.Cols(1).Width = 100
		fg.Cols(2).Width = 100
		fg.Cols(3).Width = 100
		fg.Cols(4).Width = 100
		fg.Cols(5).Width = 100
        fg.Cols(6).Width = 100
        ' Zero width hides the index column while keeping it sortable with its row.
        fg.Cols(7).Width = 0
        fg.Cols(7).Format = "n"
        ' One heading row plus one row per table row.
        fg.Rows.Count = MyDataSet.Tables("Databases").Rows.Count + 1
        For i = 0 To MyDataSet.Tables("Databases").Rows.Count - 1
            MyRow = MyDataSet.Tables("Databases").Rows(i)
            fg(i + 1, 0) = MyRow.Item("DBHost").ToString.ToUpper
            fg(i + 1, 1) = MyRow.Item("DBUsercode").ToString.ToUpper
            fg(i + 1, 2) = MyRow.Item("DBName").ToString.ToUpper
            fg(i + 1, 3) = MyRow.Item("DBFamily").ToString.ToUpper
            ' False is written back into the DataRow so that CBool below never receives DBNull.
            If IsDBNull(MyRow.Item("DBRDBDatabase")) Then MyRow.Item("DBRDBDatabase") = False
            fg(i + 1, 4) = CBool(MyRow.Item("DBRDBDatabase"))
            fg(i + 1, 5) = MyRow.Item("RDBLibFunctionName").ToString.ToUpper
            fg(i + 1, 6) = MyRow.Item("DBIPAddr").ToString.ToUpper
            fg(i + 1, 7) = i
        Next i
        ' Sorts on columns 0 through 2 (host, usercode, name); column 7 moves with each row.
        fg.Sort(SortFlags.Ascending, 0, 2)
		fg.Row() = 0
	End Sub

	Private Sub btnSelect_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnSelect.LinkClicked
		DatabaseSelected = False
		Dim SelectedRow As Integer = fg.RowSel
		If SelectedRow < 1 Then
			MsgBox("You must select a Database to Open")
			Exit Sub
		End If
		SelectedHost = fg.Item(SelectedRow, 0).ToString
		SelectedUsercode = fg.Item(SelectedRow, 1).ToString
		SelectedName = fg.Item(SelectedRow, 2).ToString
		SelectedFamily = fg.Item(SelectedRow, 3).ToString
        SelectedRDBDatabase = CBool(fg.Item(SelectedRow, 4))
        ' An empty RDB function name falls back to "RDBSUPPORT".
        If fg.Item(SelectedRow, 5).ToString = "" Then
            SelectedRDBFunc = "RDBSUPPORT"
        Else
            SelectedRDBFunc = fg.Item(SelectedRow, 5).ToString
        End If
        SelectedIPAddr = fg.Item(SelectedRow, 6).ToString
        ' Builds the display name from the uppercased cells. For example, usercode ABC and name
        ' PAY give "(ABC)PAY", while usercode * gives "*PAY".
        If SelectedUsercode = "*" Then
			SelectedDBName = SelectedUsercode & SelectedName
		Else
			SelectedDBName = "(" & SelectedUsercode & ")" & SelectedName
		End If
		ConnectionRequested = True
		DatabaseSelected = True
		Me.Close()
	End Sub

	Private Sub btnCancel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnCancel.LinkClicked
		' Clearing OpeningDB while ConnectionRequested stays False tells the caller no database
		' was chosen.
		OpeningDB = False
		Me.Close()
	End Sub

	''' <summary>
	''' Does the same as btnSelect, except DatabaseSelected is left unchanged when no row is
	''' selected.
	''' </summary>
	Private Sub fg_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fg.DoubleClick
		Dim selectedrow As Integer = fg.RowSel
		If selectedrow < 1 Then Exit Sub
		SelectedHost = fg.Item(selectedrow, 0).ToString
		SelectedUsercode = fg.Item(selectedrow, 1).ToString
		SelectedName = fg.Item(selectedrow, 2).ToString
		SelectedFamily = fg.Item(selectedrow, 3).ToString
        SelectedRDBDatabase = CBool(fg.Item(selectedrow, 4))
        If fg.Item(selectedrow, 5).ToString = "" Then
            SelectedRDBFunc = "RDBSUPPORT"
        Else
            SelectedRDBFunc = fg.Item(selectedrow, 5).ToString
        End If
        SelectedIPAddr = fg.Item(selectedrow, 6).ToString
        SelectedDBName = If(SelectedUsercode = "*", "*", "(" & SelectedUsercode & ")") & SelectedName
        DatabaseSelected = True
		ConnectionRequested = True
		Me.Close()
	End Sub

	Private Sub frmDBDirectory_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		' Writes the schema with the data so the file can be read back with the same column types.
		If dbDirty Then MyDataSet.WriteXml(DatabasesTitle, XmlWriteMode.WriteSchema)
    End Sub
End Class
