' Stands in for the sections and controls of GrapeCity ActiveReports section reports
' (GrapeCity.ActiveReports.SectionReportModel): the properties the report designers set and the
' Format events and Value the report code uses. Sizes and positions are in inches.
Imports System.ComponentModel

Namespace GrapeCity.ActiveReports.SectionReportModel

    ''' <summary>A band of the report; Format is raised after its bound controls take the row's values.</summary>
    Public MustInherit Class Section
        Public Property Name As String
        Public Property Height As Single
        Public Property KeepTogether As Boolean
        Public ReadOnly Property Controls As New ControlCollection

        Public Event Format As EventHandler

        Friend Sub RaiseFormat()
            RaiseEvent Format(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class Detail
        Inherits Section
        Public Property ColumnSpacing As Single
    End Class

    Public Class PageHeader
        Inherits Section
    End Class

    Public Class PageFooter
        Inherits Section
    End Class

    ''' <summary>Starts a group; the group breaks when the value of DataField (a column or "=A+B") changes.</summary>
    Public Class GroupHeader
        Inherits Section
        Public Property DataField As String
    End Class

    Public Class GroupFooter
        Inherits Section
    End Class

    Public Class ControlCollection
        Inherits List(Of ARControl)
    End Class

    Public MustInherit Class ARControl
        Public Property Name As String
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
    End Class

    Public Enum SummaryType
        None = 0
        PageCount = 1
    End Enum

    Public Enum SummaryRunning
        None = 0
        All = 1
    End Enum

    ''' <summary>
    ''' Shows Value formatted with OutputFormat; a bound box takes Value from its DataField on every
    ''' row, an unbound box with no Value shows Text. A PageCount box shows the page number.
    ''' </summary>
    Public Class TextBox
        Inherits ARControl
        Implements ISupportInitialize

        Public Property Text As String
        Public Property Style As String
        Public Property DataField As String
        Public Property OutputFormat As String
        Public Property SummaryType As SummaryType
        Public Property SummaryRunning As SummaryRunning
        Public Property Value As Object

        ''' <summary>The text printed for the box on the given page.</summary>
        Friend Function Display(ByVal pageNumber As Integer) As String
            Dim v As Object = Value
            If SummaryType = SummaryType.PageCount Then v = pageNumber
            If v Is Nothing Then Return If(DataField <> "", "", Text)
            If IsDBNull(v) Then Return ""
            If OutputFormat <> "" AndAlso TypeOf v Is IFormattable Then
                Try
                    Return CType(v, IFormattable).ToString(OutputFormat, Nothing)
                Catch ex As FormatException
                    ' A format this culture cannot apply prints the plain value.
                End Try
            End If
            Return v.ToString()
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class Label
        Inherits ARControl
        Implements ISupportInitialize

        Public Property Text As String
        Public Property Style As String
        Public Property HyperLink As String

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A line from (X1, Y1) to (X2, Y2), measured from the section's top left.</summary>
    Public Class Line
        Inherits ARControl
        Public Property LineWeight As Single
        Public Property X1 As Single
        Public Property X2 As Single
        Public Property Y1 As Single
        Public Property Y2 As Single
    End Class

End Namespace
