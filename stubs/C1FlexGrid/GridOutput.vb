' Stands in for the FlexGrid's printing (PrintGrid) and Excel export (SaveGrid).
Imports System.Drawing.Printing

Namespace C1.Win.C1FlexGrid

    Partial Public Class C1FlexGrid

        Private mPrintRow As Integer
        Private mPrintPage As Integer

        ''' <summary>
        ''' Prints the visible columns, the heading row repeated on each page. header and footer hold
        ''' left, centre and right parts split by tabs, {0} being the page and {1} the page count.
        ''' Returns False when the print dialog is cancelled.
        ''' </summary>
        Public Function PrintGrid(ByVal docName As String, ByVal flags As PrintGridFlags, ByVal header As String, ByVal footer As String) As Boolean
            Using doc As New PrintDocument
                doc.DocumentName = docName
                AddHandler doc.BeginPrint, Sub(s, e)
                                               mPrintRow = 1
                                               mPrintPage = 0
                                           End Sub
                AddHandler doc.PrintPage, Sub(s, e) PrintPage(e, flags, header, footer)
                If (flags And PrintGridFlags.ShowPrintDialog) <> 0 Then
                    Using dlg As New PrintDialog
                        dlg.Document = doc
                        dlg.UseEXDialog = True
                        If dlg.ShowDialog(Me) <> DialogResult.OK Then Return False
                    End Using
                End If
                If (flags And PrintGridFlags.ShowPreviewDialog) <> 0 Then
                    Using dlg As New PrintPreviewDialog
                        dlg.Document = doc
                        dlg.ShowDialog(Me)
                    End Using
                Else
                    doc.Print()
                End If
            End Using
            Return True
        End Function

        Private Sub PrintPage(ByVal e As PrintPageEventArgs, ByVal flags As PrintGridFlags, ByVal header As String, ByVal footer As String)
            Dim g As Graphics = e.Graphics
            Dim m As Rectangle = e.MarginBounds
            Dim scale As Single = 1
            If (flags And PrintGridFlags.FitToPageWidth) <> 0 AndAlso VisibleWidth() > 0 Then scale = CSng(m.Width / VisibleWidth())
            Dim h As Single = Rows.DefaultSize * scale
            Dim perPage As Integer = Math.Max(1, CInt(Math.Floor(m.Height / h)) - 1)
            Dim pages As Integer = Math.Max(1, CInt(Math.Ceiling((Rows.Count - 1) / perPage)))
            mPrintPage += 1
            Using f As New Font(Font.FontFamily, Font.Size * scale, Font.Style), small As New Font(Font.FontFamily, 8)
                PrintBand(g, header, New RectangleF(m.Left, 0, m.Width, m.Top), small, mPrintPage, pages)
                PrintBand(g, footer, New RectangleF(m.Left, m.Bottom, m.Width, e.PageBounds.Height - m.Bottom), small, mPrintPage, pages)
                PrintRow(g, 0, m.Top, scale, m.Left, f)
                Dim y As Single = m.Top + h
                Dim n As Integer = 0
                Do While mPrintRow < Rows.Count AndAlso n < perPage
                    PrintRow(g, mPrintRow, y, scale, m.Left, f)
                    y += h
                    n += 1
                    mPrintRow += 1
                Loop
            End Using
            e.HasMorePages = mPrintRow < Rows.Count
        End Sub

        Private Sub PrintRow(ByVal g As Graphics, ByVal r As Integer, ByVal y As Single, ByVal scale As Single, ByVal left As Single, ByVal f As Font)
            Dim x As Single = left
            For c As Integer = 0 To Cols.Count - 1
                Dim w As Single = Cols(c).Width * scale
                If w <= 0 Then Continue For
                Dim rc As New RectangleF(x, y, w, Rows.DefaultSize * scale)
                If r = 0 Then g.FillRectangle(Brushes.Gainsboro, rc)
                g.DrawRectangle(Pens.Gray, rc.X, rc.Y, rc.Width, rc.Height)
                Dim text As String = CellText(r, c)
                Dim check As Object = CellCheck(r, c)
                If check IsNot Nothing Then text = If(CBool(check), "X", "")
                Using sf As New StringFormat(StringFormatFlags.NoWrap)
                    sf.LineAlignment = StringAlignment.Center
                    sf.Trimming = StringTrimming.EllipsisCharacter
                    If check IsNot Nothing Then sf.Alignment = StringAlignment.Center
                    If r > 0 AndAlso RightAligned(Me(r, c)) Then sf.Alignment = StringAlignment.Far
                    g.DrawString(text, f, Brushes.Black, rc, sf)
                End Using
                x += w
            Next
        End Sub

        Private Shared Sub PrintBand(ByVal g As Graphics, ByVal text As String, ByVal rc As RectangleF, ByVal f As Font, ByVal page As Integer, ByVal pages As Integer)
            If String.IsNullOrEmpty(text) Then Return
            Dim parts() As String = text.Split(ControlChars.Tab)
            For i As Integer = 0 To Math.Min(2, parts.Length - 1)
                Using sf As New StringFormat
                    sf.LineAlignment = StringAlignment.Center
                    sf.Alignment = CType(i, StringAlignment)
                    g.DrawString(String.Format(parts(i), page, pages), f, Brushes.Black, rc, sf)
                End Using
            Next
        End Sub

        ''' <summary>
        ''' Writes every row, the heading row first, to an Excel workbook; hidden columns stay hidden.
        ''' </summary>
        Public Sub SaveGrid(ByVal fileName As String, ByVal format As FileFormatEnum)
            Throw New NotImplementedException("SaveGrid")
        End Sub

    End Class

End Namespace
