' Stands in for the ComponentOne FlexGrid control (C1.Win.C1FlexGrid.C1FlexGrid): an owner-drawn grid.
Imports System.ComponentModel

Namespace C1.Win.C1FlexGrid

    ''' <summary>
    ''' A grid whose cells hold raw values. Row 0 is the fixed heading row the forms write; a click on
    ''' a heading sorts the rows below it.
    ''' </summary>
    Partial Public Class C1FlexGrid
        Inherits Control
        Implements ISupportInitialize

        Public Event AfterSort(ByVal sender As Object, ByVal e As SortColEventArgs)

        ''' <summary>
        ''' AllowEditing, AllowMergingFixed and StyleInfo are only stored and change nothing here:
        ''' this stub has no cell editor, merges no cells and applies no styles, while the FlexGrid
        ''' edits cells, merges fixed cells and applies the serialized styles according to these
        ''' settings.
        ''' </summary>
        Public Property AllowEditing As Boolean
        Public Property AllowMergingFixed As AllowMergingEnum
        Public Property StyleInfo As String
        Public Property SelectionMode As SelectionModeEnum
        Public Property BorderStyle As Util.BaseControls.BorderStyleEnum
        Public ReadOnly Property Cols As New GridColumns
        Public ReadOnly Property Rows As GridRows
        Public ReadOnly Property Tree As New GridTree

        Private mColumnInfo As String = ""
        Private mRow As Integer = -1
        Private mCol As Integer
        Private mSortCol As Integer = -1
        Private mSortOrder As SortFlags
        Private WithEvents VScroll As New VScrollBar With {.Dock = DockStyle.Right}
        Private WithEvents HScroll As New HScrollBar With {.Dock = DockStyle.Bottom}

        Public Sub New()
            Rows = New GridRows(Me)
            ' The grid starts with only the heading row and with no columns until ColumnInfo is
            ' set. The FlexGrid starts with 50 rows and 10 columns, counting one fixed row and one
            ' fixed column; this stub has no fixed column at all.
            Rows.List.Add(New Object() {})
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.Selectable, True)
            BackColor = SystemColors.Window
            Controls.Add(VScroll)
            Controls.Add(HScroll)
        End Sub

        ''' <summary>
        ''' "count,...,width,Columns:": the first number is the column count, the sixth the width.
        ''' </summary>
        Public Property ColumnInfo() As String
            Get
                Return mColumnInfo
            End Get
            Set(ByVal value As String)
                mColumnInfo = value
                ' Only the column count and one width for every column are read here; everything
                ' after "Columns:" is ignored. The FlexGrid restores each column's own settings
                ' from that part of the string.
                Dim parts() As String = value.Split(","c)
                Dim n As Integer = Integer.Parse(parts(0))
                Dim w As Integer = If(parts.Length > 5 AndAlso Val(parts(5)) > 0, CInt(Val(parts(5))), 75)
                Cols.List.Clear()
                For i As Integer = 1 To n
                    Cols.List.Add(New GridColumn(Me, w))
                Next
                For i As Integer = 0 To Rows.List.Count - 1
                    ReDim Preserve Rows.List(i)(n - 1)
                Next
                Changed()
            End Set
        End Property

        ''' <summary>
        ''' The raw value stored in a cell, as it was put there.
        ''' </summary>
        Default Public Property Item(ByVal row As Integer, ByVal col As Integer) As Object
            Get
                Return Rows.List(row)(col)
            End Get
            Set(ByVal value As Object)
                Rows.List(row)(col) = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The cursor row; setting it moves the selection too (0 selects no data row).
        ''' </summary>
        Public Property Row() As Integer
            Get
                Return mRow
            End Get
            Set(ByVal value As Integer)
                mRow = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' RowSel always equals Row here, because this stub keeps no selection range. In the
        ''' FlexGrid it is the far end of a range that can differ from the cursor row.
        ''' </summary>
        Public ReadOnly Property RowSel() As Integer
            Get
                Return mRow
            End Get
        End Property

        ''' <summary>
        ''' Empties every cell; the rows, columns and their settings stay.
        ''' </summary>
        Public Sub Clear()
            For Each r As Object() In Rows.List
                Array.Clear(r, 0, r.Length)
            Next
            Invalidate()
        End Sub

        Public Sub Sort(ByVal order As SortFlags, ByVal col As Integer)
            Sort(order, col, col)
        End Sub

        ''' <summary>
        ''' Sorts the rows below the heading by columns col1 through col2, equal rows keeping their
        ''' order, then raises AfterSort.
        ''' </summary>
        Public Sub Sort(ByVal order As SortFlags, ByVal col1 As Integer, ByVal col2 As Integer)
            If order <> SortFlags.None AndAlso Rows.List.Count > 2 Then
                Dim data As List(Of Object()) = Rows.List.GetRange(1, Rows.List.Count - 1)
                Dim index As New Dictionary(Of Object(), Integer)
                For i As Integer = 0 To data.Count - 1
                    index(data(i)) = i
                Next
                data.Sort(Function(a, b)
                              For c As Integer = col1 To col2
                                  Dim d As Integer = CompareValues(a(c), b(c))
                                  If d <> 0 Then Return If(order = SortFlags.Descending, -d, d)
                              Next
                              Return index(a).CompareTo(index(b))
                          End Function)
                Rows.List.RemoveRange(1, data.Count)
                Rows.List.AddRange(data)
            End If
            mSortCol = col1
            mSortOrder = order
            Invalidate()
            RaiseEvent AfterSort(Me, New SortColEventArgs(col1, order))
        End Sub

        ''' <summary>
        ''' Numbers (also numbers held as text) compare by value, anything else as text; empty first.
        ''' </summary>
        Private Shared Function CompareValues(ByVal a As Object, ByVal b As Object) As Integer
            Dim ea As Boolean = a Is Nothing OrElse IsDBNull(a)
            Dim eb As Boolean = b Is Nothing OrElse IsDBNull(b)
            If ea OrElse eb Then Return eb.CompareTo(ea)
            If IsNumeric(a) AndAlso IsNumeric(b) AndAlso Not TypeOf a Is Boolean AndAlso Not TypeOf b Is Boolean Then
                Return CDbl(a).CompareTo(CDbl(b))
            End If
            Return String.Compare(a.ToString, b.ToString, StringComparison.CurrentCultureIgnoreCase)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Changed()
        End Sub

        ''' <summary>
        ''' Keeps the cursor inside the rows and the scroll bars fitting after a change.
        ''' </summary>
        Friend Sub Changed()
            mRow = Math.Min(mRow, Rows.List.Count - 1)
            Dim h As Integer = Rows.DefaultSize
            Dim dataRows As Integer = Math.Max(0, Rows.List.Count - 1)
            Dim fit As Integer = Math.Max(1, (ClientSize.Height - h - If(HScroll.Visible, HScroll.Height, 0)) \ h)
            VScroll.Visible = dataRows > fit
            VScroll.Maximum = Math.Max(0, dataRows - 1)
            VScroll.LargeChange = fit
            VScroll.Value = Math.Min(VScroll.Value, Math.Max(0, dataRows - fit))
            Dim room As Integer = ClientSize.Width - If(VScroll.Visible, VScroll.Width, 0)
            HScroll.Visible = VisibleWidth() > room
            HScroll.Maximum = VisibleWidth()
            HScroll.LargeChange = Math.Max(1, room)
            If Not HScroll.Visible Then HScroll.Value = 0
            Invalidate()
        End Sub

        Friend Function VisibleWidth() As Integer
            Return Cols.List.Sum(Function(c) c.Width)
        End Function

        ''' <summary>
        ''' The text a cell shows: a number in its column's Format.
        ''' </summary>
        Friend Function CellText(ByVal row As Integer, ByVal col As Integer) As String
            Dim v As Object = Rows.List(row)(col)
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            Dim fmt As String = Cols(col).Format
            ' Only numeric values take the column's Format here, and numeric text is converted to
            ' a number first; the FlexGrid also applies Format to dates.
            If row > 0 AndAlso fmt <> "" AndAlso Not TypeOf v Is Boolean AndAlso IsNumeric(v) Then
                If TypeOf v Is String Then v = CDbl(v)
                Return CType(v, IFormattable).ToString(fmt, Nothing)
            End If
            Return v.ToString
        End Function

        ''' <summary>
        ''' Nothing for a cell without a check box, else whether it is ticked ("True" counts too).
        ''' </summary>
        Friend Function CellCheck(ByVal row As Integer, ByVal col As Integer) As Object
            If row = 0 OrElse Not GetType(Boolean).Equals(Cols(col).DataType) Then Return Nothing
            Dim v As Object = Rows.List(row)(col)
            Dim b As Boolean
            If TypeOf v Is Boolean Then Return v
            If v IsNot Nothing AndAlso Boolean.TryParse(v.ToString, b) Then Return b
            Return Nothing
        End Function

        Friend Shared Function RightAligned(ByVal v As Object) As Boolean
            Return v IsNot Nothing AndAlso Not TypeOf v Is String AndAlso Not TypeOf v Is Boolean AndAlso IsNumeric(v)
        End Function

        Private Sub Scrolled(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles VScroll.Scroll, HScroll.Scroll
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            Changed()
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If Not VScroll.Visible Then Return
            VScroll.Value = Math.Max(0, Math.Min(VScroll.Value - Math.Sign(e.Delta) * 3, VScroll.Maximum - VScroll.LargeChange + 1))
            Invalidate()
        End Sub

        ''' <summary>
        ''' A click on a heading sorts by its column (ascending, then the other way on a second
        ''' click); a click on a data row selects it.
        ''' </summary>
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Focus()
            Dim h As Integer = Rows.DefaultSize
            Dim r As Integer = If(e.Y < h, 0, (e.Y - h) \ h + 1 + VScroll.Value)
            Dim c As Integer = -1
            Dim x As Integer = -HScroll.Value
            For i As Integer = 0 To Cols.Count - 1
                If e.X >= x AndAlso e.X < x + Cols(i).Width Then c = i
                x += Cols(i).Width
            Next
            If e.Button = MouseButtons.Left AndAlso r = 0 AndAlso c >= 0 Then
                Sort(If(mSortCol = c AndAlso mSortOrder = SortFlags.Ascending, SortFlags.Descending, SortFlags.Ascending), c)
            ElseIf r > 0 AndAlso r < Rows.List.Count Then
                If c >= 0 Then mCol = c
                Row = r
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim h As Integer = Rows.DefaultSize
            g.Clear(BackColor)
            For r As Integer = 0 To Rows.List.Count - 1
                If r > 0 AndAlso r <= VScroll.Value Then Continue For
                Dim y As Integer = If(r = 0, 0, (r - VScroll.Value) * h)
                If y > ClientSize.Height Then Exit For
                Dim x As Integer = -HScroll.Value
                For c As Integer = 0 To Cols.Count - 1
                    If Cols(c).Width > 0 Then DrawCell(g, r, c, New Rectangle(x, y, Cols(c).Width, h))
                    x += Cols(c).Width
                Next
            Next
            If BorderStyle = Util.BaseControls.BorderStyleEnum.Light3D Then ControlPaint.DrawBorder3D(g, ClientRectangle, Border3DStyle.SunkenOuter)
            MyBase.OnPaint(e)
        End Sub

        Private Sub DrawCell(ByVal g As Graphics, ByVal r As Integer, ByVal c As Integer, ByVal rc As Rectangle)
            Dim selected As Boolean = r > 0 AndAlso r = mRow AndAlso (SelectionMode = SelectionModeEnum.Row OrElse c = mCol)
            Using b As New SolidBrush(If(r = 0, SystemColors.Control, If(selected, SystemColors.Highlight, BackColor)))
                g.FillRectangle(b, rc)
            End Using
            If r = 0 Then
                ControlPaint.DrawBorder3D(g, rc, Border3DStyle.RaisedInner)
            Else
                g.DrawRectangle(SystemPens.ControlLight, rc.X, rc.Y, rc.Width - 1, rc.Height - 1)
            End If
            Dim check As Object = CellCheck(r, c)
            If check IsNot Nothing Then
                Dim s As Integer = Math.Min(13, rc.Height - 2)
                ControlPaint.DrawCheckBox(g, rc.X + (rc.Width - s) \ 2, rc.Y + (rc.Height - s) \ 2, s, s, If(CBool(check), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
                Return
            End If
            Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.SingleLine
            If r > 0 AndAlso RightAligned(Rows.List(r)(c)) Then flags = flags Or TextFormatFlags.Right
            rc.Inflate(-2, 0)
            TextRenderer.DrawText(g, CellText(r, c), Font, rc, If(selected, SystemColors.HighlightText, ForeColor), flags)
        End Sub

    End Class

End Namespace
