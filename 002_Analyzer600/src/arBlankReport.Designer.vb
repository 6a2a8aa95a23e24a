<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class arBlankReport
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
        Me.txtDBStatusLine = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtReportName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAddInfo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.txtDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSiteName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.txtDBStatusLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDBStatusLine, Me.txtReportName, Me.Line1})
        Me.PageHeader.Height = 0.8125!
        Me.PageHeader.Name = "PageHeader"
        '
        'txtDBStatusLine
        '
        Me.txtDBStatusLine.Height = 0.25!
        Me.txtDBStatusLine.Left = 0.0625!
        Me.txtDBStatusLine.Name = "txtDBStatusLine"
        Me.txtDBStatusLine.Style = "ddo-char-set: 1; font-weight: bold; font-size: 11pt; "
        Me.txtDBStatusLine.Top = 0.0625!
        Me.txtDBStatusLine.Width = 7.3125!
        '
        'txtReportName
        '
        Me.txtReportName.Height = 0.3!
        Me.txtReportName.Left = 0.0625!
        Me.txtReportName.Name = "txtReportName"
        Me.txtReportName.Style = "ddo-char-set: 1; font-weight: bold; font-size: 14pt; "
        Me.txtReportName.Top = 0.375!
        Me.txtReportName.Width = 7.3125!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.75!
        Me.Line1.Width = 7.3125!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 7.375!
        Me.Line1.Y1 = 0.75!
        Me.Line1.Y2 = 0.75!
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.txtAddInfo})
        Me.Detail.Height = 0.75!
        Me.Detail.Name = "Detail"
        '
        'Label1
        '
        Me.Label1.Height = 0.25!
        Me.Label1.Left = 0.0625!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "ddo-char-set: 1; font-size: 11pt; "
        Me.Label1.Text = "No data was found for this report."
        Me.Label1.Top = 0.125!
        Me.Label1.Width = 7.3125!
        '
        'txtAddInfo
        '
        Me.txtAddInfo.Height = 0.25!
        Me.txtAddInfo.Left = 0.0625!
        Me.txtAddInfo.Name = "txtAddInfo"
        Me.txtAddInfo.Style = "ddo-char-set: 1; font-size: 11pt; "
        Me.txtAddInfo.Top = 0.4375!
        Me.txtAddInfo.Width = 7.3125!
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
        'arBlankReport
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
        CType(Me.txtDBStatusLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
    Friend WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Friend WithEvents txtDBStatusLine As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtReportName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtAddInfo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents txtDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtSiteName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtPage As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
