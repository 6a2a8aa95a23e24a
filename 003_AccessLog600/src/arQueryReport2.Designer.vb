Namespace AccessLog_60._0
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class arQueryReport2
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSort = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtSortOrder = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCol1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCol2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCol3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCol4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCol5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCol6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCol7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCol8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCol9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCol10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtCol1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.txtPrinted = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.lblSort, Me.txtSortOrder, Me.lblCol1, Me.lblCol2, Me.lblCol3, Me.lblCol4, Me.lblCol5, Me.lblCol6, Me.lblCol7, Me.lblCol8, Me.lblCol9, Me.lblCol10, Me.Line1})
        Me.PageHeader.Height = 0.95!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.3!
        Me.lblTitle.Left = 0!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 14pt; font-weight: bold; text-align: center"
        Me.lblTitle.Text = "Access Log Query Report - Detailed"
        Me.lblTitle.Top = 0!
        Me.lblTitle.Width = 10!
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
        Me.txtSortOrder.Width = 9!
        '
        'lblCol1
        '
        Me.lblCol1.Height = 0.2!
        Me.lblCol1.Left = 0!
        Me.lblCol1.Name = "lblCol1"
        Me.lblCol1.Style = "font-size: 8pt; font-weight: bold"
        Me.lblCol1.Text = "Date Time"
        Me.lblCol1.Top = 0.65!
        Me.lblCol1.Width = 1.35!
        '
        'lblCol2
        '
        Me.lblCol2.Height = 0.2!
        Me.lblCol2.Left = 1.4!
        Me.lblCol2.Name = "lblCol2"
        Me.lblCol2.Style = "font-size: 8pt; font-weight: bold"
        Me.lblCol2.Text = "Host"
        Me.lblCol2.Top = 0.65!
        Me.lblCol2.Width = 0.75!
        '
        'lblCol3
        '
        Me.lblCol3.Height = 0.2!
        Me.lblCol3.Left = 2.2!
        Me.lblCol3.Name = "lblCol3"
        Me.lblCol3.Style = "font-size: 8pt; font-weight: bold"
        Me.lblCol3.Text = "Database"
        Me.lblCol3.Top = 0.65!
        Me.lblCol3.Width = 0.95!
        '
        'lblCol4
        '
        Me.lblCol4.Height = 0.2!
        Me.lblCol4.Left = 3.2!
        Me.lblCol4.Name = "lblCol4"
        Me.lblCol4.Style = "font-size: 8pt; font-weight: bold"
        Me.lblCol4.Text = "Program Name"
        Me.lblCol4.Top = 0.65!
        Me.lblCol4.Width = 2.35!
        '
        'lblCol5
        '
        Me.lblCol5.Height = 0.2!
        Me.lblCol5.Left = 5.6!
        Me.lblCol5.Name = "lblCol5"
        Me.lblCol5.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.lblCol5.Text = "Mix"
        Me.lblCol5.Top = 0.65!
        Me.lblCol5.Width = 0.45!
        '
        'lblCol6
        '
        Me.lblCol6.Height = 0.2!
        Me.lblCol6.Left = 6.1!
        Me.lblCol6.Name = "lblCol6"
        Me.lblCol6.Style = "font-size: 8pt; font-weight: bold"
        Me.lblCol6.Text = "Structure"
        Me.lblCol6.Top = 0.65!
        Me.lblCol6.Width = 1.2!
        '
        'lblCol7
        '
        Me.lblCol7.Height = 0.2!
        Me.lblCol7.Left = 7.35!
        Me.lblCol7.Name = "lblCol7"
        Me.lblCol7.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.lblCol7.Text = "Verb"
        Me.lblCol7.Top = 0.65!
        Me.lblCol7.Width = 0.45!
        '
        'lblCol8
        '
        Me.lblCol8.Height = 0.2!
        Me.lblCol8.Left = 7.85!
        Me.lblCol8.Name = "lblCol8"
        Me.lblCol8.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.lblCol8.Text = "Result"
        Me.lblCol8.Top = 0.65!
        Me.lblCol8.Width = 0.55!
        '
        'lblCol9
        '
        Me.lblCol9.Height = 0.2!
        Me.lblCol9.Left = 8.45!
        Me.lblCol9.Name = "lblCol9"
        Me.lblCol9.Style = "font-size: 8pt; font-weight: bold"
        Me.lblCol9.Text = "Usercode"
        Me.lblCol9.Top = 0.65!
        Me.lblCol9.Width = 0.7!
        '
        'lblCol10
        '
        Me.lblCol10.Height = 0.2!
        Me.lblCol10.Left = 9.2!
        Me.lblCol10.Name = "lblCol10"
        Me.lblCol10.Style = "font-size: 8pt; font-weight: bold"
        Me.lblCol10.Text = "Access Code"
        Me.lblCol10.Top = 0.65!
        Me.lblCol10.Width = 0.7!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.9!
        Me.Line1.Width = 10!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 10!
        Me.Line1.Y1 = 0.9!
        Me.Line1.Y2 = 0.9!
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtCol1, Me.txtCol2, Me.txtCol3, Me.txtCol4, Me.txtCol5, Me.txtCol6, Me.txtCol7, Me.txtCol8, Me.txtCol9, Me.txtCol10})
        Me.Detail.Height = 0.18!
        Me.Detail.Name = "Detail"
        '
        'txtCol1
        '
        Me.txtCol1.DataField = "EntDateTime"
        Me.txtCol1.Height = 0.18!
        Me.txtCol1.Left = 0!
        Me.txtCol1.Name = "txtCol1"
        Me.txtCol1.OutputFormat = "yyyy-MM-dd HH:mm:ss"
        Me.txtCol1.Style = "font-size: 8pt"
        Me.txtCol1.Top = 0!
        Me.txtCol1.Width = 1.35!
        '
        'txtCol2
        '
        Me.txtCol2.DataField = "LogHost"
        Me.txtCol2.Height = 0.18!
        Me.txtCol2.Left = 1.4!
        Me.txtCol2.Name = "txtCol2"
        Me.txtCol2.Style = "font-size: 8pt"
        Me.txtCol2.Top = 0!
        Me.txtCol2.Width = 0.75!
        '
        'txtCol3
        '
        Me.txtCol3.DataField = "DBName"
        Me.txtCol3.Height = 0.18!
        Me.txtCol3.Left = 2.2!
        Me.txtCol3.Name = "txtCol3"
        Me.txtCol3.Style = "font-size: 8pt"
        Me.txtCol3.Top = 0!
        Me.txtCol3.Width = 0.95!
        '
        'txtCol4
        '
        Me.txtCol4.DataField = "ProgName"
        Me.txtCol4.Height = 0.18!
        Me.txtCol4.Left = 3.2!
        Me.txtCol4.Name = "txtCol4"
        Me.txtCol4.Style = "font-size: 8pt"
        Me.txtCol4.Top = 0!
        Me.txtCol4.Width = 2.35!
        '
        'txtCol5
        '
        Me.txtCol5.DataField = "EntMixNbr"
        Me.txtCol5.Height = 0.18!
        Me.txtCol5.Left = 5.6!
        Me.txtCol5.Name = "txtCol5"
        Me.txtCol5.Style = "font-size: 8pt; text-align: right"
        Me.txtCol5.Top = 0!
        Me.txtCol5.Width = 0.45!
        '
        'txtCol6
        '
        Me.txtCol6.DataField = "EntStrName"
        Me.txtCol6.Height = 0.18!
        Me.txtCol6.Left = 6.1!
        Me.txtCol6.Name = "txtCol6"
        Me.txtCol6.Style = "font-size: 8pt"
        Me.txtCol6.Top = 0!
        Me.txtCol6.Width = 1.2!
        '
        'txtCol7
        '
        Me.txtCol7.DataField = "EntDMSIIVerb"
        Me.txtCol7.Height = 0.18!
        Me.txtCol7.Left = 7.35!
        Me.txtCol7.Name = "txtCol7"
        Me.txtCol7.Style = "font-size: 8pt; text-align: right"
        Me.txtCol7.Top = 0!
        Me.txtCol7.Width = 0.45!
        '
        'txtCol8
        '
        Me.txtCol8.DataField = "EntResult"
        Me.txtCol8.Height = 0.18!
        Me.txtCol8.Left = 7.85!
        Me.txtCol8.Name = "txtCol8"
        Me.txtCol8.Style = "font-size: 8pt; text-align: right"
        Me.txtCol8.Top = 0!
        Me.txtCol8.Width = 0.55!
        '
        'txtCol9
        '
        Me.txtCol9.DataField = "EntUsercode"
        Me.txtCol9.Height = 0.18!
        Me.txtCol9.Left = 8.45!
        Me.txtCol9.Name = "txtCol9"
        Me.txtCol9.Style = "font-size: 8pt"
        Me.txtCol9.Top = 0!
        Me.txtCol9.Width = 0.7!
        '
        'txtCol10
        '
        Me.txtCol10.DataField = "EntAccesscode"
        Me.txtCol10.Height = 0.18!
        Me.txtCol10.Left = 9.2!
        Me.txtCol10.Name = "txtCol10"
        Me.txtCol10.Style = "font-size: 8pt"
        Me.txtCol10.Top = 0!
        Me.txtCol10.Width = 0.7!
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
        Me.lblPage.Left = 9!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8pt; text-align: right"
        Me.lblPage.Text = "Page"
        Me.lblPage.Top = 0.05!
        Me.lblPage.Width = 0.5!
        '
        'txtPage
        '
        Me.txtPage.Height = 0.2!
        Me.txtPage.Left = 9.5!
        Me.txtPage.Name = "txtPage"
        Me.txtPage.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPage.Style = "font-size: 8pt; text-align: right"
        Me.txtPage.Top = 0.05!
        Me.txtPage.Width = 0.5!
        '
        'arQueryReport2
        '
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 8.5!
        Me.PageSettings.PaperWidth = 11!
        Me.PrintWidth = 10!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
    End Sub

    Friend WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Friend WithEvents lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblSort As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtSortOrder As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblCol1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblCol2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblCol3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblCol4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblCol5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblCol6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblCol7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblCol8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblCol9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblCol10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents txtCol1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCol2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCol3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCol4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCol5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCol6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCol7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCol8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCol9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCol10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents txtPrinted As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtPage As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
End Namespace
