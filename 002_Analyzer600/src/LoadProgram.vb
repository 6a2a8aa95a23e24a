Imports System.Data.SqlClient

''' <summary>
''' Loads snapshot files into the database: LoadData one file chosen in a dialog while
''' frmLoadSingle is shown, MultiFileLoadStart several files while frmLoadMultiple is shown. Also
''' opens the blocksize calculator for the structure on view (CalcShowStructure).
''' </summary>
''' <remarks>
''' A snapshot file is plain text, one record per line, its fields separated by commas; fields 0
''' and 1 give the record type. It holds one or more sections, each of one type:
'''   0,0                  starts a section
'''   1,0,date,time,host,database,unused,type[,elapse,addresscheck]
'''                        date yyyy-mm-dd, time hh:mm[:ss]; type STATS, POP, LEVELS, LOADING or
'''                        SEGS; elapse (the statistics elapse time) and addresscheck (TRUE or
'''                        FALSE) follow for STATS only. Other 0,x and 1,x lines are not read.
''' Then one block per structure, started by a 2,0 line whose fields 2 and 3 are the structure
''' number and section (Combine Snapshots merges blocks in structure number order):
'''   STATS   2,0,strnbr,section,name,strtype,subtype,familynbr,nesting,recsize,blocksize,
'''               blockfactor,areasize,userareas,systemareas,extended,sectioned,family,
'''               dumpstampset,checksum
'''           strtype S for a set, D for a data set; subtype of a set 0 index sequential,
'''           1 index random, 3 ordered list, 4 unordered list, 6 bit vector, of a data set
'''           0 standard, 1 random, 2 direct, 3 ordered, 4 unordered, 5 compact, 6 restart;
'''           familynbr is the data set a set belongs to; nesting 0 or 1 disjoint, 2 and up
'''           embedded; sizes in words, areasize in segments; the flags TRUE or FALSE,
'''           dumpstampset may be empty.
'''   POP     2,0,strnbr,section,name
'''           2,1,dasdlpopulation,currentpopulation,deleted,unused,unallocated,areas
'''           2,2,avgrecsize,minrecsize,maxrecsize            (a variable-format data set)
'''           3,rectype,recordsize,availableslots,currentpop  (one line per record type)
'''   LEVELS  2,0,strnbr,section,dasdlloadfactor,currentlevels
'''   LOADING 2,0,strnbr,section,dasdlloadfactor,overall,fine,coarse,recordbias,blockbias
'''           (loadings and biases in whole percent)
'''   SEGS    2,0,strnbr,section,dasdlsegments,allocated,inuse,userareas,systemareas
''' A section whose type, host, database, date and time are already loaded is skipped with a
''' message; a line that does not fit is logged with its line number and left out.
''' </remarks>
Module LoadProgram

#Region " Common Fields"

    ''' <summary>
    ''' Type and master number of the section being loaded; SnapNbr is -1 until its 1,0 header has
    ''' been stored.
    ''' </summary>
    Dim SnapType As String
    Dim SnapNbr As Long
    ''' <summary>
    ''' Set for a section that is already loaded or whose header is bad: its lines are passed over
    ''' up to the next 0,0.
    ''' </summary>
    Dim SkipSection As Boolean
    ''' <summary>
    ''' Structure number and section of the current 2,0 block; the block's other lines belong to it.
    ''' </summary>
    Dim StrNbr As Integer
    Dim StrSection As Integer
    Dim HaveBlock As Boolean
    Dim SnapsLoaded As Integer
    Dim SnapsSkipped As Integer
    Dim LoadError As Boolean

#End Region

    ''' <summary>
    ''' Lets the user pick one file and loads it. Without a file the load form closes, which brings
    ''' the menu back.
    ''' </summary>
    Friend Sub LoadData()
        Dim FOpenDlg As New OpenFileDialog()
        If FOpenDlg.ShowDialog() <> DialogResult.OK Then
            LoadSingleForm.Close()
            Exit Sub
        End If
        LoadSingleForm.lblFile.Text = FOpenDlg.FileName
        LoadSingleForm.lblStatus.Text = LoadFile(FOpenDlg.FileName, LoadSingleForm.ProgressBar1)
    End Sub

    ''' <summary>
    ''' Lets the user pick several files and loads them one after the other; each list line gets
    ''' its file's result.
    ''' </summary>
    Friend Sub MultiFileLoadStart()
        Dim Files() As String = GetMultiFileNames()
        If Files.Length = 0 Then
            LoadMultipleForm.Close()
            Exit Sub
        End If
        LoadMultipleForm.lstFiles.Items.AddRange(Files)
        For i As Integer = 0 To Files.Length - 1
            LoadMultipleForm.lstFiles.SelectedIndex = i
            LoadMultipleForm.lstFiles.Items(i) = Files(i) & " - " & LoadFile(Files(i), LoadMultipleForm.ProgressBar1)
        Next
        LoadMultipleForm.lblStatus.Text = Files.Length & " Files Processed"
    End Sub

    ''' <summary>
    ''' Loads every section of one file, moving Bar along with the bytes read. Returns the count of
    ''' sections loaded and skipped.
    ''' </summary>
    Friend Function LoadFile(ByVal FName As String, ByVal Bar As ProgressBar) As String
        Dim Line As String
        Dim LineNbr As Integer = 0
        SnapNbr = -1
        SkipSection = False
        SnapsLoaded = 0
        SnapsSkipped = 0
        LoadError = False
        LoginDMS("Loading " & FName)
        Bar.Maximum = 100
        Bar.Value = 0
        Using Reader As IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(FName)
            Do While Reader.Peek <> -1
                Line = Reader.ReadLine.Trim
                LineNbr += 1
                If Line <> "" Then
                    Try
                        ProcessLine(Line.Split(","c))
                    Catch ex As Exception
                        ' A short line, a value of the wrong kind or a record out of place lands
                        ' here; the line is left out and the load goes on.
                        LoginDMS("Bad Line # " & LineNbr & " : " & Line & " - " & ex.Message)
                        LoadError = True
                    End Try
                End If
                If LineNbr Mod 50 = 0 Then
                    Bar.Value = CInt(Reader.BaseStream.Position * 100 \ Math.Max(Reader.BaseStream.Length, 1))
                    Application.DoEvents()
                End If
            Loop
        End Using
        Bar.Value = 100
        Dim MsgStr As String = SnapsLoaded & " Snapshots Loaded, " & SnapsSkipped & " Skipped"
        LoginDMS("Total of " & LineNbr & " Lines Read, " & MsgStr)
        If LoadError Then
            MsgBox("Warning or Error occurred during load, Check log")
        End If
        Return MsgStr
    End Function

    ''' <summary>
    ''' Stores one line by its record type and the type of its section (layouts at the top).
    ''' </summary>
    Private Sub ProcessLine(ByVal Items() As String)
        Dim RecType As Integer = CInt(Items(0))
        Dim SubType As Integer = CInt(Items(1))
        If RecType = 0 Then
            If SubType = 0 Then
                SnapNbr = -1
                SkipSection = False
                HaveBlock = False
            End If
            Exit Sub
        End If
        If RecType = 1 Then
            If SubType = 0 Then Header(Items)
            Exit Sub
        End If
        If SkipSection Then Exit Sub
        If SnapNbr = -1 Then Throw New FormatException("Record before the section header")
        If RecType = 2 And SubType = 0 Then
            StrNbr = CInt(Items(2))
            StrSection = CInt(Items(3))
            HaveBlock = True
        ElseIf Not HaveBlock Then
            Throw New FormatException("Record before the first 2,0 line")
        End If
        Select Case SnapType & " " & RecType & "," & IIf(RecType = 3, "n", SubType)
            Case "STATS 2,0"
                Dim DumpStamp As Object = DBNull.Value
                If Items(18) <> "" Then DumpStamp = CBool(Items(18))
                ProcTable("AddPhysical", "@DBNbr", SnapNbr, "@StrNbr", StrNbr, "@Section", StrSection, "@StrName", Items(4),
                          "@StrType", Items(5), "@StrSubtype", CInt(Items(6)), "@Familynbr", CInt(Items(7)),
                          "@StructNesting", CInt(Items(8)), "@RecSize", CInt(Items(9)), "@BlockSize", CInt(Items(10)),
                          "@BlockFactor", CInt(Items(11)), "@Areasize", CInt(Items(12)), "@UserAreas", CInt(Items(13)),
                          "@SystemAreas", CInt(Items(14)), "@Extended", CBool(Items(15)), "@Sectioned", CBool(Items(16)),
                          "@Family", Items(17), "@DumpStampSet", DumpStamp,
                          "@Checksum", CBool(Items(19)))
            Case "POP 2,0"
                ProcTable("AddPopStruct", "@DBNbr", SnapNbr, "@StrNbr", StrNbr, "@Section", StrSection, "@StrName", Items(4))
            Case "POP 2,1"
                ProcTable("AddPopulation", "@DBNbr", SnapNbr, "@StrNbr", StrNbr, "@Section", StrSection, "@DASDL", CLng(Items(2)),
                          "@Current", CLng(Items(3)), "@Deleted", CLng(Items(4)), "@Unused", CLng(Items(5)),
                          "@Unallocated", CLng(Items(6)), "@Areas", CInt(Items(7)))
            Case "POP 2,2"
                ProcTable("AddPopVF", "@DBNbr", SnapNbr, "@StrNbr", StrNbr, "@Section", StrSection, "@AvgSize", CInt(Items(2)),
                          "@MinSize", CInt(Items(3)), "@MaxSize", CInt(Items(4)))
            Case "POP 3,n"
                ProcTable("AddPopVFType", "@DBNbr", SnapNbr, "@StrNbr", StrNbr, "@Section", StrSection, "@RecType", SubType,
                          "@Recordsize", CInt(Items(2)), "@Slots", CLng(Items(3)), "@Current", CLng(Items(4)))
            Case "LEVELS 2,0"
                ProcTable("AddLevel", "@DBNbr", SnapNbr, "@StrNbr", StrNbr, "@Section", StrSection, "@LoadFactor", CInt(Items(4)),
                          "@Levels", CInt(Items(5)))
            Case "LOADING 2,0"
                ProcTable("AddLoading", "@DBNbr", SnapNbr, "@StrNbr", StrNbr, "@Section", StrSection, "@LoadFactor", CInt(Items(4)),
                          "@Overall", CInt(Items(5)), "@Fine", CInt(Items(6)), "@Coarse", CInt(Items(7)),
                          "@RecordBias", CInt(Items(8)), "@BlockBias", CInt(Items(9)))
            Case "SEGS 2,0"
                ProcTable("AddSegment", "@DBNbr", SnapNbr, "@StrNbr", StrNbr, "@Section", StrSection, "@DASDL", CLng(Items(4)),
                          "@Allocated", CLng(Items(5)), "@Inuse", CLng(Items(6)), "@UserAreas", CLng(Items(7)),
                          "@SystemAreas", CLng(Items(8)))
            Case Else
                Throw New FormatException("Not a record of a " & SnapType & " section")
        End Select
    End Sub

    ''' <summary>
    ''' Stores the master row of a section from its 1,0 line. Until that succeeds the section is
    ''' skipped, so the lines of a section with a bad header are not logged one by one.
    ''' </summary>
    Private Sub Header(ByVal Items() As String)
        SkipSection = True
        SnapNbr = -1
        SnapType = Items(7).ToUpper
        If Array.IndexOf(New String() {"STATS", "POP", "LEVELS", "LOADING", "SEGS"}, SnapType) < 0 Then
            Throw New FormatException("Unknown snapshot type " & Items(7))
        End If
        Dim SnapDate As Date = CDate(Items(2) & " " & Items(3))
        Dim Elapse As Object = DBNull.Value
        Dim AddrCheck As Object = DBNull.Value
        If SnapType = "STATS" Then
            Elapse = Items(8)
            AddrCheck = CBool(Items(9))
        End If
        Dim Desc As String = SnapType & " Snapshot of " & Items(5) & " on " & Items(4) & " at " & Format(SnapDate, "yyyy-MM-dd HH:mm:ss")
        SnapNbr = CLng(ProcTable("AddSnapshot", "@SnapType", SnapType, "@HostName", Items(4), "@DBName", Items(5),
                                 "@SnapDateTime", SnapDate, "@Elapse", Elapse, "@AddressCheck", AddrCheck).Rows(0)(0))
        If SnapNbr = -1 Then
            SnapsSkipped += 1
            LoginDMS("Notice -- " & Desc & " skipped, already loaded")
            MessageBox.Show(Desc & " is already loaded and is skipped", "Snapshot Already Loaded")
        Else
            SkipSection = False
            SnapsLoaded += 1
            LoginDMS(Desc & " loaded as # " & SnapNbr)
        End If
    End Sub

    ''' <summary>
    ''' Runs a stored procedure with its parameters given as name, value pairs and returns the rows
    ''' it selects (none for the ones that only store).
    ''' </summary>
    Friend Function ProcTable(ByVal ProcName As String, ByVal ParamArray NamesAndValues() As Object) As DataTable
        Dim dt As New DataTable
        Using conn As New SqlConnection(DBConString)
            conn.Open()
            Dim cmd As New SqlCommand(ProcName, conn)
            cmd.CommandType = CommandType.StoredProcedure
            For i As Integer = 0 To NamesAndValues.Length - 2 Step 2
                cmd.Parameters.AddWithValue(NamesAndValues(i), NamesAndValues(i + 1))
            Next
            dt.Load(cmd.ExecuteReader())
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Opens the calculator for the structure on view (frmBlocksizeSet for a set, frmBlocksizeDS
    ''' for a data set) with its record size and checks filled in. BlocksizeReturn above 0 keeps
    ''' the menu hidden when the calculator closes, since the view stays open under it. Nothing
    ''' opens when the structure's statistics row is gone.
    ''' </summary>
    Friend Sub CalcShowStructure()
        Dim dt As DataTable = ProcTable("ViewDataSet1", "@DBNbr", StatsNbr, "@StrNbr", SelectedStructNbr, "@Section", SelectedStructSection)
        If dt.Rows.Count = 0 Then Exit Sub
        Dim dr As DataRow = dt.Rows(0)
        Dim Calc As frmBlocksizeDS
        If CStr(dr("Phy_StrType")) = "S" Then
            MainMenuForm.BlocksizeSet = New frmBlocksizeSet
            BlocksizeSetForm = MainMenuForm.BlocksizeSet
            Calc = BlocksizeSetForm
        Else
            MainMenuForm.BlocksizeDS = New frmBlocksizeDS
            BlocksizeDSForm = MainMenuForm.BlocksizeDS
            Calc = BlocksizeDSForm
        End If
        BlocksizeReturn = 1
        Calc.MdiParent = MainMenuForm.MdiParent
        Calc.txtRecSize.Text = CStr(dr("Phy_RecSize"))
        Calc.chkChecksum.Checked = CBool(dr("Phy_StructChecksum"))
        Calc.chkAddressCheck.Checked = AddressCheck
        Calc.Show()
    End Sub

End Module
