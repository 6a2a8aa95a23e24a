' Stands in for the enums, event arguments and row, column and tree objects of the ComponentOne FlexGrid.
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

    Public Class SortColEventArgs
        Inherits EventArgs
        Public ReadOnly Property Col As Integer
        Public ReadOnly Property Order As SortFlags

        Public Sub New(ByVal col As Integer, ByVal order As SortFlags)
            Me.Col = col
            Me.Order = order
        End Sub
    End Class

    ''' <summary>
    ''' One column: Width 0 hides it, Format shapes only how a number is shown, DataType Boolean
    ''' shows a check box (both are read as the grid paints, after the forms fill the cells).
    ''' </summary>
    Public Class GridColumn
        Private Owner As C1FlexGrid
        Private mWidth As Integer
        Public Property Format As String = ""
        Public Property DataType As Type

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
    End Class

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
    ''' The rows, row 0 being the heading row; each row is an array of raw cell values.
    ''' </summary>
    Public Class GridRows
        Private Owner As C1FlexGrid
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
                value = Math.Max(0, value)
                Do While List.Count < value
                    List.Add(New Object(Owner.Cols.Count - 1) {})
                Loop
                List.RemoveRange(value, List.Count - value)
                Owner.Changed()
            End Set
        End Property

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
        Public Property Indent As Integer
        Public Property LineColor As Color
    End Class

End Namespace

Namespace C1.Win.C1FlexGrid.Util.BaseControls

    Public Enum BorderStyleEnum
        Light3D = 3
    End Enum

End Namespace
