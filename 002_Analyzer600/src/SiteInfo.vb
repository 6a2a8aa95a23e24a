''' <summary>
''' The site options, kept in row 0 of the "SiteInfo" table of MyDataSet, which InitializeAnalyzer
''' reads from the SiteInfo XML (SiteInfoTitle) and the menu writes back on exit. All members are
''' Shared, so every reader sees the same values.
''' </summary>
Friend Class SiteInfo

    Private Shared ReadOnly Property SiteRow As DataRow
        Get
            Return MyDataSet.Tables("SiteInfo").Rows(0)
        End Get
    End Property

    ''' <summary>
    ''' Builds the table with its default row for a first start.
    ''' </summary>
    Friend Shared Sub CreateDefaults()
        Dim t As DataTable = MyDataSet.Tables.Add("SiteInfo")
        t.Columns.Add("SiteName", GetType(String))
        t.Columns.Add("PaperSize", GetType(String))
        t.Columns.Add("EmptyReport", GetType(Boolean))
        t.Columns.Add("Poprptdays", GetType(Integer))
        t.Columns.Add("LeftMargin", GetType(Single))
        t.Columns.Add("RightMargin", GetType(Single))
        t.Columns.Add("DBConString", GetType(String))
        t.Rows.Add("", "US", False, 30, 0.5, 0.5, DefaultConString)
    End Sub

    ''' <summary>
    ''' Printed in every report's page footer.
    ''' </summary>
    Friend Shared Property SiteName As String
        Get
            Return SiteRow("SiteName").ToString
        End Get
        Set(value As String)
            SiteRow("SiteName") = value
        End Set
    End Property

    ''' <summary>
    ''' "US" gives 8.5 by 11 inch pages; any other value (A4) gives 8.3 by 11.7.
    ''' </summary>
    Friend Shared Property PaperSize As String
        Get
            Return SiteRow("PaperSize").ToString
        End Get
        Set(value As String)
            SiteRow("PaperSize") = value
        End Set
    End Property

    ''' <summary>
    ''' When True a print job produces a placeholder page for a report without data.
    ''' </summary>
    Friend Shared Property EmptyReport As Boolean
        Get
            Return CBool(SiteRow("EmptyReport"))
        End Get
        Set(value As Boolean)
            SiteRow("EmptyReport") = value
        End Set
    End Property

    ''' <summary>
    ''' Number of days over which population growth is projected.
    ''' </summary>
    Friend Shared Property Poprptdays As Integer
        Get
            Return CInt(SiteRow("Poprptdays"))
        End Get
        Set(value As Integer)
            SiteRow("Poprptdays") = value
        End Set
    End Property

    Friend Shared Property LeftMargin As Single
        Get
            Return CSng(SiteRow("LeftMargin"))
        End Get
        Set(value As Single)
            SiteRow("LeftMargin") = value
        End Set
    End Property

    Friend Shared Property RightMargin As Single
        Get
            Return CSng(SiteRow("RightMargin"))
        End Get
        Set(value As Single)
            SiteRow("RightMargin") = value
        End Set
    End Property

    Friend Shared Property DBConString As String
        Get
            Return SiteRow("DBConString").ToString
        End Get
        Set(value As String)
            SiteRow("DBConString") = value
        End Set
    End Property

End Class
