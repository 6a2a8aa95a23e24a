''' <summary>
''' The database directory through frmDBDirectory and frmAddDB as a user drives them.
''' </summary>
Public Class DirectoryTests

    ''' <summary>
    ''' Does nothing for any form that is not a frmAddDB. When Add raises a message box, such as a
    ''' duplicate warning, the same handler passes over it and WithDialogs simply closes it. The IP
    ''' address is always 127.0.0.1.
    ''' </summary>
    Private Shared Sub Fill(ByVal F As Form, ByVal Host As String, ByVal User As String, ByVal Name As String, ByVal Family As String)
        If Not TypeOf F Is frmAddDB Then Exit Sub
        With CType(F, frmAddDB)
            .txtHost.Text = Host
            .txtUserCode.Text = User
            .txtName.Text = Name
            .txtFamily.Text = Family
            .txtIPAddr.Text = "127.0.0.1"
        End With
        Click(F, "btnAdd")
    End Sub

    ''' <summary>
    ''' Returns the titles of every modal form the Add click opened, meaning the dialog and any
    ''' message box it raised, so callers can look for "Duplicate Entry".
    ''' </summary>
    Private Shared Function AddEntry(ByVal Dir As frmDBDirectory, ByVal Host As String, ByVal User As String, ByVal Name As String, ByVal Family As String) As List(Of String)
        Return WithDialogs(Sub() Click(Dir, "btnAdd"), Sub(F) Fill(F, Host, User, Name, Family))
    End Function

    ''' <summary>
    ''' Skips heading row 0 and returns the first row whose column 0 equals Host exactly, or -1 if
    ''' none does. The match is case-sensitive, so callers pass the upper-case form the directory
    ''' shows.
    ''' </summary>
    Private Shared Function RowOf(ByVal Dir As frmDBDirectory, ByVal Host As String) As Integer
        For I As Integer = 1 To Dir.fg.Rows.Count - 1
            If Dir.fg(I, 0).ToString = Host Then Return I
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Joins the first four columns of each Databases row into "HOST,USER,NAME,FAMILY" for
    ''' comparison with expected arrays.
    ''' </summary>
    Private Shared Function Entries() As String()
        Return (From r As DataRow In MyDataSet.Tables("Databases").Rows
                Select String.Join(",", r(0), r(1), r(2), r(3)) Order By 1).ToArray
    End Function

    <Fact>
    Public Sub AddEditDeleteAreKeptAfterRestart()
        NewDataFile()
        OpeningDB = False
        Dim Dir As New frmDBDirectory
        Dir.Show()
        ' Entries are typed in lower case, but the checks after the restart expect them stored in
        ' upper case.
        AddEntry(Dir, "hosta", "*", "payroll", "dbpack")
        AddEntry(Dir, "hostb", "sales", "orders", "salespack")
        AddEntry(Dir, "hostc", "*", "stock", "pack")
        Dir.fg.Row = RowOf(Dir, "HOSTB")
        WithDialogs(Sub() Click(Dir, "btnEdit"), Sub(F)
                                                     Assert.Equal("ORDERS", CType(F, frmAddDB).txtName.Text)
                                                     Fill(F, "hostb", "sales", "orders", "newpack")
                                                 End Sub)
        Dir.fg.Row = RowOf(Dir, "HOSTC")
        Click(Dir, "btnDelete")
        ' After the delete the grid holds the heading plus two entries, three rows in all.
        Assert.Equal(3, Dir.fg.Rows.Count)
        Dir.Close()

        ' Reloading from disk shows that the edit and the delete were saved, not only shown on
        ' screen.
        LoadDataFile()
        Assert.Equal(New String() {"HOSTA,*,PAYROLL,DBPACK", "HOSTB,SALES,ORDERS,NEWPACK"}, Entries())
    End Sub

    <Fact>
    Public Sub BlankHostAndDuplicateAreNotAdded()
        Dim HostError As String = ""
        NewDataFile()
        Dim Dir As New frmDBDirectory
        Dir.Show()
        AddEntry(Dir, "hosta", "*", "payroll", "dbpack")

        WithDialogs(Sub() Click(Dir, "btnAdd"), Sub(F)
                                                    Fill(F, "", "*", "stock", "pack")
                                                    HostError = CType(F, frmAddDB).EP.GetError(CType(F, frmAddDB).txtHost)
                                                End Sub)
        Assert.Equal("Host is required", HostError)
        Assert.Contains("Duplicate Entry", AddEntry(Dir, "HostA", "*", "Payroll", "DBPack"))
        Assert.Equal(New String() {"HOSTA,*,PAYROLL,DBPACK"}, Entries())

        ' An edit that makes an entry the same as another is refused and leaves it as it was.
        AddEntry(Dir, "hostb", "*", "payroll", "dbpack")
        Dir.fg.Row = RowOf(Dir, "HOSTB")
        ' The edit gives HOSTB the values of the existing HOSTA entry. The message box it raises
        ' carries "Duplicate Entry", and both entries keep their earlier values.
        Assert.Contains("Duplicate Entry", WithDialogs(Sub() Click(Dir, "btnEdit"), Sub(F) Fill(F, "hosta", "*", "payroll", "dbpack")))
        Assert.Equal(New String() {"HOSTA,*,PAYROLL,DBPACK", "HOSTB,*,PAYROLL,DBPACK"}, Entries())
        Dir.Close()
    End Sub

    ''' <summary>
    ''' Select and a double-click on an entry both name the database as the host knows it; a
    ''' double-click on the heading picks nothing.
    ''' </summary>
    <Fact>
    Public Sub OpenModePicksTheDatabase()
        NewDataFile()
        ' Seven values, with the DBRDBDatabase flag fifth. Only the second entry carries an IP
        ' address.
        MyDataSet.Tables("Databases").Rows.Add("HOSTA", "*", "PAYROLL", "DBPACK", False, "", "")
        MyDataSet.Tables("Databases").Rows.Add("HOSTB", "SALES", "ORDERS", "SALESPACK", False, "", "127.0.0.1")
        ' With OpeningDB set, the directory is in pick mode: Select is shown and Add is hidden.
        OpeningDB = True
        Dim Dir As New frmDBDirectory
        Dir.Show()
        Assert.True(Dir.btnSelect.Visible)
        Assert.False(Dir.btnAdd.Visible)
        Dir.fg.Row = RowOf(Dir, "HOSTB")
        Click(Dir, "btnSelect")
        Assert.True(Dir.IsDisposed)
        Assert.True(ConnectionRequested)
        ' For user code SALES the name is the user code in parentheses followed by the name. For
        ' user code * it is "*" directly followed by the name, as the double-click check shows
        ' with "*PAYROLL".
        Assert.Equal("(SALES)ORDERS", SelectedDBName)
        Assert.Equal("127.0.0.1", SelectedIPAddr)

        Dir = New frmDBDirectory
        Dir.Show()
        ' A double-click on heading row 0 picks nothing, so no connection is requested.
        Dir.fg.Row = 0
        Click(Dir, "fg_DoubleClick")
        Assert.False(ConnectionRequested)
        Dir.fg.Row = RowOf(Dir, "HOSTA")
        Click(Dir, "fg_DoubleClick")
        Assert.True(ConnectionRequested)
        Assert.Equal("*PAYROLL", SelectedDBName)
        Assert.Equal("DBPACK", SelectedFamily)
    End Sub

End Class
