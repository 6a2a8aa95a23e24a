''' <summary>
''' Shows a report's pages in rptViewer. While it is open the report's ReportType/ReportSubType
''' slot of ReportInUse stays set, so the same report is not opened twice.
''' </summary>
Public Class frmPrintPreview
    ''' <summary>
    ''' The key is taken when the preview opens, because ReportType and ReportSubType change as
    ''' other reports are chosen.
    ''' </summary>
    Dim MyReportType As Integer
    Dim MyReportSubType As Integer

    Private Sub frmPrintPreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
        MyReportType = ReportType
        MyReportSubType = ReportSubType
        ReportInUse(MyReportType, MyReportSubType) = True
    End Sub

    Private Sub frmPrintPreview_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ReportInUse(MyReportType, MyReportSubType) = False
    End Sub

End Class
