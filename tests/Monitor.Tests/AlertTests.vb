''' <summary>
''' Alert rules and options through frmAlerts and frmAddAlert.
''' </summary>
Public Class AlertTests

    ''' <summary>
    ''' Starts each alert test from a freshly loaded data file with the selection HOSTA, *, PAYROLL,
    ''' DBPACK and one structure, "1" named EMPLOYEE, so a structure-level rule has something to
    ''' name. These four selection values come back as the first four fields of every saved Alerts
    ''' row.
    ''' </summary>
    Private Shared Function NewAlerts() As frmAlerts
        NewDataFile()
        SelectedHost = "HOSTA"
        SelectedUsercode = "*"
        SelectedName = "PAYROLL"
        SelectedFamily = "DBPACK"
        DBStructures.Clear()
        DBStructures.Add("1", New DBStructure With {.StructName = "EMPLOYEE", .StructType = 2})
        Dim Alerts As New frmAlerts
        Alerts.Show()
        Return Alerts
    End Function

    ''' <summary>
    ''' Fills an open frmAddAlert and clicks its Add link, with the condition always "&gt;=". Level
    ''' is a combo index: the saved rows show that 1 gives a Structure rule and 0 gives a Database
    ''' rule with an empty structure.
    ''' </summary>
    Private Shared Sub Rule(ByVal F As Form, ByVal Level As Integer, ByVal Struct As String, ByVal Element As String, ByVal Value As String, ByVal CalcType As String)
        With CType(F, frmAddAlert)
            .cboLevel.SelectedIndex = Level
            .cboStructure.Text = Struct
            .cboElement.SelectedItem = Element
            .cboCondition.SelectedItem = ">="
            .txtValue.Text = Value
            .cboCalcType.SelectedItem = CalcType
        End With
        Click(F, "btnAdd")
    End Sub

    <Fact>
    Public Sub AddTwoRulesEditOneAndDoneKeepsThem()
        Dim Alerts As frmAlerts = NewAlerts()
        WithDialogs(Sub() Click(Alerts, "btnAdd"), Sub(F) Rule(F, 1, "EMPLOYEE", "Finds", "100", "Total"))
        WithDialogs(Sub() Click(Alerts, "btnAdd"), Sub(F) Rule(F, 0, "", "Transactions", "5000", "Delta"))
        ' Row 0 of the grid is the heading, so row 2 is the second rule added, the Transactions
        ' one.
        Alerts.fg.Row = 2
        WithDialogs(Sub() Click(Alerts, "btnEdit"), Sub(F)
                                                        Assert.Equal("Transactions", CType(F, frmAddAlert).cboElement.Text)
                                                        CType(F, frmAddAlert).ckActive.Checked = False
                                                        Rule(F, 0, "", "Transactions", "6000", "Delta")
                                                    End Sub)
        ' An interval of "5" is kept as five minutes, as the last assertion checks after Done
        ' closes the window.
        Alerts.txtInterval.Text = "5"
        Alerts.txtWarnTime.Text = "15"
        Click(Alerts, "btnDone")
        Assert.True(Alerts.IsDisposed)

        LoadDataFile()
        Dim Rows = MyDataSet.Tables("Alerts").Rows
        Assert.Equal(2, Rows.Count)
        ' Rows keep the order they were added in and get AlertIDs 1 and 2. The edit replaced rule
        ' 2 in place, with value 6000 and Active False, rather than adding a third row.
        Assert.Equal("HOSTA,*,PAYROLL,DBPACK,1,Structure,EMPLOYEE,Finds,>=,100,Total,True", String.Join(",", Rows(0).ItemArray))
        Assert.Equal("HOSTA,*,PAYROLL,DBPACK,2,Database,,Transactions,>=,6000,Delta,False", String.Join(",", Rows(1).ItemArray))
        Assert.Equal(New TimeSpan(0, 5, 0), alTimeInterval)
    End Sub

    <Fact>
    Public Sub NonNumericValuesAreRefused()
        Dim ValueError As String = ""
        Dim Alerts As frmAlerts = NewAlerts()
        WithDialogs(Sub() Click(Alerts, "btnAdd"), Sub(F)
                                                       Rule(F, 0, "", "Transactions", "many", "Total")
                                                       ' The error text is read inside the handler while
                                                       ' the dialog is still open, because WithDialogs
                                                       ' closes it once the handler returns.
                                                       ValueError = CType(F, frmAddAlert).EP.GetError(CType(F, frmAddAlert).txtValue)
                                                   End Sub)
        Assert.Equal("Value must be numeric", ValueError)
        Assert.Equal(0, MyDataSet.Tables("Alerts").Rows.Count)

        Alerts.txtInterval.Text = "ten"
        Click(Alerts, "btnDone")
        Assert.Equal("Interval Time must be numeric", Alerts.EP.GetError(Alerts.txtInterval))
        Assert.False(Alerts.IsDisposed)
        ' A refused interval leaves the window open and the stored option at its previous value,
        ' "10".
        Assert.Equal("10", Options.AlertInterval)
        Alerts.Close()
    End Sub

End Class
