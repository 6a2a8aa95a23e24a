' Stands in for the enums, event arguments and row/column/tree objects of the ComponentOne FlexGrid.
Namespace C1.Win.C1FlexGrid

    Public Enum SortFlags
        None = 0
        Ascending = 1
        Descending = 2
    End Enum

    ''' <summary>
    ''' Row selects whole rows; the unnamed default (0) marks the cursor cell alone.
    ''' </summary>
    Public Enum SelectionModeEnum
        Row = 3
    End Enum

    Public Enum AllowMergingEnum
        None = 0
    End Enum

    <Flags()> Public Enum PrintGridFlags
        FitToPageWidth = 1
        ShowPrintDialog = 2
        ShowPreviewDialog = 4
    End Enum

    Public Enum FileFormatEnum
        Excel = 1
    End Enum

    ''' <summary>
    ''' Tells an AfterSort handler which column was sorted and in which order.
    ''' </summary>
    Public Class SortColEventArgs
        Inherits EventArgs

        Private mCol As Integer
        Private mOrder As SortFlags

        Public Sub New(ByVal col As Integer, ByVal order As SortFlags)
            mCol = col
            mOrder = order
        End Sub

        Public ReadOnly Property Col() As Integer
            Get
                Return mCol
            End Get
        End Property

        Public ReadOnly Property Order() As SortFlags
            Get
                Return mOrder
            End Get
        End Property
    End Class

    ''' <summary>
    ''' One column: Width 0 hides it, Format changes only how a number is shown, DataType Boolean
    ''' shows a check box.
    ''' </summary>
    Public Class GridColumn
        Friend Owner As C1FlexGrid
        Private mWidth As Integer
        Private mFormat As String = ""
        Private mDataType As Type

        Friend Sub New(ByVal owner As C1FlexGrid, ByVal width As Integer)
            Me.Owner = owner
            mWidth = width
        End Sub

        Public Property Width() As Integer
            Get
                Return mWidth
            End Get
            Set(ByVal value As Integer)
                mWidth = Math.Max(0, value)
                Owner.Changed()
            End Set
        End Property

        Public Property Format() As String
            Get
                Return mFormat
            End Get
            Set(ByVal value As String)
                mFormat = value
                Owner.Changed()
            End Set
        End Property

        Public Property DataType() As Type
            Get
                Return mDataType
            End Get
            Set(ByVal value As Type)
                mDataType = value
                Owner.Changed()
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The grid's columns; their number comes from ColumnInfo.
    ''' </summary>
    Public Class GridColumns
        Friend List As New List(Of GridColumn)

        Public ReadOnly Property Count() As Integer
            Get
                Return List.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As GridColumn
            Get
                Return List(index)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The grid's rows, row 0 being the heading row; each row is an array of raw cell values.
    ''' </summary>
    Public Class GridRows
        Friend Owner As C1FlexGrid
        Friend List As New List(Of Object())
        Private mDefaultSize As Integer = 17

        Friend Sub New(ByVal owner As C1FlexGrid)
            Me.Owner = owner
        End Sub

        ''' <summary>
        ''' Setting it adds empty rows at the end or drops the last ones.
        ''' </summary>
        Public Property Count() As Integer
            Get
                Return List.Count
            End Get
            Set(ByVal value As Integer)
                Do While List.Count < value
                    List.Add(New Object(Owner.Cols.Count - 1) {})
                Loop
                If List.Count > value Then List.RemoveRange(Math.Max(0, value), List.Count - Math.Max(0, value))
                Owner.Changed()
            End Set
        End Property

        ''' <summary>
        ''' Row height in pixels.
        ''' </summary>
        Public Property DefaultSize() As Integer
            Get
                Return mDefaultSize
            End Get
            Set(ByVal value As Integer)
                mDefaultSize = Math.Max(1, value)
                Owner.Changed()
            End Set
        End Property

        Public Sub RemoveRange(ByVal index As Integer, ByVal count As Integer)
            List.RemoveRange(index, count)
            Owner.Changed()
        End Sub
    End Class

    ''' <summary>
    ''' Outline settings the designers set; the Monitor shows no outline, so they are only kept.
    ''' </summary>
    Public Class GridTree
        Private mIndent As Integer
        Private mLineColor As Color

        Public Property Indent() As Integer
            Get
                Return mIndent
            End Get
            Set(ByVal value As Integer)
                mIndent = value
            End Set
        End Property

        Public Property LineColor() As Color
            Get
                Return mLineColor
            End Get
            Set(ByVal value As Color)
                mLineColor = value
            End Set
        End Property
    End Class

End Namespace

Namespace C1.Win.C1FlexGrid.Util.BaseControls

    Public Enum BorderStyleEnum
        Light3D = 3
    End Enum

End Namespace
