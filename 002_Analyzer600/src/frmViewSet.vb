' Shows the stored statistics for one selected set structure in a read-only form, along with the
' name of the dataset that owns it. SetView first copies the shared selection values into fields.
' It then runs the ViewDataSet1 stored procedure for the structure's physical row and stops with a
' warning if that row is missing. Next come the level, loading and segment queries, each skipped
' when its shared run number is -1. The "does not exist" messages from these steps are gathered
' into one warning. A final ViewDataSet1 call looks up the owning dataset by family number, and
' the link handlers close the form, setting ViewSetBack for the caller.
Imports System.Data.SqlClient

Public Class frmViewSet
    ''' <summary>
    ''' Snapshots of the shared statistics number, selected structure, section, host and database
    ''' names, taken when SetView starts, so every query and the heading use the same selection.
    ''' </summary>
    Dim bmStatNbr As Long
    Dim bmStructNbr, bmStructSec As Integer
    Dim bmHostName, bmDBName As String

    ''' <summary>
    ''' Positions the form at the shared start point and fills every field at once; SetView is
    ''' Public so another caller can run it again to refresh the form.
    ''' </summary>
    Private Sub frmViewSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = Globals.InitPoint()
        SetView()

    End Sub

    ''' <summary>
    ''' Each query opens its own connection and closes it afterwards. Query errors inside each Try
    ''' are logged with LoginDMS and leave the affected fields at their defaults, while a failed
    ''' conn.Open is outside the Try and reaches the caller.
    ''' </summary>
    Public Sub SetView()
        Dim dt1, dt2, dt3 As New DataTable
        Dim dr As DataRow
        Dim typestr, substr As String
        Dim conn As SqlConnection
        Dim cmd As SqlCommand
        Dim reader As SqlDataReader = Nothing
        Dim famnbr As Integer
        Dim headstr As String
        Dim msgstr As String = String.Empty

        bmStatNbr = StatsNbr
        bmStructNbr = SelectedStructNbr
        bmStructSec = SelectedStructSection
        bmHostName = HostName
        bmDBName = DBName

        '### Show Dataset

        reader = Nothing
        conn = New SqlConnection(DBConString)
        conn.Open()
        ' Every query passes the same three parameters, a run number, a structure number and a
        ' section; later queries swap in LevelsNbr, LoadsNbr or SegsNbr as the run number.
        cmd = New SqlCommand("ViewDataSet1", conn)
        With cmd
            .Parameters.Add("@DBNbr", SqlDbType.BigInt).Value = bmStatNbr
            .Parameters.Add("@StrNbr", SqlDbType.BigInt).Value = bmStructNbr
            .Parameters.Add("@Section", SqlDbType.Int).Value = bmStructSec
            .CommandType = CommandType.StoredProcedure
        End With
        Try
            reader = cmd.ExecuteReader()
            If Not reader.HasRows Then
            End If
            ' Load consumes the whole result, but only row 0 is used, so any extra rows are
            ' ignored.
            dt1.Load(reader)
            reader.Close()
        Catch exp As Exception
            LoginDMS("ERROR - View Structures")
            LoginDMS(exp.ToString)
        End Try
        conn.Close()
        cmd = Nothing

        ' Without a row for this structure and section, or after a caught query error, only a
        ' warning is shown.
        If dt1.Rows.Count = 0 Then
            txtWarnMsg.Text = "Statistics Data Does Not Exist for this Structure"
            Exit Sub
        End If
        dr = dt1.Rows(0)
        typestr = "Set"
        ' Saved for the final query, which uses the family number as a structure number to find
        ' the owning dataset.
        famnbr = CInt(dr("Phy_Familynbr"))
        ' Codes 2 and 5, and any other unlisted value, show "Unknown"; for example, code 4 shows
        ' "Unordered List".
        Select Case CInt(dr("Phy_StrSubtype"))
            Case 0
                substr = "Index Sequential"
            Case 1
                substr = "Index Random"
            Case 3
                substr = "Ordered List"
            Case 4
                substr = "Unordered List"
            Case 6
                substr = "Bit Vector"
            Case Else
                substr = "Unknown"
        End Select
        ' For structure S in database D on host H the heading reads " S D on H", with a leading
        ' space.
        headstr = " " & CStr(dr("Phy_StrName")) & " " & bmDBName & " on " & bmHostName
        txtHeading.Text = headstr

        txtName.Text = dr("Phy_StrName").ToString
        txtNumber.Text = dr("Phy_StrNbr").ToString
        txtSection.Text = dr("Phy_Section").ToString
        txtType.Text = typestr
        txtSubType.Text = substr
        ' Nesting values below 2 show Disjoint; 2 and above show Embedded.
        If CInt(dr("Phy_StructNesting")) < 2 Then
            txtNesting.Text = "Disjoint"
        Else
            txtNesting.Text = "Embedded"
        End If

        txtRecordsize.Text = CStr(dr("Phy_RecSize"))
        txtBlocksize.Text = CStr(dr("Phy_StructBlockSize"))
        txtBlockFactor.Text = CStr(dr("Phy_StructBlockFactor"))
        txtAreasize.Text = CStr(dr("Phy_StructAreasize"))
        txtUserAreas.Text = CStr(dr("Phy_UserAreas"))
        txtSystemAreas.Text = CStr(dr("Phy_SystemAreas"))
        txtExtended.Text = CStr(dr("Phy_Extended"))
        txtSectioned.Text = CStr(dr("Phy_Sectioned"))
        txtFamily.Text = CStr(dr("Phy_Family"))
        ' A null dump stamp is shown as False, because CBool cannot convert DBNull.
        If IsDBNull(dr("Phy_DumpStampSet")) Then
            txtDumpStampSet.Text = "False"
        Else
            txtDumpStampSet.Text = CBool(dr("Phy_DumpStampSet")).ToString
        End If

        dr = Nothing
        dt1 = Nothing

        '### Show Level Data

        If LevelsNbr = -1 Then
            txtLoadFactor.Text = "N/A"
            txtLevels.Text = "N/A"
            msgstr = "Level Data Does Not Exist for this Structure"
        Else

            reader = Nothing
            dt2 = New DataTable
            conn = New SqlConnection(DBConString)
            conn.Open()
            cmd = New SqlCommand("ViewSet2", conn)
            With cmd
                .Parameters.Add("@DBNbr", SqlDbType.BigInt).Value = LevelsNbr
                .Parameters.Add("@StrNbr", SqlDbType.BigInt).Value = bmStructNbr
                .Parameters.Add("@Section", SqlDbType.Int).Value = bmStructSec
                .CommandType = CommandType.StoredProcedure
            End With
            Try
                reader = cmd.ExecuteReader()
                ' An empty result gives the same N/A output and message as the -1 case.
                If Not reader.HasRows Then
                    txtLoadFactor.Text = "N/A"
                    txtLevels.Text = "N/A"
                    msgstr = "Level Data Does Not Exist for this Structure"
                Else
                    dt2.Load(reader)
                    dr = dt2.Rows(0)
                    ' ToString turns a DBNull column into empty text instead of throwing.
                    txtLoadFactor.Text = dr("Lev_DASDL_LoadFactor").ToString
                    txtLevels.Text = dr("Lev_Current_Levels").ToString
                End If
            Catch exp As Exception
                LoginDMS("ERROR - View Set")
                LoginDMS(exp.ToString)
            End Try
            ' reader is still Nothing if ExecuteReader threw, hence the check before closing.
            If reader IsNot Nothing Then reader.Close()
            conn.Close()
            cmd = Nothing
            dr = Nothing
            dt2 = Nothing
        End If

        '### Show Loading Data

        ' Loading and segment values show N/A unless their rows are found below.
        txtLoading.Text = "N/A"
        txtFine.Text = "N/A"
        txtCoarse.Text = "N/A"
        txtBias.Text = "N/A"
        txtBlkBias.Text = "N/A"
        txtDASDLSegs.Text = "N/A"
        txtAllocated.Text = "N/A"
        txtInUseSegs.Text = "N/A"
        txtUser.Text = "N/A"
        txtSystem.Text = "N/A"

        ' A line break is added only when msgstr already holds text, so the warning never starts
        ' with a blank line; levels and loading both missing give two lines.
        If LoadsNbr = -1 Then
            If msgstr.Length > 0 Then
                msgstr = msgstr & vbCrLf
            End If
            msgstr = msgstr & "Loading Data Does Not Exist for this Structure"
        Else
            reader = Nothing
            dt2 = New DataTable
            conn = New SqlConnection(DBConString)
            conn.Open()
            cmd = New SqlCommand("ViewSet3", conn)
            With cmd
                .Parameters.Add("@DBNbr", SqlDbType.BigInt).Value = LoadsNbr
                .Parameters.Add("@StrNbr", SqlDbType.BigInt).Value = bmStructNbr
                .Parameters.Add("@Section", SqlDbType.Int).Value = bmStructSec
                .CommandType = CommandType.StoredProcedure
            End With
            Try
                reader = cmd.ExecuteReader()
                If Not reader.HasRows Then
                    If msgstr.Length > 0 Then
                        msgstr = msgstr & vbCrLf
                    End If
                    msgstr = msgstr & "Loading Data Does Not Exist for this Structure"
                Else
                    dt2.Load(reader)
                    dr = dt2.Rows(0)
                    txtLoading.Text = dr("Load_Overall_Loading").ToString
                    txtFine.Text = dr("Load_Fine_Tbl_Loading").ToString
                    txtCoarse.Text = dr("Load_Coarse_Tbl_Loading").ToString
                    ' The bias is stored as a whole number and divided by 100, and the "Percent"
                    ' format multiplies it by 100 again; a stored 25 becomes 0.25 and is shown as
                    ' "25.00%".
                    txtBias.Text = Format((CInt(dr("Load_Record_Bias")) / 100), "Percent")
                    txtBlkBias.Text = Format((CInt(dr("Load_Block_Bias")) / 100), "Percent")
                End If
            Catch exp As Exception
                LoginDMS("ERROR - View Set")
                LoginDMS(exp.ToString)
            End Try
            If reader IsNot Nothing Then reader.Close()
            conn.Close()
            cmd = Nothing

        End If

        '### Show Segment Data

        If SegsNbr = -1 Then
            If msgstr.Length > 0 Then
                msgstr = msgstr & vbCrLf
            End If
            msgstr = msgstr & "Segment Data Does Not Exist for this Structure"
        Else
            reader = Nothing
            dt2 = New DataTable
            conn = New SqlConnection(DBConString)
            conn.Open()
            cmd = New SqlCommand("ViewSet4", conn)
            With cmd
                .Parameters.Add("@DBNbr", SqlDbType.BigInt).Value = SegsNbr
                .Parameters.Add("@StrNbr", SqlDbType.BigInt).Value = bmStructNbr
                .Parameters.Add("@Section", SqlDbType.Int).Value = bmStructSec
                .CommandType = CommandType.StoredProcedure
            End With
            Try
                reader = cmd.ExecuteReader()
                If Not reader.HasRows Then
                    If msgstr.Length > 0 Then
                        msgstr = msgstr & vbCrLf
                    End If
                    msgstr = msgstr & "Segment Data Does Not Exist for this Structure"
                Else
                    dt2.Load(reader)
                    dr = dt2.Rows(0)
                    ' The pattern groups thousands and always shows at least one digit, so 1234567
                    ' shows as "1,234,567" and 0 shows as "0"; the separator follows the current
                    ' culture.
                    txtDASDLSegs.Text = Format(CLng(dr("Seg_DASDL_Segments")), "###,###,##0")
                    txtAllocated.Text = Format(CLng(dr("Seg_Allocated_Segments")), "###,###,##0")
                    txtInUseSegs.Text = Format(CLng(dr("Seg_Inuse_Segments")), "###,###,##0")
                    txtUser.Text = Format(CLng(dr("Seg_Allocated_UserAreas")), "###,###,##0")
                    txtSystem.Text = Format(CLng(dr("Seg_Allocated_SystemAreas")), "###,###,##0")
                    reader.Close()
                End If
            Catch exp As Exception
                LoginDMS("ERROR - View Set")
                LoginDMS(exp.ToString)
            End Try
            conn.Close()
            cmd = Nothing
        End If

        '### Show Dataset

        reader = Nothing
        ' Reuses ViewDataSet1 with the family number as the structure number and section 0, so the
        ' row returned is the dataset this set belongs to.
        dt3 = New DataTable
        conn = New SqlConnection(DBConString)
        conn.Open()
        cmd = New SqlCommand("ViewDataSet1", conn)
        With cmd
            .Parameters.Add("@DBNbr", SqlDbType.BigInt).Value = bmStatNbr
            .Parameters.Add("@StrNbr", SqlDbType.BigInt).Value = famnbr
            .Parameters.Add("@Section", SqlDbType.Int).Value = 0
            .CommandType = CommandType.StoredProcedure
        End With
        Try
            reader = cmd.ExecuteReader()
            If Not reader.HasRows Then
                txtDataset.Text = "Not Found"
            Else
                ' Read moves to the first row so its Phy_StrName column can be read directly from
                ' the reader.
                reader.Read()
                txtDataset.Text = reader("Phy_StrName").ToString
            End If
            dt3.Load(reader)
        Catch exp As Exception
            LoginDMS("ERROR - View Structures")
            LoginDMS(exp.ToString)
        End Try
        If reader IsNot Nothing Then reader.Close()
        conn.Close()
        cmd = Nothing

        ' Set last so that it holds every missing-data message gathered above; an empty string
        ' clears any earlier warning.
        txtWarnMsg.Text = msgstr

    End Sub

    Private Sub cmdMainMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdMainMenu.LinkClicked
        ' ViewSetBack is False when returning to the main menu and True when returning to
        ' structure selection.
        ViewSetBack = False
        Me.Close()

    End Sub

    Private Sub cmdSelectStrut_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdSelectStrut.LinkClicked
        ' The flag is set before closing, then the SelectStructure form held by MainMenuForm is
        ' shown again.
        ViewSetBack = True
        Me.Close()
        MainMenuForm.SelectStructure.Show()
    End Sub


    Private Sub cmdCalc_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdCalc.LinkClicked
        ' Hands off to CalcShowStructure without changing any state in this form.
        CalcShowStructure()
    End Sub

End Class
