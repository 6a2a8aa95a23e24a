Namespace AccessLog_60._0
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class arQueryReport1
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSort = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtSortOrder = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblProgName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFirst = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLast = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblHost = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtHost = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblDBName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtDBName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupHeader3 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.GroupFooter3 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtProgName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFirst = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtLast = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.txtPrinted = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.lblSort, Me.txtSortOrder, Me.lblProgName, Me.lblCount, Me.lblFirst, Me.lblLast, Me.Line1})
        Me.PageHeader.Height = 0.95!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.3!
        Me.lblTitle.Left = 0!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 14pt; font-weight: bold; text-align: center"
        Me.lblTitle.Text = "Access Log Query Report - Summary"
        Me.lblTitle.Top = 0!
        Me.lblTitle.Width = 7.5!
        '
        'lblSort
        '
        Me.lblSort.Height = 0.2!
        Me.lblSort.Left = 0!
        Me.lblSort.Name = "lblSort"
        Me.lblSort.Style = "font-size: 9pt; font-weight: bold"
        Me.lblSort.Text = "Sort Order:"
        Me.lblSort.Top = 0.4!
        Me.lblSort.Width = 1!
        '
        'txtSortOrder
        '
        Me.txtSortOrder.Height = 0.2!
        Me.txtSortOrder.Left = 1!
        Me.txtSortOrder.Name = "txtSortOrder"
        Me.txtSortOrder.Style = "font-size: 9pt"
        Me.txtSortOrder.Top = 0.4!
        Me.txtSortOrder.Width = 6.5!
        '
        'lblProgName
        '
        Me.lblProgName.Height = 0.2!
        Me.lblProgName.Left = 0.3!
        Me.lblProgName.Name = "lblProgName"
        Me.lblProgName.Style = "font-size: 9pt; font-weight: bold"
        Me.lblProgName.Text = "Program Name"
        Me.lblProgName.Top = 0.65!
        Me.lblProgName.Width = 3.2!
        '
        'lblCount
        '
        Me.lblCount.Height = 0.2!
        Me.lblCount.Left = 3.5!
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Style = "font-size: 9pt; font-weight: bold; text-align: right"
        Me.lblCount.Text = "Entries"
        Me.lblCount.Top = 0.65!
        Me.lblCount.Width = 0.9!
        '
        'lblFirst
        '
        Me.lblFirst.Height = 0.2!
        Me.lblFirst.Left = 4.6!
        Me.lblFirst.Name = "lblFirst"
        Me.lblFirst.Style = "font-size: 9pt; font-weight: bold"
        Me.lblFirst.Text = "First Entry"
        Me.lblFirst.Top = 0.65!
        Me.lblFirst.Width = 1.45!
        '
        'lblLast
        '
        Me.lblLast.Height = 0.2!
        Me.lblLast.Left = 6.05!
        Me.lblLast.Name = "lblLast"
        Me.lblLast.Style = "font-size: 9pt; font-weight: bold"
        Me.lblLast.Text = "Last Entry"
        Me.lblLast.Top = 0.65!
        Me.lblLast.Width = 1.45!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.9!
        Me.Line1.Width = 7.5!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 7.5!
        Me.Line1.Y1 = 0.9!
        Me.Line1.Y2 = 0.9!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblHost, Me.txtHost})
        Me.GroupHeader1.DataField = "LogHost"
        Me.GroupHeader1.Height = 0.25!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'lblHost
        '
        Me.lblHost.Height = 0.2!
        Me.lblHost.Left = 0!
        Me.lblHost.Name = "lblHost"
        Me.lblHost.Style = "font-size: 9pt; font-weight: bold"
        Me.lblHost.Text = "Host:"
        Me.lblHost.Top = 0.03!
        Me.lblHost.Width = 0.8!
        '
        'txtHost
        '
        Me.txtHost.DataField = "LogHost"
        Me.txtHost.Height = 0.2!
        Me.txtHost.Left = 0.8!
        Me.txtHost.Name = "txtHost"
        Me.txtHost.Style = "font-size: 9pt; font-weight: bold"
        Me.txtHost.Top = 0.03!
        Me.txtHost.Width = 3!
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDBName, Me.txtDBName})
        Me.GroupHeader2.DataField = "DBName"
        Me.GroupHeader2.Height = 0.22!
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'lblDBName
        '
        Me.lblDBName.Height = 0.2!
        Me.lblDBName.Left = 0.15!
        Me.lblDBName.Name = "lblDBName"
        Me.lblDBName.Style = "font-size: 9pt; font-weight: bold"
        Me.lblDBName.Text = "Database:"
        Me.lblDBName.Top = 0.01!
        Me.lblDBName.Width = 0.8!
        '
        'txtDBName
        '
        Me.txtDBName.DataField = "DBName"
        Me.txtDBName.Height = 0.2!
        Me.txtDBName.Left = 0.95!
        Me.txtDBName.Name = "txtDBName"
        Me.txtDBName.Style = "font-size: 9pt; font-weight: bold"
        Me.txtDBName.Top = 0.01!
        Me.txtDBName.Width = 3!
        '
        'GroupHeader3
        '
        Me.GroupHeader3.DataField = "ProgName"
        Me.GroupHeader3.Height = 0!
        Me.GroupHeader3.Name = "GroupHeader3"
        '
        'Detail
        '
        Me.Detail.Height = 0!
        Me.Detail.Name = "Detail"
        '
        'GroupFooter3
        '
        Me.GroupFooter3.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtProgName, Me.txtCount, Me.txtFirst, Me.txtLast})
        Me.GroupFooter3.Height = 0.2!
        Me.GroupFooter3.Name = "GroupFooter3"
        '
        'txtProgName
        '
        Me.txtProgName.DataField = "ProgName"
        Me.txtProgName.Height = 0.2!
        Me.txtProgName.Left = 0.3!
        Me.txtProgName.Name = "txtProgName"
        Me.txtProgName.Style = "font-size: 9pt"
        Me.txtProgName.Top = 0!
        Me.txtProgName.Width = 3.2!
        '
        'txtCount
        '
        Me.txtCount.Height = 0.2!
        Me.txtCount.Left = 3.5!
        Me.txtCount.Name = "txtCount"
        Me.txtCount.Style = "font-size: 9pt; text-align: right"
        Me.txtCount.Top = 0!
        Me.txtCount.Width = 0.9!
        '
        'txtFirst
        '
        Me.txtFirst.Height = 0.2!
        Me.txtFirst.Left = 4.6!
        Me.txtFirst.Name = "txtFirst"
        Me.txtFirst.OutputFormat = "yyyy-MM-dd HH:mm:ss"
        Me.txtFirst.Style = "font-size: 8pt"
        Me.txtFirst.Top = 0!
        Me.txtFirst.Width = 1.45!
        '
        'txtLast
        '
        Me.txtLast.Height = 0.2!
        Me.txtLast.Left = 6.05!
        Me.txtLast.Name = "txtLast"
        Me.txtLast.OutputFormat = "yyyy-MM-dd HH:mm:ss"
        Me.txtLast.Style = "font-size: 8pt"
        Me.txtLast.Top = 0!
        Me.txtLast.Width = 1.45!
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Height = 0.1!
        Me.GroupFooter2.Name = "GroupFooter2"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.1!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtPrinted, Me.lblPage, Me.txtPage})
        Me.PageFooter.Height = 0.3!
        Me.PageFooter.Name = "PageFooter"
        '
        'txtPrinted
        '
        Me.txtPrinted.Height = 0.2!
        Me.txtPrinted.Left = 0!
        Me.txtPrinted.Name = "txtPrinted"
        Me.txtPrinted.OutputFormat = "yyyy-MM-dd HH:mm:ss"
        Me.txtPrinted.Style = "font-size: 8pt"
        Me.txtPrinted.Top = 0.05!
        Me.txtPrinted.Width = 2!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.Left = 6.5!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8pt; text-align: right"
        Me.lblPage.Text = "Page"
        Me.lblPage.Top = 0.05!
        Me.lblPage.Width = 0.5!
        '
        'txtPage
        '
        Me.txtPage.Height = 0.2!
        Me.txtPage.Left = 7!
        Me.txtPage.Name = "txtPage"
        Me.txtPage.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPage.Style = "font-size: 8pt; text-align: right"
        Me.txtPage.Top = 0.05!
        Me.txtPage.Width = 0.5!
        '
        'arQueryReport1
        '
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.GroupHeader3)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter3)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
    End Sub

    Friend WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Friend WithEvents lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblSort As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtSortOrder As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblProgName As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblCount As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblFirst As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblLast As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents lblHost As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtHost As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents lblDBName As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtDBName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents GroupHeader3 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents GroupFooter3 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Friend WithEvents txtProgName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtFirst As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLast As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents GroupFooter2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Friend WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Friend WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents txtPrinted As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtPage As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
End Namespace
