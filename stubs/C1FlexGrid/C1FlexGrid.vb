' Stands in for the ComponentOne FlexGrid control (C1.Win.C1FlexGrid.C1FlexGrid): an owner-drawn grid.
Imports System.ComponentModel

Namespace C1.Win.C1FlexGrid

    ''' <summary>
    ''' A grid whose cells hold raw values. Row 0 is the fixed heading row the forms write; clicking a
    ''' heading sorts the rows below it. Only the members the Monitor's forms use.
    ''' </summary>
    Partial Public Class C1FlexGrid
        Inherits Control
        Implements ISupportInitialize

        Public Event AfterSort(ByVal sender As Object, ByVal e As SortColEventArgs)

        Private mCols As New GridColumns
        Private mRows As GridRows
        Private mTree As New GridTree
        Private mColumnInfo As String = ""
        Private mRow As Integer = -1
        Private mCol As Integer = 0
        Private mLastSortCol As Integer = -1
        Private mLastSortOrder As SortFlags = SortFlags.None
        Private mInit As Boolean
        Private WithEvents VScroll As New VScrollBar
        Private WithEvents HScroll As New HScrollBar

        Public Sub New()
            mRows = New GridRows(Me)
            mRows.List.Add(New Object() {})
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.Selectable, True)
            BackColor = SystemColors.Window
            VScroll.Dock = DockStyle.Right
            HScroll.Dock = DockStyle.Bottom
            Controls.Add(VScroll)
            Controls.Add(HScroll)
        End Sub

        Public Property AllowEditing() As Boolean
        Public Property AllowMergingFixed() As AllowMergingEnum
        Public Property StyleInfo() As String
        Public Property SelectionMode() As SelectionModeEnum

        Public Property BorderStyle() As Util.BaseControls.BorderStyleEnum
            Get
                Return mBorder
            End Get
            Set(ByVal value As Util.BaseControls.BorderStyleEnum)
                mBorder = value
                Invalidate()
            End Set
        End Property
        Private mBorder As Util.BaseControls.BorderStyleEnum

        ''' <summary>
        ''' "count,...,width,Columns:": the first number is the column count and the sixth the
        ''' default column width.
        ''' </summary>
        Public Property ColumnInfo() As String
            Get
                Return mColumnInfo
            End Get
            Set(ByVal value As String)
                mColumnInfo = value
                Dim parts() As String = value.Split(","c)
                Dim n As Integer = Integer.Parse(parts(0))
                Dim w As Integer = 75
                If parts.Length > 5 AndAlso IsNumeric(parts(5)) AndAlso CInt(parts(5)) > 0 Then w = CInt(parts(5))
                mCols.List.Clear()
                For i As Integer = 1 To n
                    mCols.List.Add(New GridColumn(Me, w))
                Next
                For i As Integer = 0 To mRows.List.Count - 1
                    ReDim Preserve mRows.List(i)(n - 1)
                Next
                Changed()
            End Set
        End Property

        Public ReadOnly Property Cols() As GridColumns
            Get
                Return mCols
            End Get
        End Property

        Public ReadOnly Property Rows() As GridRows
            Get
                Return mRows
            End Get
        End Property

        Public ReadOnly Property Tree() As GridTree
            Get
                Return mTree
            End Get
        End Property

        ''' <summary>
        ''' The raw value stored in a cell, as it was put there.
        ''' </summary>
        Default Public Property Item(ByVal row As Integer, ByVal col As Integer) As Object
            Get
                Return mRows.List(row)(col)
            End Get
            Set(ByVal value As Object)
                mRows.List(row)(col) = value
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
                EnsureVisible()
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property RowSel() As Integer
            Get
                Return mRow
            End Get
        End Property

        ''' <summary>
        ''' Empties every cell; the rows, columns and their settings stay.
        ''' </summary>
        Public Sub Clear()
            For Each r As Object() In mRows.List
                Array.Clear(r, 0, r.Length)
            Next
            Invalidate()
        End Sub

        Public Sub Sort(ByVal order As SortFlags, ByVal col As Integer)
            Sort(order, col, col)
        End Sub

        ''' <summary>
        ''' Sorts the rows below the heading by columns col1 through col2, keeping the order of equal
        ''' rows, then raises AfterSort.
        ''' </summary>
        Public Sub Sort(ByVal order As SortFlags, ByVal col1 As Integer, ByVal col2 As Integer)
            If order <> SortFlags.None AndAlso mRows.List.Count > 2 Then
                Dim data As List(Of Object()) = mRows.List.GetRange(1, mRows.List.Count - 1)
                Dim index As New Dictionary(Of Object(), Integer)
                For i As Integer = 0 To data.Count - 1
                    index(data(i)) = i
                Next
                data.Sort(Function(a As Object(), b As Object()) As Integer
                              For c As Integer = col1 To col2
                                  Dim d As Integer = CompareValues(a(c), b(c))
                                  If d <> 0 Then Return If(order = SortFlags.Descending, -d, d)
                              Next
                              Return index(a).CompareTo(index(b))
                          End Function)
                mRows.List.RemoveRange(1, data.Count)
                mRows.List.AddRange(data)
            End If
            mLastSortCol = col1
            mLastSortOrder = order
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
            mInit = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInit = False
            Changed()
        End Sub

        ''' <summary>
        ''' Called by the rows and columns when their layout changes.
        ''' </summary>
        Friend Sub Changed()
            If mRow >= mRows.List.Count Then mRow = mRows.List.Count - 1
            If mInit Then Return
            LayoutScrollBars()
            Invalidate()
        End Sub

        Friend Function VisibleWidth() As Integer
            Dim w As Integer = 0
            For Each c As GridColumn In mCols.List
                w += c.Width
            Next
            Return w
        End Function

        ''' <summary>
        ''' The text a cell shows: its value in the column's Format when it is a number.
        ''' </summary>
        Friend Function CellText(ByVal row As Integer, ByVal col As Integer) As String
            Dim v As Object = mRows.List(row)(col)
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            Dim fmt As String = mCols.List(col).Format
            If row > 0 AndAlso fmt <> "" AndAlso Not TypeOf v Is Boolean AndAlso IsNumeric(v) Then
                If TypeOf v Is String Then v = CDbl(v)
                Return CType(v, IFormattable).ToString(fmt, Nothing)
            End If
            Return v.ToString
        End Function

        ''' <summary>
        ''' Nothing for a cell that shows no check box, else whether it is ticked.
        ''' </summary>
        Friend Function CellCheck(ByVal row As Integer, ByVal col As Integer) As Object
            If row = 0 OrElse Not GetType(Boolean).Equals(mCols.List(col).DataType) Then Return Nothing
            Dim v As Object = mRows.List(row)(col)
            Dim b As Boolean
            If TypeOf v Is Boolean Then Return v
            If v IsNot Nothing AndAlso Boolean.TryParse(v.ToString, b) Then Return b
            Return Nothing
        End Function

        Friend Shared Function RightAligned(ByVal v As Object) As Boolean
            Return v IsNot Nothing AndAlso Not TypeOf v Is String AndAlso Not TypeOf v Is Boolean AndAlso IsNumeric(v)
        End Function

        Private Sub LayoutScrollBars()
            Dim h As Integer = mRows.DefaultSize
            Dim dataRows As Integer = Math.Max(0, mRows.List.Count - 1)
            Dim fit As Integer = Math.Max(1, (ClientSize.Height - h - If(HScroll.Visible, HScroll.Height, 0)) \ h)
            VScroll.Visible = dataRows > fit
            VScroll.Maximum = Math.Max(0, dataRows - 1)
            VScroll.LargeChange = fit
            If VScroll.Value > Math.Max(0, dataRows - fit) Then VScroll.Value = Math.Max(0, dataRows - fit)
            Dim room As Integer = ClientSize.Width - If(VScroll.Visible, VScroll.Width, 0)
            HScroll.Visible = VisibleWidth() > room
            HScroll.Maximum = Math.Max(0, VisibleWidth())
            HScroll.LargeChange = Math.Max(1, room)
            If Not HScroll.Visible Then HScroll.Value = 0
        End Sub

        Private Sub EnsureVisible()
            If mRow < 1 OrElse Not VScroll.Visible Then Return
            If mRow - 1 < VScroll.Value Then
                VScroll.Value = mRow - 1
            ElseIf mRow - 1 >= VScroll.Value + VScroll.LargeChange Then
                VScroll.Value = Math.Min(VScroll.Maximum, mRow - VScroll.LargeChange)
            End If
        End Sub

        Private Sub Scrolled(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles VScroll.Scroll, HScroll.Scroll
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            LayoutScrollBars()
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If Not VScroll.Visible Then Return
            Dim v As Integer = VScroll.Value - Math.Sign(e.Delta) * 3
            VScroll.Value = Math.Max(0, Math.Min(v, VScroll.Maximum - VScroll.LargeChange + 1))
            Invalidate()
        End Sub

        ''' <summary>
        ''' The row and column under a point of the control, -1 where there is none.
        ''' </summary>
        Private Sub HitTest(ByVal p As Point, ByRef row As Integer, ByRef col As Integer)
            Dim h As Integer = mRows.DefaultSize
            row = If(p.Y < h, 0, (p.Y - h) \ h + 1 + VScroll.Value)
            If row >= mRows.List.Count Then row = -1
            col = -1
            Dim x As Integer = -HScroll.Value
            For c As Integer = 0 To mCols.List.Count - 1
                If p.X >= x AndAlso p.X < x + mCols.List(c).Width Then col = c
                x += mCols.List(c).Width
            Next
        End Sub

        ''' <summary>
        ''' A click on a heading sorts by that column (ascending first, then the other way); a click
        ''' on a data row selects it.
        ''' </summary>
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Focus()
            Dim r, c As Integer
            HitTest(e.Location, r, c)
            If e.Button = MouseButtons.Left AndAlso r = 0 AndAlso c >= 0 Then
                Sort(If(mLastSortCol = c AndAlso mLastSortOrder = SortFlags.Ascending, SortFlags.Descending, SortFlags.Ascending), c)
            ElseIf r > 0 Then
                If c >= 0 Then mCol = c
                Row = r
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Return keyData = Keys.Up OrElse keyData = Keys.Down OrElse MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Down AndAlso mRow < mRows.List.Count - 1 Then Row = Math.Max(1, mRow + 1)
            If e.KeyCode = Keys.Up AndAlso mRow > 1 Then Row = mRow - 1
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim h As Integer = mRows.DefaultSize
            Dim first As Integer = VScroll.Value + 1
            g.Clear(BackColor)
            For r As Integer = 0 To mRows.List.Count - 1
                If r > 0 AndAlso r < first Then Continue For
                Dim y As Integer = If(r = 0, 0, (r - first + 1) * h)
                If y > ClientSize.Height Then Exit For
                Dim x As Integer = -HScroll.Value
                For c As Integer = 0 To mCols.List.Count - 1
                    Dim w As Integer = mCols.List(c).Width
                    If w > 0 Then DrawCell(g, r, c, New Rectangle(x, y, w, h))
                    x += w
                Next
            Next
            If mBorder = Util.BaseControls.BorderStyleEnum.Light3D Then ControlPaint.DrawBorder3D(g, ClientRectangle, Border3DStyle.SunkenOuter)
            MyBase.OnPaint(e)
        End Sub

        Private Sub DrawCell(ByVal g As Graphics, ByVal r As Integer, ByVal c As Integer, ByVal rc As Rectangle)
            Dim selected As Boolean = r > 0 AndAlso r = mRow AndAlso (SelectionMode = SelectionModeEnum.Row OrElse c = mCol)
            Dim back As Color = If(r = 0, SystemColors.Control, If(selected, SystemColors.Highlight, BackColor))
            Dim fore As Color = If(selected, SystemColors.HighlightText, ForeColor)
            Using b As New SolidBrush(back)
                g.FillRectangle(b, rc)
            End Using
            If r = 0 Then
                ControlPaint.DrawBorder3D(g, rc, Border3DStyle.RaisedInner)
            Else
                Using p As New Pen(SystemColors.ControlLight)
                    g.DrawRectangle(p, rc.X, rc.Y, rc.Width - 1, rc.Height - 1)
                End Using
            End If
            Dim check As Object = CellCheck(r, c)
            If check IsNot Nothing Then
                Dim s As Integer = Math.Min(13, rc.Height - 2)
                ControlPaint.DrawCheckBox(g, rc.X + (rc.Width - s) \ 2, rc.Y + (rc.Height - s) \ 2, s, s, If(CBool(check), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
                Return
            End If
            Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.SingleLine
            If r > 0 AndAlso RightAligned(mRows.List(r)(c)) Then flags = flags Or TextFormatFlags.Right
            rc.Inflate(-2, 0)
            TextRenderer.DrawText(g, CellText(r, c), Font, rc, fore, flags)
        End Sub

    End Class

End Namespace
