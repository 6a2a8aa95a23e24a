Public Class frmCombSnap

    ''' <summary>
    ''' Caps how many files one selection may hold. Because VB array bounds are inclusive, it also
    ''' sizes the per-file arrays below to indexes 0 through 5.
    ''' </summary>
    Private ReadOnly MaxFiles As Int32 = 5
    ''' <summary>
    ''' Sizes the section arrays to indexes 0 through 20, which allows at most 21 sections across
    ''' all verified files.
    ''' </summary>
    Private ReadOnly MaxDT As Int32 = 20
    ''' <summary>
    ''' Holds bare file names, with the folder part stripped, in the order they were added.
    ''' nbrFileNames is the next free slot.
    ''' </summary>
    Dim FileNames(MaxFiles) As String
    Dim nbrFileNames As Int32   'number of filenames selected
    Dim nbrDT As Int32      'number of date-time pairs found
    Dim OutFilePath As String  'directory where new combined files will be created
    ''' <summary>
    ''' Index of the last section file written into the temp folder. cmdCombine sets it to -1, so
    ''' the first section becomes file0.txt at index 0.
    ''' </summary>
    Dim nbrNewFiles As Int32 'number of files created by verify file
    Dim FirstHdr As Boolean
    Dim InputReader As System.IO.StreamReader
    ''' <summary>
    ''' Paths of the section files, indexed the same way as nbrNewFiles. cmdContinue reads them back
    ''' in index order.
    ''' </summary>
    Dim NewFiles(MaxDT) As String
    ''' <summary>
    ''' Although sized by MaxFiles, these are filled per section index, not per input file. Slot 0
    ''' is the reference every later section is compared against.
    ''' </summary>
    Dim HostName(MaxFiles) As String, dbName(MaxFiles) As String, SnapType(MaxFiles) As String
    Dim Multifile As Boolean
    Dim MultiFiles(MaxFiles) As Boolean
    ''' <summary>
    ''' Filled per section index. A list entry is added each time a date/time is stored, so lstDT's
    ''' selected index matches these slots when every section carries exactly one such line.
    ''' </summary>
    Dim SnapDates(MaxDT) As String, SnapTimes(MaxDT) As String
    Dim newDate As String, newTime As String


    ''' <summary>
    ''' Puts the form back at step one: the file list is empty, Combine is disabled, and the
    ''' date/time controls and Continue/Cancel stay hidden until verification succeeds.
    ''' </summary>
    Private Sub frmCombSnap_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
        Me.lstFiles.Items.Clear()   'remove all items from List
        nbrFileNames = 0
        nbrDT = 0
        Me.cmdCombine.Enabled = False
        Me.Label1.Text = "Select the snapshot files you would like to combine " _
            & "into a single snapshot, remember that the snapshots must be for the " _
            & "same Host system and database, and must be of the same type.  A maximum " _
            & "of 5 files can be combined each time."
        Me.lstDT.Visible = False
        Me.Label2.Visible = False
        Me.Label2.Text = "Click the date/time you want to assign to the new combined " _
            & "snapshot and click continue.  You will then need to assign a name to " _
            & "the new combined file." & vbTab
        Me.cmdCancel.Visible = False
        Me.cmdContinue.Visible = False

    End Sub


    ''' <summary>
    ''' Adds the chosen files to the list and enables Combine. An empty selection changes nothing.
    ''' </summary>
    Private Sub cmdSelect_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdSelect.LinkClicked
        Dim MultiName As String
        Dim SelFiles() As String = Utilities.GetMultiFileNames
        If SelFiles.Length = 0 Then Exit Sub
        Dim FN As Int32
        ' The names already listed and this selection together are checked against MaxFiles. A
        ' selection that would pass it is rejected as a whole and nothing is added.
        If nbrFileNames + SelFiles.Length > MaxFiles Then
            MessageBox.Show("Maximum number of files that can be combined is 5")
        Else
            ' Walks the selection from last to first, so the list and FileNames get the names in
            ' reverse selection order. They are appended after any names already listed.
            For FN = SelFiles.Length - 1 To 0 Step -1
                ' Keeps only the text after the last backslash. For a path whose last segment is
                ' snapA.txt, the stored name is snapA.txt.
                MultiName = SelFiles(FN).Substring(SelFiles(FN).LastIndexOf("\") + 1)
                Me.lstFiles.Items.Add(MultiName)
                FileNames(nbrFileNames) = MultiName
                nbrFileNames += 1
                Me.cmdCombine.Enabled = True
            Next
            Me.cmdCombine.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Resets the counts and both lists. Old FileNames entries stay in memory but are overwritten,
    ''' because nbrFileNames restarts at 0.
    ''' </summary>
    Private Sub cmdClear_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdClear.LinkClicked
        nbrFileNames = 0
        nbrDT = 0
        Me.lstFiles.Items.Clear()
        Me.cmdCombine.Enabled = False
        Me.lstDT.Items.Clear()
        Me.lstDT.Visible = False
    End Sub

    Private Sub cmdBack_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdBack.LinkClicked
        Me.Close()
    End Sub

    Private Sub cmdCancel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdCancel.LinkClicked
        Me.Close()
    End Sub

    Private Sub cmdCombine_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdCombine.LinkClicked
        ' The temp folder lives under the application's startup folder. It holds the section files
        ' and the merge work files, and cmdContinue deletes it when it finishes.
        OutFilePath = Application.StartupPath & "\tempfiles\"
        If My.Computer.FileSystem.DirectoryExists(OutFilePath) Then
        Else
            My.Computer.FileSystem.CreateDirectory(OutFilePath)
        End If
        ' Starting at -1 lets VerifyFile's first increment produce index 0 for the first section.
        Me.nbrNewFiles = -1
        Me.FirstHdr = True
        ' Dates listed by an earlier, failed Combine are cleared, so the list index still matches
        ' the section slots.
        Me.lstDT.Items.Clear()
        Dim fileOK As Boolean
        Dim txtNbr As Int32
        Dim txtFileName As String
        For txtNbr = 0 To nbrFileNames - 1
            txtFileName = FileNames(txtNbr)
            Me.InputReader = My.Computer.FileSystem.OpenTextFileReader(txtFileName)
            ' VerifyFile splits this file into per-section files and records each section's
            ' date/time, host, database and type. It returns False when a section's values differ
            ' from section 0.
            fileOK = VerifyFile(InputReader, txtNbr)
            If fileOK = False Then
                Me.InputReader.Close()
                Me.InputReader = Nothing
                If My.Computer.FileSystem.DirectoryExists(OutFilePath) Then
                    My.Computer.FileSystem.DeleteDirectory(OutFilePath, FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If
                Exit For
            Else
                Me.InputReader.Close()
                Me.InputReader = Nothing
            End If
        Next
        ' The loop stops at the first failure, so fileOK is True only when every file passed. With
        ' no files it keeps its default of False.
        If fileOK = False Then
            MessageBox.Show("Files are not in the proper format, combine not possible", "Combine Files", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' Switches to step two: only the date/time list, its instructions and Continue/Cancel
            ' remain visible.
            Me.lstDT.Visible = True
            Me.Label2.Visible = True
            Me.cmdCancel.Visible = True
            Me.cmdContinue.Visible = True
            Me.cmdSelect.Visible = False
            Me.cmdClear.Visible = False
            Me.lstFiles.Visible = False
            Me.Label1.Visible = False
            Me.cmdCombine.Visible = False
            Me.cmdBack.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Reads lines through Me.InputReader until Peek reports end of stream. Each line whose first
    ''' two comma-separated fields are 0 and 0 starts a new fileN.txt in the temp folder, and every
    ''' line, including that one, is copied into the current section file.
    ''' </summary>
    Private Function VerifyFile(ByVal txt As System.IO.StreamReader, ByVal txtNbr As Integer) As Boolean
        If My.Computer.FileSystem.DirectoryExists(OutFilePath) Then
        Else
            My.Computer.FileSystem.CreateDirectory(OutFilePath)
        End If
        Dim txtLine As String
        Dim Items() As String
        Dim ThisLine As String
        Dim NWFile As System.IO.StreamWriter = Nothing
        Dim NewFileName As String
        ' True once a section file is open, so a later 0,0 line knows it must close the current
        ' writer first.
        Dim dtlSW As Boolean = False
        VerifyFile = True
        Do While Me.InputReader.Peek <> -1
            ThisLine = Me.InputReader.ReadLine
            Items = ThisLine.Split(",")
            ' Each line needs at least two comma-separated fields. The file is expected to begin
            ' with a 0,0 line, since NWFile is only opened at such a line and is written to for
            ' every line.
            If Items(0) = "0" And Items(1) = "0" Then
                If dtlSW = True Then
                    NWFile.Close()
                    NWFile = Nothing
                    nbrNewFiles += 1
                    ' nbrNewFiles keeps counting across input files. With two inputs of two
                    ' sections each, the files are file0.txt to file3.txt.
                    NewFileName = OutFilePath & "file" & nbrNewFiles & ".txt"
                    NewFiles(nbrNewFiles) = NewFileName
                    NWFile = My.Computer.FileSystem.OpenTextFileWriter(NewFileName, False)
                Else
                    nbrNewFiles += 1
                    NewFileName = OutFilePath & "file" & nbrNewFiles & ".txt"
                    NewFiles(nbrNewFiles) = NewFileName
                    NWFile = My.Computer.FileSystem.OpenTextFileWriter(NewFileName, False)
                    dtlSW = True
                End If
            End If

            ' Fields 2 and 3 of a 1,0 line give the date and time, fields 4 and 5 the host and
            ' database, and field 7 the type. Field 6 is not used.
            If Items(0) = "1" And Items(1) = "0" Then
                Me.SnapDates(nbrNewFiles) = Items(2)
                Me.SnapTimes(nbrNewFiles) = Items(3)
                Me.lstDT.Items.Add(Me.SnapDates(nbrNewFiles) & " " & Me.SnapTimes(nbrNewFiles))

                Me.HostName(nbrNewFiles) = Items(4)
                Me.dbName(nbrNewFiles) = Items(5)
                Me.SnapType(nbrNewFiles) = Items(7)
                ' Section 0, the first section of the first file, is the reference. Every later
                ' section in any file must match its host, database and type.
                If nbrNewFiles > 0 Then
                    If Me.HostName(nbrNewFiles) <> Me.HostName(0) _
                        Or Me.dbName(0) <> Me.dbName(nbrNewFiles) _
                        Or Me.SnapType(nbrNewFiles) <> Me.SnapType(0) Then
                        Dim msg As String = "Verification of Snapshot failed - " _
                        & "Host, DB or Type different in file " & FileNames(txtNbr)
                        MessageBox.Show(msg)
                        VerifyFile = False
                        NWFile.Close()
                        Exit Function
                    End If
                End If
            End If
            NWFile.WriteLine(ThisLine)
        Loop
        ' Closes the writer of the last section, which no later 0,0 line would close.
        If dtlSW = True Then
            NWFile.Close()
            NWFile = Nothing
        End If
    End Function

    ''' <summary>
    ''' Builds the merged file in base.txt from the section files, stamps it with the chosen
    ''' date/time, copies it to the name from the save dialog, then deletes the temp folder.
    ''' </summary>
    Private Sub cmdContinue_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdContinue.LinkClicked
        Dim OutFileName As String
        Dim SaveDial As New SaveFileDialog
        Dim BaseReader As System.IO.StreamReader
        Dim NewReader As System.IO.StreamReader
        Dim OutWriter As System.IO.StreamWriter
        Dim bItems() As String
        Dim nItems() As String
        Dim FirstBase As Boolean = False
        Dim BaseLine As String = ""
        Dim NewLine As String = ""
        If Me.lstDT.SelectedIndex = -1 Then
            MessageBox.Show("You must select a date/time to continue")
            Exit Sub
        End If
        ' The selected list index is used directly as the section index into SnapDates and
        ' SnapTimes.
        newDate = Me.SnapDates(lstDT.SelectedIndex)
        newTime = Me.SnapTimes(lstDT.SelectedIndex)
        If SaveDial.ShowDialog = Windows.Forms.DialogResult.OK Then
            OutFileName = SaveDial.FileName
        Else
            MessageBox.Show("Combined file name not selected - Combined cancelled")
            Exit Sub
        End If
        Dim BaseFileName As String = OutFilePath & "base.txt"
        ' The merge starts with section 0 as the base and section 1 as the first section merged
        ' into it. OutWriter appends to base.txt.
        BaseReader = My.Computer.FileSystem.OpenTextFileReader(Me.NewFiles(0))
        NewReader = My.Computer.FileSystem.OpenTextFileReader(Me.NewFiles(1))
        OutWriter = My.Computer.FileSystem.OpenTextFileWriter(BaseFileName, True)

        ' Copies base lines up to its first 2,0 line. Each 1,0 line gets fields 2 and 3 replaced,
        ' so 1,0,a,b,h,d,x,t becomes 1,0,newDate,newTime,h,d,x,t.
        Do
            BaseLine = BaseReader.ReadLine
            bItems = BaseLine.Split(",")
            If bItems(0) = "2" And bItems(1) = "0" Then
                Exit Do
            End If
            If bItems(0) = "1" And bItems(1) = "0" Then
                bItems(2) = newDate
                bItems(3) = newTime
                Dim s As String = String.Join(",", bItems)
                OutWriter.WriteLine(s)
            Else
                OutWriter.WriteLine(BaseLine)
            End If
        Loop
        ' The 2,0 line that ended the loop is not written here: it serves as the first base
        ' comparison key, and the merge writes it with its block.
        ' Skips section 1's lines up to its first 2,0 line without writing them, so only the
        ' base's leading lines reach the output.
        Do
            NewLine = NewReader.ReadLine
            nItems = NewLine.Split(",")
            If nItems(0) = "2" And nItems(1) = "0" Then
                Exit Do
            End If
        Loop
        Dim I As Int32

        For I = 1 To Me.nbrNewFiles
            ' The first pass uses the readers already positioned above. Later passes copy base.txt
            ' to base0.txt so the accumulated output can be read back while base.txt is written
            ' again from the start.
            If FirstBase = True Then
                BaseReader.Close()
                NewReader.Close()
                OutWriter.Close()
                BaseReader = Nothing
                NewReader = Nothing
                OutWriter = Nothing
                My.Computer.FileSystem.CopyFile(BaseFileName, OutFilePath & "base0.txt", True)
                BaseReader = My.Computer.FileSystem.OpenTextFileReader(OutFilePath & "base0.txt")
                NewReader = My.Computer.FileSystem.OpenTextFileReader(Me.NewFiles(I))
                OutWriter = My.Computer.FileSystem.OpenTextFileWriter(BaseFileName, False)
                Do
                    BaseLine = BaseReader.ReadLine
                    bItems = BaseLine.Split(",")
                    If bItems(0) = "2" And bItems(1) = "0" Then
                        Exit Do
                    Else
                        OutWriter.WriteLine(BaseLine)
                    End If
                Loop

                ' Skips the next section's lines up to its first 2,0 line, which becomes that
                ' section's first comparison key; only the base keeps its header.
                Do
                    NewLine = NewReader.ReadLine
                    nItems = NewLine.Split(",")
                    If nItems(0) = "2" And nItems(1) = "0" Then
                        Exit Do
                    End If
                Loop
            Else
                FirstBase = True
            End If

            Dim atEnd1 As Boolean = False
            Dim atEnd2 As Boolean = False
            Dim DT1 As String
            Dim DT2 As String
            ' Merges blocks, each starting at a 2,0 line, by comparing field 2 of the current base
            ' and new lines as integers. CInt throws if either value is not numeric. With base 5
            ' and new 3, the new block is written first; on equal values the base block goes
            ' first.
            Do While Not (atEnd1 Or atEnd2)
                DT1 = bItems(2)
                DT2 = nItems(2)
                If CInt(DT1) > CInt(DT2) Then   'base file is newer
                    ' Writes new-side lines while field 0 is 2 or 3, and stops at the next 2,0
                    ' line, which becomes the next key. It sets atEnd2 at end of stream or when
                    ' another kind of line appears.
                    Do
                        If (nItems(0) = "2" Or nItems(0) = "3") Then
                            If NewReader.Peek = -1 Then
                                OutWriter.WriteLine(NewLine)
                                atEnd2 = True
                                Exit Do
                            End If
                            OutWriter.WriteLine(NewLine)
                            NewLine = NewReader.ReadLine
                            nItems = NewLine.Split(",")
                            If nItems(0) = "2" And nItems(1) = "0" Then
                                Exit Do
                            End If
                        Else
                            atEnd2 = True
                            Exit Do
                        End If
                    Loop
                Else
                    ' Walks the base side the same way, writing lines until the next 2,0 line. It
                    ' sets atEnd1 at end of stream or when the test fails.
                    Do
                        If (bItems(0) = "2" Or bItems(0) = "3") Then
                            If BaseReader.Peek = -1 Then
                                OutWriter.WriteLine(BaseLine)
                                atEnd1 = True
                                Exit Do
                            End If
                            OutWriter.WriteLine(BaseLine)
                            BaseLine = BaseReader.ReadLine
                            bItems = BaseLine.Split(",")
                            If bItems(0) = "2" And bItems(1) = "0" Then
                                Exit Do
                            End If
                        Else
                            atEnd1 = True
                            Exit Do
                        End If
                    Loop
                End If
            Loop

            ' When the new side ran out first, the rest of the base is copied. The last line read
            ' is written after the loop, because Peek reports the end before that line is written.
            If atEnd2 = True And atEnd1 = False Then
                Do Until BaseReader.Peek = -1
                    OutWriter.WriteLine(BaseLine)
                    BaseLine = BaseReader.ReadLine
                    bItems = BaseLine.Split(",")
                Loop
                OutWriter.WriteLine(BaseLine)
            End If
            ' When the base ran out first, the remaining new-side lines with field 0 of 2 or 3 are
            ' drained, followed by any base lines left.
            If atEnd1 = True And atEnd2 = False Then
                Do
                    If (nItems(0) = "2" Or nItems(0) = "3") Then
                        OutWriter.WriteLine(NewLine)
                        If NewReader.Peek = -1 Then Exit Do
                        NewLine = NewReader.ReadLine
                        nItems = NewLine.Split(",")
                    Else
                        Exit Do
                    End If
                Loop
                Do While BaseReader.Peek <> -1
                    OutWriter.WriteLine(BaseLine)
                    BaseLine = BaseReader.ReadLine
                    bItems = BaseLine.Split(",")
                Loop
            End If

        Next
        BaseReader.Close()
        NewReader.Close()
        OutWriter.Close()
        ' Overwrites any existing file at the chosen name. TrimEnd then drops the trailing
        ' backslash so the folder path can be checked and deleted with all its contents.
        My.Computer.FileSystem.CopyFile(BaseFileName, OutFileName, True)
        Dim tempPath As String = OutFilePath.TrimEnd("\")
        If My.Computer.FileSystem.DirectoryExists(tempPath) Then
            My.Computer.FileSystem.DeleteDirectory(tempPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If
        MsgBox("Files sucessfully combined" & vbNewLine & "into " _
               & vbNewLine & OutFileName _
               & vbNewLine & "Directory " & OutFilePath & " removed")
        Me.Close()
    End Sub
End Class
