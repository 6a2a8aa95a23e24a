''' <summary>
''' Shows per-structure physical I/O figures in the grid fg: reads, writes, average wait per read
''' and per write, I/O time, and read-ahead and write-ahead counts. There is one row per reported
''' structure below a header row. A refresh calls SetUpHeaders, which clears the grid and resets
''' CurRowCount. ProcessPhysical then runs for each token array, each call filling the next row, and
''' ProcessComplete trims the unfilled rows and re-sorts. fg_AfterSort keeps the user's sort in the
''' globals PhySortCol and PhySortOrder, which ProcessComplete reapplies after each refresh, and
''' printing and Excel export pause MonitorForm.Timer1 while they run.
''' </summary>
Public Class frmStructPhy

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Count of data rows filled since SetUpHeaders. Because row 0 holds the headers, it is also
    ''' the index of the last filled row.
    ''' </summary>
    Friend CurRowCount As Integer = 0
    Friend SortOrder As C1.Win.C1FlexGrid.SortFlags
    Friend SortCol As Integer = 0

    Private Sub frmStructPhy_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
        ' The key "structphy" must match the one removed in the Closed handler.
        myForms.Add(Me, "structphy", Nothing, Nothing)
    End Sub

    Friend Sub SetUpHeaders()

        Dim Headers() As String = {"Structure", "Str #", "Sec #", "Type", "Reads", "Writes", "Read Avg Wait", "Write Avg Wait", "I/O Time", "ReadAhd", "WriteAhd"}
        Dim I As Integer

        fg.Clear()
        CurRowCount = 0
        For I = 0 To fg.Cols.Count - 1
            ' Headers holds eleven titles, so the grid may have at most eleven columns or this
            ' indexing goes out of range.
            fg(0, I) = Headers(I)
        Next

        fg.Cols(0).Width = 100
        fg.Cols(1).Width = 40
        fg.Cols(2).Width = 40
        fg.Cols(3).Width = 40

        fg.Cols(4).Format = "###,###,##0"
        fg.Cols(5).Format = "###,###,##0"
        ' The average waits are fractional, so they get two decimals. The other columns use
        ' grouped whole numbers.
        fg.Cols(6).Format = "##0.00"
        fg.Cols(7).Format = "##0.00"
        fg.Cols(8).Format = "###,###,##0"
        fg.Cols(9).Format = "###,###,##0"
        fg.Cols(10).Format = "###,###,##0"


        ' One row per known structure plus the header. Rows left unfilled are cut in
        ' ProcessComplete.
        fg.Rows.Count = DBStructures.Count + 1
        Me.Text = "Physical I/O     ET = " + CalculateDBElapse()
    End Sub

    Friend Sub ProcessPhysical(ByVal Tokens() As String)
        'MsgID, RecType, MsgType, DBId, Struct#, Sec#, ThisStruct.Reads, ThisStruct.Writes, ThisStruct.IOR, ThisStruct.IOW, ThisStruct.ReadAhead, ThisStruct.WriteAhead)

        Dim TempStruct As DBStructure
        Dim Reads, Writes, ReadIOW, WriteIOW As Integer
        Dim Msg As String

        Try
            ' Any of these lands in the Catch: a lookup failure, a parse failure, or a message
            ' shorter than thirteen tokens. The Catch logs the joined tokens before calling
            ' FatalErrorProcess.
            TempStruct = DBStructures.Item(Tokens(4))
            CurRowCount += 1

            ' Adds a row when more structures report than were pre-sized.
            If CurRowCount >= fg.Rows.Count Then
                fg.Rows.Count = CurRowCount + 1
            End If

            fg(CurRowCount, 0) = TempStruct.StructName
            fg(CurRowCount, 1) = Integer.Parse(Tokens(4))
            fg(CurRowCount, 2) = Tokens(5)
            ' Type 2 shows as "D" and any other type shows as "S".
            If TempStruct.StructType = 2 Then
                fg(CurRowCount, 3) = "D"
            Else
                fg(CurRowCount, 3) = "S"
            End If
            Reads = Integer.Parse(Tokens(6))
            Writes = Integer.Parse(Tokens(7))
            ' Tokens 8 and 9 are not shown themselves. They are divided by the read and write
            ' counts to give the two average-wait columns.
            ReadIOW = Integer.Parse(Tokens(8))
            WriteIOW = Integer.Parse(Tokens(9))

            fg(CurRowCount, 4) = Reads
            fg(CurRowCount, 5) = Writes

            If Reads <> 0 Then
                ' Integer / Integer in Visual Basic gives a Double, so the average keeps its
                ' fraction. Example: ReadIOW 500 over Reads 200 shows as 2.50.
                fg(CurRowCount, 6) = ReadIOW / Reads
            Else
                ' A zero count shows 0 instead of dividing by zero, which with Double division
                ' would give an infinite or undefined value.
                fg(CurRowCount, 6) = 0
            End If
            If Writes <> 0 Then
                fg(CurRowCount, 7) = WriteIOW / Writes
            Else
                fg(CurRowCount, 7) = 0
            End If

            ' I/O time, read-ahead and write-ahead are shown as sent, parsed to Integer.
            fg(CurRowCount, 8) = Integer.Parse(Tokens(10))
            fg(CurRowCount, 9) = Integer.Parse(Tokens(11))
            fg(CurRowCount, 10) = Integer.Parse(Tokens(12))

        Catch ex As Exception
            Msg = Join(Tokens, ", ")
            ErrorLogger("The Message was: " + Msg)
            ExceptionLogger(ex)
            FatalErrorProcess()
        End Try
    End Sub

    Friend Sub ProcessComplete()

        Dim RowCount As Integer
        Dim EndRow As Integer

        Try
            ' Code here to update screen display when buffer has been pumped
            RowCount = fg.Rows.Count()
            EndRow = CurRowCount + 1
            ' Trims the rows after the last filled one. Example: with 12 rows and CurRowCount 4,
            ' EndRow is 5 and 7 rows are removed, leaving the header plus 4 data rows.
            fg.Rows.RemoveRange(EndRow, RowCount - EndRow)
            ' Sorts only when there are two or more data rows below the header.
            If fg.Rows.Count > 2 Then
                Me.SortOrder = Globals.PhySortOrder
                Me.SortCol = Globals.PhySortCol

                fg.Sort(Me.SortOrder, Me.SortCol)
            End If
        Catch ex As Exception
            MsgBox(ex.StackTrace)
            ExceptionLogger(ex)
            UnExpectedError()
        End Try

    End Sub

    Private Sub frmStructPhy_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        myForms.Remove("structphy")

        ' Only when admPhysical is set is the form also dropped from admForms and the flag reset.
        If admPhysical Then
            admForms.Remove("structphy")
            admPhysical = False
        End If
    End Sub

    Private Sub fg_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles fg.AfterSort
        ' Kept in globals so the next ProcessComplete sorts the new rows the same way.
        PhySortCol = e.Col
        PhySortOrder = e.Order
    End Sub

    Private Sub fg_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fg.MouseUp
        Dim scPoint As Point

        If e.Button <> MouseButtons.Right Then Exit Sub
        scPoint = New Point(e.X, e.Y)
        ' Right-click only. The point is in grid coordinates, which matches how the menu is placed
        ' on fg.
        ContextMenu1.Show(fg, scPoint)
    End Sub

    Private Sub miPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPrint.Click

        Dim RptHeader As String
        Dim RptFooter As String

        ' Timer ticks are held off while the print and preview dialogs are up, and
        ' admChangePending is set across the print.
        MonitorForm.Timer1.Stop()
        MonitorForm.StatusBarPanel1.Text = "Printing Structure Physical Screen"
        RptHeader = "Structure Physical"
        RptFooter = "Structure Physical ADM Screen " + Format(DateTime.Now, "F")
        admChangePending = True

        ' FitToPageWidth scales all eleven columns onto one page width. {0} and {1} become the
        ' page number and the page count.
        Me.fg.PrintGrid(RptHeader, C1.Win.C1FlexGrid.PrintGridFlags.FitToPageWidth Or C1.Win.C1FlexGrid.PrintGridFlags.ShowPrintDialog Or C1.Win.C1FlexGrid.PrintGridFlags.ShowPreviewDialog, RptFooter, vbTab & "Page {0} of {1}")
        admChangePending = False
        MonitorForm.StatusBarPanel1.Text = ""
        MonitorForm.Timer1.Start()
    End Sub

    Private Sub miExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miExcel.Click
        Dim OutName As String

        MonitorForm.Timer1.Stop()
        Try
            MonitorForm.StatusBarPanel1.Text = "Saving Structure Physical Screen to Excel File"
            Dim ExePath As String = System.Windows.Forms.Application.ExecutablePath
            Dim AdmPath As String
            Dim Loc As Integer

            ' Extract only the path from the Application Path

            Loc = ExePath.LastIndexOf("\")
            ' The export goes to an ADM folder next to the executable, which is created on first
            ' use.
            AdmPath = ExePath.Substring(0, Loc + 1) + "\ADM"

            ' Check to see if the Directory exists. If it does fine. If not create it

            If IO.Directory.Exists(AdmPath) Then
            Else
                IO.Directory.CreateDirectory(AdmPath)
            End If

            ' A timestamp down to the second names each export, so repeated saves keep earlier
            ' files unless they are made within the same second.
            OutName = AdmPath + "\StructPhy " + Format(DateTime.Now, "yyyyMMddHHmmss") + ".xls"
            admChangePending = True
            fg.SaveGrid(OutName, C1.Win.C1FlexGrid.FileFormatEnum.Excel)
        Catch ex As Exception
            ' A save that fails is logged and shown; the refresh goes on after it.
            ExceptionLogger(ex)
            UnExpectedError()
        Finally
            ' Restores the timer, the status text and the flag whether or not the save worked.
            admChangePending = False
            MonitorForm.StatusBarPanel1.Text = ""
            MonitorForm.Timer1.Start()
        End Try
    End Sub

    Private Sub fg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
