''' <summary>
''' Shows per-structure logical I/O counts in the grid fg, with one row per reported structure below
''' a header row. A refresh runs in three steps. SetUpHeaders clears the grid and resets
''' CurRowCount. ProcessLogical then runs once per incoming token array, and each call fills the
''' next row. ProcessComplete then drops the pre-sized rows that were never filled and re-sorts the
''' grid. fg_AfterSort saves the user's sort in the globals LogSortCol and LogSortOrder, and
''' ProcessComplete reapplies it, so a chosen sort survives each refresh. Printing and Excel export
''' pause MonitorForm.Timer1 while they run.
''' </summary>
Public Class frmStructLog

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Number of data rows filled since SetUpHeaders. Because row 0 holds the headers, it is also
    ''' the index of the last filled row.
    ''' </summary>
    Friend CurRowCount As Integer = 0
    Friend SortCol As Integer
    Friend SortOrder As C1.Win.C1FlexGrid.SortFlags
    Friend HeadersFirst As Boolean = True

    Private Sub frmStructLog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
        ' Registers the form under the key "structlog". The Closed handler removes the same key,
        ' so the two strings must match.
        myForms.Add(Me, "structlog", Nothing, Nothing)
    End Sub

    Friend Sub SetUpHeaders()

        Dim Headers() As String = {"Structure", "Str #", "Sec #", "Type", "Finds", "Adds/Ins", "Chgs", "Del/Rem", "Ctl Chg"}
        Dim I As Integer

        fg.Clear()
        CurRowCount = 0
        For I = 0 To fg.Cols.Count - 1
            ' Headers supplies nine titles, so the grid may have at most nine columns or this
            ' indexing goes out of range.
            fg(0, I) = Headers(I)
        Next

        fg.Cols(0).Width = 100
        fg.Cols(1).Width = 40
        fg.Cols(2).Width = 40
        fg.Cols(3).Width = 40

        fg.Cols(4).Format = "###,###,##0"
        fg.Cols(5).Format = "###,###,##0"
        fg.Cols(6).Format = "###,###,##0"
        fg.Cols(7).Format = "###,###,##0"
        fg.Cols(8).Format = "###,###,##0"


        ' Pre-sizes the grid to one row per known structure plus the header row. ProcessComplete
        ' trims whatever is left unfilled.
        fg.Rows.Count = DBStructures.Count + 1
        Me.Text = "Logical I/O     ET = " + CalculateDBElapse()

    End Sub

    Friend Sub ProcessLogical(ByVal Tokens() As String)
        'MsgID, RecType, MsgType, DBId, Struct#, Sec#, ThisStruct.Finds, ThisStruct.Adds, ThisStruct.Changes, ThisStruct.Remcombdel, ThisStruct.ControlChanges, 

        Dim TempStruct As DBStructure
        Dim Msg As String

        Try
            ' Any failure here or below lands in the Catch, such as a failed lookup, a parse error
            ' or fewer tokens than indexed. The Catch logs the whole joined message before calling
            ' FatalErrorProcess.
            TempStruct = DBStructures.Item(Tokens(4))
            CurRowCount += 1

            ' Grows the grid one row at a time when more rows arrive than were pre-sized.
            If CurRowCount >= fg.Rows.Count Then
                fg.Rows.Count = CurRowCount + 1
            End If

            fg(CurRowCount, 0) = TempStruct.StructName
            ' Stored as an Integer so this column sorts by value. The section number is kept as
            ' text.
            fg(CurRowCount, 1) = Integer.Parse(Tokens(4))
            fg(CurRowCount, 2) = Tokens(5)
            ' StructType 2 shows as "D" and every other type shows as "S".
            If TempStruct.StructType = 2 Then
                fg(CurRowCount, 3) = "D"
            Else
                fg(CurRowCount, 3) = "S"
            End If

            fg(CurRowCount, 4) = Integer.Parse(Tokens(6))
            fg(CurRowCount, 5) = Integer.Parse(Tokens(7))
            fg(CurRowCount, 6) = Integer.Parse(Tokens(8))
            fg(CurRowCount, 7) = Integer.Parse(Tokens(9))
            ' Tokens(10) is read and shown only for type 2 structures. Other rows leave the Ctl
            ' Chg cell empty.
            If TempStruct.StructType = 2 Then
                fg(CurRowCount, 8) = Integer.Parse(Tokens(10))
            End If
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
            ' Removes the rows after the last filled one. Example: with 10 rows and CurRowCount =
            ' 6, EndRow is 7 and 3 rows are removed, leaving the header plus 6 data rows.
            fg.Rows.RemoveRange(EndRow, RowCount - EndRow)
            ' Sorts only when there are at least two data rows besides the header.
            If fg.Rows.Count > 2 Then
                Me.SortOrder = Globals.LogSortOrder
                Me.SortCol = Globals.LogSortCol

                fg.Sort(Me.SortOrder, Me.SortCol)
            End If
        Catch ex As Exception
            MsgBox(ex.StackTrace)
            ExceptionLogger(ex)
            UnExpectedError()
        End Try

    End Sub

    Private Sub frmStructLog_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        myForms.Remove("structlog")

        ' Only when admLogical is set is the form also taken out of admForms and the flag reset.
        If admLogical Then
            admForms.Remove("structlog")
            admLogical = False
        End If

    End Sub

    Private Sub fg_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles fg.AfterSort
        ' Kept in globals so the next ProcessComplete sorts the fresh rows the same way.
        LogSortCol = e.Col
        LogSortOrder = e.Order
    End Sub

    Private Sub fg_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fg.MouseUp
        Dim scPoint As Point

        If e.Button <> MouseButtons.Right Then Exit Sub
        scPoint = New Point(e.X, e.Y)
        ' Only a right-click opens the menu. The point is in grid coordinates, which matches how
        ' the menu is placed on fg.
        ContextMenu1.Show(fg, scPoint)
    End Sub

    Private Sub miPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPrint.Click

        Dim RptHeader As String
        Dim RptFooter As String

        ' Timer ticks are held off while the print and preview dialogs are open, and
        ' admChangePending is set for the same span.
        MonitorForm.Timer1.Stop()
        MonitorForm.StatusBarPanel1.Text = "Printing Structure Logical Screen"
        RptHeader = "Structure Logical "
        RptFooter = "Structure Logical ADM Screen " + Format(DateTime.Now, "F")
        admChangePending = True

        ' FitToPageWidth scales all columns onto one page width. The grid substitutes the page
        ' number and page count into {0} and {1}.
        Me.fg.PrintGrid(RptHeader, C1.Win.C1FlexGrid.PrintGridFlags.FitToPageWidth Or C1.Win.C1FlexGrid.PrintGridFlags.ShowPrintDialog Or C1.Win.C1FlexGrid.PrintGridFlags.ShowPreviewDialog, RptFooter, vbTab & "Page {0} of {1}")
        admChangePending = False
        MonitorForm.StatusBarPanel1.Text = ""
        MonitorForm.Timer1.Start()
    End Sub

    Private Sub miExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miExcel.Click
        Dim OutName As String

        MonitorForm.Timer1.Stop()
        Try
            MonitorForm.StatusBarPanel1.Text = "Saving Structure Logical Screen to Excel File"
            Dim ExePath As String = System.Windows.Forms.Application.ExecutablePath
            Dim AdmPath As String
            Dim Loc As Integer

            ' Extract only the path from the Application Path

            Loc = ExePath.LastIndexOf("\")
            ' The export goes to an ADM folder beside the executable, which is created on first
            ' use.
            AdmPath = ExePath.Substring(0, Loc + 1) + "\ADM"

            ' Check to see if the Directory exists. If it does fine. If not create it

            If IO.Directory.Exists(AdmPath) Then
            Else
                IO.Directory.CreateDirectory(AdmPath)
            End If

            ' A timestamp down to the second names each file, so repeated exports keep earlier
            ' files unless they are made within the same second.
            OutName = AdmPath + "\StructLog " + Format(DateTime.Now, "yyyyMMddHHmmss") + ".xls"

            admChangePending = True
            fg.SaveGrid(OutName, C1.Win.C1FlexGrid.FileFormatEnum.Excel)
        Catch ex As Exception
            ' A save that fails is logged and shown; the refresh goes on after it.
            ExceptionLogger(ex)
            UnExpectedError()
        Finally
            ' Runs on success and on failure alike, so the timer resumes and the flag is cleared
            ' either way.
            admChangePending = False
            MonitorForm.StatusBarPanel1.Text = ""
            MonitorForm.Timer1.Start()
        End Try
    End Sub
End Class
