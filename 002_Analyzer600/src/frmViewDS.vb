''' <summary>
''' The data set counterpart of frmViewSet: the chosen data set's physical attributes from the
''' statistics snapshot, its record counts from the population snapshot and its segments from the
''' segment snapshot. A snapshot or row that is missing shows N/A and a warning line.
''' </summary>
Public Class frmViewDS
    ''' <summary>
    ''' Subtype names of a data set, by Phy_StrSubtype.
    ''' </summary>
    ReadOnly DSSubtypes() As String = {"Standard", "Random", "Direct", "Ordered", "Unordered", "Compact", "Restart"}

    ''' <summary>
    ''' SetView runs only here, when the form loads, and it only adds lines to lvView without
    ''' clearing them.
    ''' </summary>
    Private Sub frmViewDS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
        SetView()
    End Sub

    ''' <summary>
    ''' The statistics row must come first. Without it, only the warning is shown and neither the
    ''' population nor the segment part is listed. With it, the attributes are followed by the two
    ''' parts, and any missing part adds its own line to one warning text.
    ''' </summary>
    Public Sub SetView()
        Dim dt As DataTable
        Dim dr As DataRow
        Dim msgstr As String = String.Empty

        ' The structure key comes from frmSelectStructure, which sets SelectedStructNbr and
        ' SelectedStructSection before opening this form. Only the first row returned is used.
        dt = ProcTable("ViewDataSet1", "@DBNbr", StatsNbr, "@StrNbr", SelectedStructNbr, "@Section", SelectedStructSection)
        If dt.Rows.Count = 0 Then
            txtWarnMsg.Text = "Statistics Data Does Not Exist for this Structure"
            Exit Sub
        End If
        dr = dt.Rows(0)
        txtHeading.Text = " " & CStr(dr("Phy_StrName")) & " " & DBName & " on " & HostName
        ShowLine("Name", dr("Phy_StrName"))
        ShowLine("Number", dr("Phy_StrNbr"))
        ShowLine("Section", dr("Phy_Section"))
        ShowLine("Type", "Data Set")
        ' A subtype from 0 to 6 indexes DSSubtypes, so 3 shows "Ordered". Any other value, such as
        ' 7 or -1, shows "Unknown".
        ShowLine("Subtype", If(CInt(dr("Phy_StrSubtype")) >= 0 And CInt(dr("Phy_StrSubtype")) <= 6, DSSubtypes(CInt(dr("Phy_StrSubtype"))), "Unknown"))
        ShowLine("Recordsize (Words)", dr("Phy_RecSize"))
        ShowLine("Blocksize (Words)", dr("Phy_StructBlockSize"))
        ShowLine("Blocking Factor", dr("Phy_StructBlockFactor"))
        ShowLine("Areasize (Segments)", dr("Phy_StructAreasize"))
        ShowLine("User Areas", dr("Phy_UserAreas"))
        ShowLine("System Areas", dr("Phy_SystemAreas"))
        ShowLine("Extended", dr("Phy_Extended"))
        ShowLine("Sectioned", dr("Phy_Sectioned"))
        ShowLine("Family", dr("Phy_Family"))
        ' A null dump stamp is shown as False rather than being passed to CStr in ShowLine.
        ShowLine("DumpStamp", If(IsDBNull(dr("Phy_DumpStampSet")), False, dr("Phy_DumpStampSet")))

        ' An empty table stands for a snapshot that is not loaded (PopsNbr = -1). ShowPart then
        ' prints N/A lines and the row check adds the warning, just as when the query finds no
        ' row.
        dt = New DataTable
        If PopsNbr <> -1 Then
            dt = ProcTable("ViewDataSet2", "@DBNbr", PopsNbr, "@StrNbr", SelectedStructNbr, "@Section", SelectedStructSection)
        End If
        ' Heading line with an empty value; ShowPart indents the lines under it.
        ShowLine("Population", "")
        ShowPart(dt, New String() {"DASDL Population", "Current Population", "Deleted Records", "Unused Records", "Unallocated Records", "Areas"},
                 New String() {"Pop_DASDL_Population", "Pop_Current_Population", "Pop_Deleted_Records", "Pop_Unused_Records", "Pop_Unallocated_Records", "Pop_Areas"})
        If dt.Rows.Count = 0 Then
            msgstr = "Population Data Does Not Exist for this Structure"
        End If

        dt = New DataTable
        If SegsNbr <> -1 Then
            ' The segment figures come from the segment snapshot, through the same query
            ' frmViewSet's name suggests, keyed the same way.
            dt = ProcTable("ViewSet4", "@DBNbr", SegsNbr, "@StrNbr", SelectedStructNbr, "@Section", SelectedStructSection)
        End If
        ShowLine("Segment Detail", "")
        ShowPart(dt, New String() {"DASDL Segments", "Allocated Segments", "In Use Segments", "User Areas", "System Areas"},
                 New String() {"Seg_DASDL_Segments", "Seg_Allocated_Segments", "Seg_Inuse_Segments", "Seg_Allocated_UserAreas", "Seg_Allocated_SystemAreas"})
        If dt.Rows.Count = 0 Then
            ' When both parts are missing, the two warnings end up on separate lines.
            If msgstr.Length > 0 Then
                msgstr = msgstr & vbCrLf
            End If
            msgstr = msgstr & "Segment Data Does Not Exist for this Structure"
        End If
        ' Empty when every snapshot had a row, which leaves the warning box blank.
        txtWarnMsg.Text = msgstr
    End Sub

    Private Sub ShowLine(ByVal Caption As String, ByVal Value As Object)
        lvView.Items.Add(New ListViewItem(New String() {Caption, CStr(Value)}))
    End Sub

    ''' <summary>
    ''' One line per column of the first row, counts grouped by thousands; N/A without a row.
    ''' </summary>
    Private Sub ShowPart(ByVal dt As DataTable, ByVal Captions() As String, ByVal Columns() As String)
        For i As Integer = 0 To Columns.Length - 1
            If dt.Rows.Count = 0 Then
                ShowLine("   " & Captions(i), "N/A")
            Else
                ' The counts are grouped by thousands, so 1234567 shows "1,234,567", and the final
                ' 0 placeholder makes zero show "0" rather than blank.
                ShowLine("   " & Captions(i), Format(CLng(dt.Rows(0)(Columns(i))), "###,###,##0"))
            End If
        Next
    End Sub

    Private Sub cmdMainMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdMainMenu.LinkClicked
        ' Cleared so that the menu's close handler goes back to the menu instead of the structure
        ' selection.
        ViewDSBack = False
        Me.Close()
    End Sub

    Private Sub cmdSelectStrut_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdSelectStrut.LinkClicked
        ' The menu's close handler shows the structure selection again.
        ViewDSBack = True
        Me.Close()
    End Sub

    Private Sub cmdCalc_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdCalc.LinkClicked
        CalcShowStructure()
    End Sub

End Class
