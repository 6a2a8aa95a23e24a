''' <summary>
''' Add/edit dialog for one alert rule of the selected database, opened modally by frmAlerts. AlertAdd
''' 0 starts a new rule, which gets the next free AlertID; 1 loads the rule whose AlertID is
''' EditingRow. Level, Element, Condition and Calc Type offer only what Globals.CheckAlerts can test.
''' Only the in-memory Alerts table changes; frmAlerts' Done writes the file.
''' </summary>
Public Class frmAddAlert

    Private Sub frmAddAlert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cboLevel.Items.AddRange(New String() {"Database", "Structure"})
        cboCondition.Items.AddRange(AlertConditions)
        cboCalcType.Items.AddRange(AlertCalcTypes)
        For Each Struct As DBStructure In DBStructures.Values
            cboStructure.Items.Add(Struct.StructName)
        Next
        If AlertAdd = 1 Then
            btnAdd.Text = "Edit"
            Me.Text = "Editing Alert"
            MyRow = MyDataSet.Tables("Alerts").Rows.Find(EditingRow)
            cboLevel.SelectedItem = MyRow(5).ToString
            cboStructure.Text = MyRow(6).ToString
            cboElement.SelectedItem = MyRow(7).ToString
            cboCondition.SelectedItem = MyRow(8).ToString
            txtValue.Text = MyRow(9).ToString
            cboCalcType.SelectedItem = MyRow(10).ToString
            ckActive.Checked = CBool(MyRow(11))
        Else
            Me.Text = "Adding Alert"
            cboLevel.SelectedIndex = 0
            cboCondition.SelectedIndex = 0
            cboCalcType.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Database level watches the Database Status figures, Structure level the structure windows'
    ''' columns of the structure named.
    ''' </summary>
    Private Sub cboLevel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLevel.SelectedIndexChanged
        cboElement.Items.Clear()
        If cboLevel.SelectedIndex = 0 Then
            cboElement.Items.AddRange(AlertDBElements)
            cboStructure.Text = ""
        Else
            For I As Integer = 0 To AlertStructElements.GetUpperBound(0)
                cboElement.Items.Add(AlertStructElements(I, 0))
            Next
        End If
        cboStructure.Enabled = cboLevel.SelectedIndex = 1
        cboElement.SelectedIndex = 0
    End Sub

    Private Sub btnAdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnAdd.LinkClicked
        Dim Limit As Double
        Dim MaxID As Object

        If cboStructure.Enabled And cboStructure.Text = "" Then
            EP.SetError(cboStructure, "Structure is required")
            Return
        End If
        EP.SetError(cboStructure, "")
        If Not Double.TryParse(txtValue.Text, Limit) Then
            EP.SetError(txtValue, "Value must be numeric")
            Return
        End If
        EP.SetError(txtValue, "")

        If AlertAdd = 0 Then
            MyRow = MyDataSet.Tables("Alerts").NewRow
            MyRow(0) = SelectedHost
            MyRow(1) = SelectedUsercode
            MyRow(2) = SelectedName
            MyRow(3) = SelectedFamily
            MaxID = MyDataSet.Tables("Alerts").Compute("Max(AlertID)", "")
            MyRow(4) = If(IsDBNull(MaxID), 1, CInt(MaxID) + 1)
        Else
            MyRow = MyDataSet.Tables("Alerts").Rows.Find(EditingRow)
        End If
        MyRow(5) = cboLevel.Text
        MyRow(6) = cboStructure.Text.ToUpper
        MyRow(7) = cboElement.Text
        MyRow(8) = cboCondition.Text
        MyRow(9) = Limit
        MyRow(10) = cboCalcType.Text
        MyRow(11) = ckActive.Checked
        If AlertAdd = 0 Then MyDataSet.Tables("Alerts").Rows.Add(MyRow)
        Me.Close()
    End Sub

    Private Sub btnCancel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnCancel.LinkClicked
        Me.Close()
    End Sub

End Class
