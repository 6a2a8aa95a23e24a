''' <summary>
''' The page a print job produces for a report without data, from BlankReportName, BlankRptLine
''' and BlankReportAddInfo.
''' Shell: the report its caller runs. Its layout is still to be written.
''' </summary>
Public Class arBlankReport
    Inherits GrapeCity.ActiveReports.SectionReport
End Class
