<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class arDMSLog
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtLogLine = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.txtDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSiteName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLogLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Line1})
        Me.PageHeader.Height = 0.5!
        Me.PageHeader.Name = "PageHeader"
        '
        'Label1
        '
        Me.Label1.Height = 0.3!
        Me.Label1.Left = 0.0625!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "ddo-char-set: 1; font-weight: bold; font-size: 14pt; "
        Me.Label1.Text = "Analyzer Log File"
        Me.Label1.Top = 0.0625!
        Me.Label1.Width = 7.3125!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.4375!
        Me.Line1.Width = 7.3125!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 7.375!
        Me.Line1.Y1 = 0.4375!
        Me.Line1.Y2 = 0.4375!
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtLogLine})
        Me.Detail.Height = 0.2!
        Me.Detail.Name = "Detail"
        '
        'txtLogLine
        '
        Me.txtLogLine.DataField = "LogLine"
        Me.txtLogLine.Height = 0.2!
        Me.txtLogLine.Left = 0.0625!
        Me.txtLogLine.Name = "txtLogLine"
        Me.txtLogLine.Style = "ddo-char-set: 1; font-size: 9pt; "
        Me.txtLogLine.Top = 0.0!
        Me.txtLogLine.Width = 7.3125!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDate, Me.txtSiteName, Me.Label2, Me.txtPage})
        Me.PageFooter.Height = 0.25!
        Me.PageFooter.Name = "PageFooter"
        '
        'txtDate
        '
        Me.txtDate.Height = 0.125!
        Me.txtDate.Left = 0.25!
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Style = "ddo-char-set: 1; font-size: 8pt; "
        Me.txtDate.Top = 0.0625!
        Me.txtDate.Width = 1.5!
        '
        'txtSiteName
        '
        Me.txtSiteName.Height = 0.125!
        Me.txtSiteName.Left = 1.8125!
        Me.txtSiteName.Name = "txtSiteName"
        Me.txtSiteName.Style = "ddo-char-set: 1; text-align: center; font-size: 8pt; "
        Me.txtSiteName.Top = 0.0625!
        Me.txtSiteName.Width = 4.5!
        '
        'Label2
        '
        Me.Label2.Height = 0.125!
        Me.Label2.Left = 6.375!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "ddo-char-set: 1; text-align: right; font-size: 8pt; "
        Me.Label2.Text = "Page:"
        Me.Label2.Top = 0.0625!
        Me.Label2.Width = 0.5625!
        '
        'txtPage
        '
        Me.txtPage.Height = 0.125!
        Me.txtPage.Left = 6.9375!
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Style = "ddo-char-set: 1; font-size: 8pt; "
        Me.txtPage.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtPage.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPage.Top = 0.0625!
        Me.txtPage.Width = 0.25!
        '
        'arDMSLog
        '
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.45!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLogLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
    Friend WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents txtLogLine As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents txtDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtSiteName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtPage As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
