''' <summary>
''' The data file as the monitor reads it at start: created with defaults, and upgraded from an
''' older format.
''' </summary>
Public Class DataFileTests

    <Fact>
    Public Sub FirstStartCreatesTheFileWithDefaults()
        NewDataFile()
        Dim Saved As New DataSet
        ' The file is read back into a separate DataSet with its own schema, so the assertions
        ' check what is on disk rather than what is loaded in memory.
        Saved.ReadXml(DatabasesTitle, XmlReadMode.ReadSchema)
        Dim r As DataRow = Saved.Tables("Options").Rows(0)
        Assert.Equal("9008", r("Format"))
        Assert.True(CBool(r("OptionsSet")))
        Assert.Equal("33333", r("RemotePort"))
        Assert.Equal("1000", r("ReceiveTimeOut"))
        Assert.True(CBool(r("AlertPopUp")))
        ' Databases has a four-column key and Alerts is keyed on AlertID.
        Assert.Equal(4, Saved.Tables("Databases").PrimaryKey.Length)
        Assert.Equal("AlertID", Saved.Tables("Alerts").PrimaryKey(0).ColumnName)
        Assert.Equal(New TimeSpan(0, 30, 0), alTimeWarnInterval)
    End Sub

    ''' <summary>
    ''' A 9005 file lacks the columns steps 9006 to 9008 add, DBRDBDatabase of Databases among them;
    ''' after the upgrade the directory reads its entries.
    ''' </summary>
    <Fact>
    Public Sub Format9005FileIsUpgradedTo9008()
        NewDataFile()
        ' Removes the columns that later formats add and marks the file as 9005. It is then
        ' written with its schema, so LoadDataFile meets an older file.
        For Each Col As String In New String() {"AllowLowerCase", "OLGCRunSim", "OLGCMaxSets", "OLGCLoadFactor", "OLGCLimitDays", "OLGCLoadPer", "OLGCMaxLevels", "OLGCMinTables"}
            MyDataSet.Tables("Options").Columns.Remove(Col)
        Next
        MyDataSet.Tables("Databases").Columns.Remove("DBRDBDatabase")
        ' Six values, matching the Databases columns that are left once DBRDBDatabase is gone.
        MyDataSet.Tables("Databases").Rows.Add("HOSTA", "*", "PAYROLL", "DBPACK", "", "")
        MyDataSet.Tables("Options").Rows(0)("Format") = "9005"
        MyDataSet.WriteXml(DatabasesTitle, XmlWriteMode.WriteSchema)

        ' Loading shows two message boxes, the first with an empty title and then "XML Format
        ' Update". The order of the titles is part of the check.
        Assert.Equal(New String() {"", "XML Format Update"}, WithDialogs(AddressOf LoadDataFile).ToArray)
        Dim Saved As New DataSet
        Saved.ReadXml(DatabasesTitle, XmlReadMode.ReadSchema)
        Assert.Equal("9008", Saved.Tables("Options").Rows(0)("Format"))
        ' The upgrade fills the restored OLGCLoadFactor column with 67 rather than leaving it
        ' empty.
        Assert.Equal(67, Saved.Tables("Options").Rows(0)("OLGCLoadFactor"))
        Assert.True(Saved.Tables("Options").Columns.Contains("AllowLowerCase"))
        Assert.False(Saved.Tables("Options").Columns.Contains("DBRDBDatabase"))
        Assert.True(Saved.Tables("Databases").Columns.Contains("DBRDBDatabase"))

        OpeningDB = False
        Dim Dir As New frmDBDirectory
        Dir.Show()
        Assert.Equal("PAYROLL", Dir.fg(1, 2))
        ' The old entry's new DBRDBDatabase value shows as False in grid column 4.
        Assert.Equal(False, Dir.fg(1, 4))
        Dir.Close()
    End Sub

End Class
