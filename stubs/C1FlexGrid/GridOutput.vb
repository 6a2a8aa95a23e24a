' Stands in for the FlexGrid's printing (PrintGrid) and Excel export (SaveGrid).
Imports System.Drawing.Printing
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace C1.Win.C1FlexGrid

    Partial Public Class C1FlexGrid

        Private mPrintRow As Integer

        ''' <summary>
        ''' Prints the visible columns, the heading row on top of each page. header and footer hold
        ''' left, centre and right parts split by tabs, {0} being the page and {1} the page count.
        ''' Returns False when the print dialog is cancelled.
        ''' </summary>
        Public Function PrintGrid(ByVal docName As String, ByVal flags As PrintGridFlags, ByVal header As String, ByVal footer As String) As Boolean
            Using doc As New PrintDocument
                doc.DocumentName = docName
                AddHandler doc.BeginPrint, Sub(s, e) mPrintRow = 1
                AddHandler doc.PrintPage, Sub(s, e) PrintPage(doc, e, flags, header, footer)
                If (flags And PrintGridFlags.ShowPreviewDialog) <> 0 Then
                    Using dlg As New PrintPreviewDialog
                        dlg.Document = doc
                        dlg.StartPosition = FormStartPosition.Manual
                        dlg.Bounds = Screen.FromControl(Me).WorkingArea
                        dlg.ShowDialog(Me)
                    End Using
                End If
                ' The print dialog follows the preview, so printing works also where the preview's
                ' own print button does not (Mono), which also leaves its controller behind.
                doc.PrintController = New StandardPrintController
                If (flags And PrintGridFlags.ShowPrintDialog) <> 0 Then
                    Using dlg As New PrintDialog
                        dlg.Document = doc
                        dlg.UseEXDialog = True
                        If dlg.ShowDialog(Me) <> DialogResult.OK Then Return False
                    End Using
                    doc.Print()
                ElseIf (flags And PrintGridFlags.ShowPreviewDialog) = 0 Then
                    doc.Print()
                End If
            End Using
            Return True
        End Function

        ''' <summary>
        ''' Printer pages are drawn in points, which keeps text and lines together on Mono's printer
        ''' output; its preview wants the default unit (1/100 inch).
        ''' </summary>
        Private Sub PrintPage(ByVal doc As PrintDocument, ByVal e As PrintPageEventArgs, ByVal flags As PrintGridFlags, ByVal header As String, ByVal footer As String)
            Dim g As Graphics = e.Graphics
            Dim perInch As Single = 100
            If Not doc.PrintController.IsPreview Then
                g.PageUnit = GraphicsUnit.Point
                perInch = 72
            End If
            Dim k As Single = perInch / 100
            Dim m As New RectangleF(e.MarginBounds.X * k, e.MarginBounds.Y * k, e.MarginBounds.Width * k, e.MarginBounds.Height * k)
            ' A screen pixel is 1/96 inch unless the grid is fitted to the page width.
            Dim scale As Single = perInch / 96
            If (flags And PrintGridFlags.FitToPageWidth) <> 0 AndAlso VisibleWidth() > 0 Then scale = m.Width / VisibleWidth()
            Dim h As Single = Rows.DefaultSize * scale
            Dim perPage As Integer = Math.Max(1, CInt(Math.Floor(m.Height / h)) - 1)
            Dim pages As Integer = Math.Max(1, CInt(Math.Ceiling((Rows.Count - 1) / perPage)))
            Dim page As Integer = (mPrintRow - 1) \ perPage + 1
            Using f As New Font(Font.FontFamily, Font.Size * scale * 96 / perInch, Font.Style), small As New Font(Font.FontFamily, 8)
                PrintBand(g, header, New RectangleF(m.Left, 0, m.Width, m.Top), small, page, pages)
                PrintBand(g, footer, New RectangleF(m.Left, m.Bottom, m.Width, e.PageBounds.Height * k - m.Bottom), small, page, pages)
                PrintRow(g, 0, m.Top, scale, m.Left, f)
                For n As Integer = 1 To perPage
                    If mPrintRow >= Rows.Count Then Exit For
                    PrintRow(g, mPrintRow, m.Top + n * h, scale, m.Left, f)
                    mPrintRow += 1
                Next
            End Using
            e.HasMorePages = mPrintRow < Rows.Count
        End Sub

        Private Sub PrintRow(ByVal g As Graphics, ByVal r As Integer, ByVal y As Single, ByVal scale As Single, ByVal x As Single, ByVal f As Font)
            For c As Integer = 0 To Cols.Count - 1
                Dim rc As New RectangleF(x, y, Cols(c).Width * scale, Rows.DefaultSize * scale)
                If rc.Width <= 0 Then Continue For
                x += rc.Width
                If r = 0 Then g.FillRectangle(Brushes.Gainsboro, rc)
                g.DrawRectangle(Pens.Gray, rc.X, rc.Y, rc.Width, rc.Height)
                Dim check As Object = CellCheck(r, c)
                Using sf As New StringFormat(StringFormatFlags.NoWrap)
                    sf.LineAlignment = StringAlignment.Center
                    sf.Trimming = StringTrimming.EllipsisCharacter
                    If check IsNot Nothing Then sf.Alignment = StringAlignment.Center
                    If r > 0 AndAlso RightAligned(Me(r, c)) Then sf.Alignment = StringAlignment.Far
                    rc.Inflate(-2 * scale, 0)
                    g.DrawString(If(check Is Nothing, CellText(r, c), If(CBool(check), "X", "")), f, Brushes.Black, rc, sf)
                End Using
            Next
        End Sub

        Private Shared Sub PrintBand(ByVal g As Graphics, ByVal text As String, ByVal rc As RectangleF, ByVal f As Font, ByVal page As Integer, ByVal pages As Integer)
            If String.IsNullOrEmpty(text) Then Return
            Dim parts() As String = text.Split(ControlChars.Tab)
            For i As Integer = 0 To Math.Min(2, parts.Length - 1)
                Using sf As New StringFormat With {.LineAlignment = StringAlignment.Center, .Alignment = CType(i, StringAlignment)}
                    g.DrawString(String.Format(parts(i), page, pages), f, Brushes.Black, rc, sf)
                End Using
            Next
        End Sub

        ''' <summary>
        ''' Writes every row, the heading row first, to an Excel (.xls) workbook; numbers stay numbers
        ''' and hidden columns stay hidden.
        ''' </summary>
        Public Sub SaveGrid(ByVal fileName As String, ByVal format As FileFormatEnum)
            Dim book As New HSSFWorkbook
            Dim sheet As ISheet = book.CreateSheet("Sheet1")
            Dim styles As New Dictionary(Of Integer, ICellStyle)
            For c As Integer = 0 To Cols.Count - 1
                sheet.SetColumnWidth(c, Math.Min(255 * 256, Cols(c).Width * 256 \ 7))
                sheet.SetColumnHidden(c, Cols(c).Width = 0)
                ' Picture formats such as "###,##0" mean the same to Excel; "n" and the like do not.
                If Cols(c).Format.IndexOfAny("0#".ToCharArray) >= 0 Then
                    styles(c) = book.CreateCellStyle()
                    styles(c).DataFormat = book.CreateDataFormat().GetFormat(Cols(c).Format)
                End If
            Next
            For r As Integer = 0 To Rows.Count - 1
                Dim xr As IRow = sheet.CreateRow(r)
                For c As Integer = 0 To Cols.Count - 1
                    Dim v As Object = Me(r, c)
                    If v Is Nothing OrElse IsDBNull(v) Then Continue For
                    Dim cell As ICell = xr.CreateCell(c)
                    If CellCheck(r, c) IsNot Nothing OrElse TypeOf v Is Boolean Then
                        cell.SetCellValue(CBool(If(CellCheck(r, c), v)))
                    ElseIf RightAligned(v) Then
                        cell.SetCellValue(CDbl(v))
                        If r > 0 AndAlso styles.ContainsKey(c) Then cell.CellStyle = styles(c)
                    Else
                        cell.SetCellValue(v.ToString)
                    End If
                Next
            Next
            Using f As New IO.FileStream(fileName, IO.FileMode.Create)
                book.Write(f)
            End Using
        End Sub

    End Class

End Namespace
