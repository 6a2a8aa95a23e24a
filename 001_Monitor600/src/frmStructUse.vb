' Shows per-structure usage counters in a grid, filled in three steps: SetUpHeaders clears the
' grid and sizes it to a header row plus one row per known structure, ProcessUsage writes one row
' per tokenized usage line, and ProcessComplete trims unused rows and reapplies the saved sort.
' CurRowCount is the cursor shared by these calls, so SetUpHeaders must run before the first
' ProcessUsage. fg_AfterSort stores the user's last sort in UseSortCol and UseSortOrder so the
' next fill keeps it. A right-click menu offers printing and an Excel export, both of which pause
' MonitorForm.Timer1 while they run.
Imports C1.Win.C1FlexGrid
Public Class frmStructUse
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Index of the last filled data row; row 0 holds the headers, so 0 means no data yet.
    ''' </summary>
    Friend CurRowCount As Integer = 0
    Friend SortOrder As C1.Win.C1FlexGrid.SortFlags
    ''' <summary>
    ''' Column and order of the sort that ProcessComplete last applied.
    ''' </summary>
    Friend SortCol As Integer = 0
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    Private Sub frmStructUse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
        myForms.Add(Me, "structuse")
    End Sub

    ''' <summary>
    ''' One header is written per grid column, so the grid must have at most 12 columns or Parms(i)
    ''' runs past its end.
    ''' </summary>
    Friend Sub SetUpHeaders()
        Dim Parms(11) As String

        Parms(0) = "Structure"
        Parms(1) = "Str #"
        Parms(2) = "Sec #"
        Parms(3) = "Type"
        Parms(4) = "Random Users"
        Parms(5) = "Serial Users"
        Parms(6) = "Buffers"
        Parms(7) = "Big Buffers"
        Parms(8) = "Inquiry Users"
        Parms(9) = "Update Users"
        Parms(10) = "Blocksize"
        Parms(11) = "BlockFactor"
        fg.Clear()
        ' Resetting the cursor makes the next ProcessUsage write row 1.
        CurRowCount = 0
        Dim i As Integer
        For i = 0 To fg.Cols.Count - 1
            fg.Item(0, i) = Parms(i)
        Next i
        fg.Cols(0).Width = 100
        fg.Cols(1).Width = 40
        fg.Cols(2).Width = 40
        fg.Cols(3).Width = 40
        fg.Cols(4).Format = "###,###,##0"
        fg.Cols(5).Format = "###,###,##0"
        fg.Cols(6).Format = "###,###,##0"
        fg.Cols(7).Format = "###,###,##0"
        fg.Cols(8).Format = "###,###,##0"
        fg.Cols(9).Format = "###,###,##0"
        fg.Cols(10).Format = "###,##0"
        fg.Cols(11).Format = "###,##0"
        ' Preallocates the header plus one row per structure, so 10 structures give 11 rows.
        fg.Rows.Count = DBStructures.Count + 1
        Text = "Structure Usage     ET = " & CalculateDBElapse()
    End Sub

    ''' <summary>
    ''' Tokens(4) is the structure number, which is both the DBStructures key and the Str # cell.
    ''' Tokens(5) is the section and Tokens(6) to Tokens(11) are the six counters. Block size and
    ''' factor come from the DBStructure entry, not from the line.
    ''' </summary>
    Friend Sub ProcessUsage(ByVal Tokens() As String)
        Dim struct As DBStructure
        Try
            struct = DBStructures.Item(Tokens(4))
            CurRowCount += 1
            ' Grows the grid when more usage lines arrive than were preallocated: with 11 rows,
            ' the 11th line sets Rows.Count to 12.
            If CurRowCount >= fg.Rows.Count Then
                fg.Rows.Count = CurRowCount + 1
            End If
            fg.Item(CurRowCount, 0) = struct.StructName
            fg.Item(CurRowCount, 1) = Integer.Parse(Tokens(4))
            fg.Item(CurRowCount, 2) = Tokens(5)
            ' Type 2 shows as D, and any other value shows as S.
            If struct.StructType = 2 Then
                fg.Item(CurRowCount, 3) = "D"
            Else
                fg.Item(CurRowCount, 3) = "S"
            End If
            fg.Item(CurRowCount, 4) = Integer.Parse(Tokens(6))
            fg.Item(CurRowCount, 5) = Integer.Parse(Tokens(7))
            fg.Item(CurRowCount, 6) = Integer.Parse(Tokens(8))
            fg.Item(CurRowCount, 7) = Integer.Parse(Tokens(9))
            fg.Item(CurRowCount, 8) = Integer.Parse(Tokens(10))
            fg.Item(CurRowCount, 9) = Integer.Parse(Tokens(11))
            fg.Item(CurRowCount, 10) = struct.StructBlockSize
            fg.Item(CurRowCount, 11) = struct.StructBlockFactor
        Catch ex As Exception
            ' A missing key, too few tokens or a non-numeric counter ends here: the whole line,
            ' the cursor and the sizes are logged before the fatal path.
            Dim Messg As String
            Messg = Join(Tokens, ", ")
            ErrorLogger("The Message was: " + Messg)
            Messg = "CurRowCount = " + CurRowCount.ToString + _
            " DBStructureCount = " + DBStructures.Count.ToString + _
            " fg Row Count = " + fg.Rows.Count.ToString
            ErrorLogger(Messg)
            ExceptionLogger(ex)
            FatalErrorProcess()
        End Try
    End Sub

    Friend Sub ProcessComplete()
        Dim RowCount As Integer
        Dim EndRow As Integer
        Try
            RowCount = fg.Rows.Count
            EndRow = CurRowCount + 1
            ' Drops rows past the last filled one. With 10 structures (11 rows) and 7 usage lines,
            ' EndRow is 8 and rows 8 to 10 are removed.
            fg.Rows.RemoveRange(EndRow, RowCount - EndRow)
            ' Sorts only when there is more than one data row below the header.
            If fg.Rows.Count > 2 Then
                ' The stored integer order is cast back to the grid's enum.
                SortOrder = CType(UseSortOrder, C1.Win.C1FlexGrid.SortFlags)
                SortCol = UseSortCol
                fg.Sort(SortOrder, SortCol)
            End If
        Catch ex As System.Exception
            MsgBox(ex.StackTrace)
            ExceptionLogger(ex)
            UnExpectedError()
        End Try
    End Sub
    Private Sub frmStructUse_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        myForms.Remove("structuse")
        ' When admUsage is set, the form is also unregistered from admForms and the flag is
        ' cleared.
        If admUsage Then
            admForms.Remove("structuse")
            admUsage = False
        End If
    End Sub

    Private Sub fg_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles fg.AfterSort
        ' Saving the user's choice lets the next ProcessComplete sort the same way.
        UseSortCol = e.Col
        UseSortOrder = CInt(e.Order)
    End Sub

    Private Sub fg_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fg.MouseUp
        ' Only a right click opens the menu, placed at the click point relative to the grid.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
        Else
            Exit Sub
        End If
        Dim p As New Point(e.X, e.Y)
        ContextMenu1.Show(fg, p)
    End Sub

    Private Sub miPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miPrint.Click
        ' The refresh timer stays stopped while the modal print and preview dialogs are open.
        MonitorForm.Timer1.Stop()
        MonitorForm.StatusBarPanel1.Text = "Printing Structure Usage Screen"
        Dim HeaderStr As String = "Structure Usage"
        Dim FooterStr As String = "Structure Usage ADM Screen " + Format(Date.Now, "F")
        admChangePending = True
        fg.PrintGrid(HeaderStr, PrintGridFlags.FitToPageWidth Or PrintGridFlags.ShowPrintDialog Or PrintGridFlags.ShowPreviewDialog, FooterStr, vbTab + "Page {0} of {1}")
        admChangePending = False
        MonitorForm.StatusBarPanel1.Text = ""
        MonitorForm.Timer1.Start()
    End Sub

    Private Sub miExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miExcel.Click
        MonitorForm.Timer1.Stop()
        Try
            MonitorForm.StatusBarPanel1.Text = "Saving Structure Usage Screen to Excel File"
            Dim SaveFileName As String
            Dim path As String = System.Windows.Forms.Application.ExecutablePath
            Dim i As Integer = path.LastIndexOf("\")
            Dim AdmPath As String = path.Substring(0, i + 1) + "\ADM"
            ' An ADM folder beside the executable is created if absent.
            If System.IO.Directory.Exists(AdmPath) Then
            Else
                System.IO.Directory.CreateDirectory(AdmPath)
            End If
            ' The timestamp to the second gives each export its own file name.
            SaveFileName = AdmPath + "\StructUse " + Format(Date.Now, "yyyyMMddHHmmss") + ".xls"
            admChangePending = True
            fg.SaveGrid(SaveFileName, FileFormatEnum.Excel)
        Catch ex As Exception
            ' A save that fails is logged and shown; the refresh goes on after it.
            ExceptionLogger(ex)
            UnExpectedError()
        Finally
            ' Runs on success or failure, so the flag is always cleared and the timer restarted.
            admChangePending = False
            MonitorForm.StatusBarPanel1.Text = ""
            MonitorForm.Timer1.Start()
        End Try
    End Sub
End Class
