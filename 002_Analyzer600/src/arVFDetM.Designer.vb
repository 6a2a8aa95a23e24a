<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class arVFDetM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(arVFDetM))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Field17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field20 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtNbrDays = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label36 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.txtDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSiteName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Field21 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ghDBHost = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Field34 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.StructNameHdr = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Field1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label40 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label41 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Field8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label42 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label43 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label44 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label45 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.Field17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNbrDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Field17, Me.Field18, Me.Field19, Me.Field20})
        Me.Detail.Height = 0.1979167!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'Field17
        '
        Me.Field17.DataField = "Pvft_RecType"
        Me.Field17.Height = 0.1875!
        Me.Field17.Left = 0.6875!
        Me.Field17.Name = "Field17"
        Me.Field17.Style = "font-family: Times New Roman; font-size: 9pt; ddo-char-set: 1"
        Me.Field17.Text = "RecType"
        Me.Field17.Top = 0.0625!
        Me.Field17.Width = 0.25!
        '
        'Field18
        '
        Me.Field18.DataField = "Pvft_Recordsize"
        Me.Field18.Height = 0.1875!
        Me.Field18.Left = 1.0625!
        Me.Field18.Name = "Field18"
        Me.Field18.OutputFormat = resources.GetString("Field18.OutputFormat")
        Me.Field18.Style = "font-family: Times New Roman; font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.Field18.Text = "Recordsize"
        Me.Field18.Top = 0.0625!
        Me.Field18.Width = 0.5625!
        '
        'Field19
        '
        Me.Field19.DataField = "Pvft_AvailableSlots"
        Me.Field19.Height = 0.1875!
        Me.Field19.Left = 1.75!
        Me.Field19.Name = "Field19"
        Me.Field19.OutputFormat = resources.GetString("Field19.OutputFormat")
        Me.Field19.Style = "font-family: Times New Roman; font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.Field19.Text = "Recordsize"
        Me.Field19.Top = 0.0625!
        Me.Field19.Width = 0.875!
        '
        'Field20
        '
        Me.Field20.DataField = "Pvft_CurrentPop"
        Me.Field20.Height = 0.1875!
        Me.Field20.Left = 2.625!
        Me.Field20.Name = "Field20"
        Me.Field20.OutputFormat = resources.GetString("Field20.OutputFormat")
        Me.Field20.Style = "font-family: Times New Roman; font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.Field20.Text = "CurrentPop"
        Me.Field20.Top = 0.0625!
        Me.Field20.Width = 0.875!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label2, Me.Label26, Me.txtNbrDays, Me.Label27, Me.Label28, Me.Label29, Me.Label30, Me.Label31, Me.Label32, Me.Label33, Me.Label35, Me.Label36, Me.Label37, Me.Label38, Me.Line1, Me.Line4, Me.Line9})
        Me.PageHeader.Height = 0.84375!
        Me.PageHeader.Name = "PageHeader"
        '
        'Label1
        '
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = ""
        Me.Label1.Left = 0.1875!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 12pt; font-weight: bold; ddo-char-set: 1"
        Me.Label1.Text = "Variable Format Dataset Population Detail"
        Me.Label1.Top = 0.0625!
        Me.Label1.Width = 3.4375!
        '
        'Label2
        '
        Me.Label2.Height = 0.1875!
        Me.Label2.HyperLink = ""
        Me.Label2.Left = 3.625!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-weight: bold; ddo-char-set: 1"
        Me.Label2.Text = "(Sorted by Structure Name)"
        Me.Label2.Top = 0.063!
        Me.Label2.Width = 2.0625!
        '
        'Label26
        '
        Me.Label26.Height = 0.1875!
        Me.Label26.HyperLink = ""
        Me.Label26.Left = 5.25!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.Label26.Text = "Number of days used to Project:"
        Me.Label26.Top = 0.25!
        Me.Label26.Width = 1.625!
        '
        'txtNbrDays
        '
        Me.txtNbrDays.Height = 0.125!
        Me.txtNbrDays.Left = 6.875!
        Me.txtNbrDays.Name = "txtNbrDays"
        Me.txtNbrDays.Style = "font-size: 8pt; ddo-char-set: 1"
        Me.txtNbrDays.Text = "Field6"
        Me.txtNbrDays.Top = 0.25!
        Me.txtNbrDays.Width = 0.5!
        '
        'Label27
        '
        Me.Label27.Height = 0.1875!
        Me.Label27.HyperLink = ""
        Me.Label27.Left = 0.0625!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "font-family: Times New Roman; font-size: 9pt; ddo-char-set: 1"
        Me.Label27.Text = "Str#"
        Me.Label27.Top = 0.625!
        Me.Label27.Width = 0.25!
        '
        'Label28
        '
        Me.Label28.Height = 0.1875!
        Me.Label28.HyperLink = ""
        Me.Label28.Left = 0.3125!
        Me.Label28.Name = "Label28"
        Me.Label28.Style = "font-family: Times New Roman; font-size: 9pt; ddo-char-set: 1"
        Me.Label28.Text = "Structure"
        Me.Label28.Top = 0.625!
        Me.Label28.Width = 0.5!
        '
        'Label29
        '
        Me.Label29.Height = 0.1875!
        Me.Label29.HyperLink = ""
        Me.Label29.Left = 1.6875!
        Me.Label29.Name = "Label29"
        Me.Label29.Style = "font-family: Times New Roman; font-size: 9pt; ddo-char-set: 1"
        Me.Label29.Text = "Sec"
        Me.Label29.Top = 0.625!
        Me.Label29.Width = 0.3125!
        '
        'Label30
        '
        Me.Label30.Height = 0.1875!
        Me.Label30.HyperLink = ""
        Me.Label30.Left = 2.25!
        Me.Label30.Name = "Label30"
        Me.Label30.Style = "font-family: Times New Roman; font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.Label30.Text = "Population"
        Me.Label30.Top = 0.4375!
        Me.Label30.Width = 0.75!
        '
        'Label31
        '
        Me.Label31.Height = 0.1875!
        Me.Label31.HyperLink = ""
        Me.Label31.Left = 2.0!
        Me.Label31.Name = "Label31"
        Me.Label31.Style = "font-family: Times New Roman; font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.Label31.Text = "DASDL"
        Me.Label31.Top = 0.625!
        Me.Label31.Width = 0.5625!
        '
        'Label32
        '
        Me.Label32.Height = 0.1875!
        Me.Label32.HyperLink = ""
        Me.Label32.Left = 2.6875!
        Me.Label32.Name = "Label32"
        Me.Label32.Style = "font-family: Times New Roman; font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.Label32.Text = "Current"
        Me.Label32.Top = 0.625!
        Me.Label32.Width = 0.5625!
        '
        'Label33
        '
        Me.Label33.Height = 0.1875!
        Me.Label33.HyperLink = ""
        Me.Label33.Left = 3.5625!
        Me.Label33.Name = "Label33"
        Me.Label33.Style = "font-family: Times New Roman; font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.Label33.Text = "Areas"
        Me.Label33.Top = 0.625!
        Me.Label33.Width = 0.375!
        '
        'Label35
        '
        Me.Label35.Height = 0.3125!
        Me.Label35.HyperLink = ""
        Me.Label35.Left = 3.9375!
        Me.Label35.Name = "Label35"
        Me.Label35.Style = "font-family: Times New Roman; font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.Label35.Text = "Avg Growth Per Day"
        Me.Label35.Top = 0.5!
        Me.Label35.Width = 0.75!
        '
        'Label36
        '
        Me.Label36.Height = 0.1875!
        Me.Label36.HyperLink = ""
        Me.Label36.Left = 4.875!
        Me.Label36.Name = "Label36"
        Me.Label36.Style = "font-family: Times New Roman; font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.Label36.Text = "Recordsize"
        Me.Label36.Top = 0.625!
        Me.Label36.Width = 0.5625!
        '
        'Label37
        '
        Me.Label37.Height = 0.3125!
        Me.Label37.HyperLink = ""
        Me.Label37.Left = 5.875!
        Me.Label37.Name = "Label37"
        Me.Label37.Style = "font-family: Times New Roman; font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.Label37.Text = "Records Remaining"
        Me.Label37.Top = 0.5!
        Me.Label37.Width = 0.5625!
        '
        'Label38
        '
        Me.Label38.Height = 0.3125!
        Me.Label38.HyperLink = ""
        Me.Label38.Left = 6.8125!
        Me.Label38.Name = "Label38"
        Me.Label38.Style = "font-family: Times New Roman; font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.Label38.Text = "Nbr of Days Left"
        Me.Label38.Top = 0.5!
        Me.Label38.Width = 0.5!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.4375!
        Me.Line1.Width = 7.375!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 7.4375!
        Me.Line1.Y1 = 0.4375!
        Me.Line1.Y2 = 0.4375!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 2.0!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.625!
        Me.Line4.Width = 1.25!
        Me.Line4.X1 = 2.0!
        Me.Line4.X2 = 3.25!
        Me.Line4.Y1 = 0.625!
        Me.Line4.Y2 = 0.625!
        '
        'Line9
        '
        Me.Line9.Height = 0.0!
        Me.Line9.Left = 0.0625!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 0.8125!
        Me.Line9.Width = 7.375!
        Me.Line9.X1 = 0.0625!
        Me.Line9.X2 = 7.4375!
        Me.Line9.Y1 = 0.8125!
        Me.Line9.Y2 = 0.8125!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDate, Me.txtSiteName, Me.Label25, Me.Field21, Me.Line3})
        Me.PageFooter.Height = 0.25!
        Me.PageFooter.Name = "PageFooter"
        '
        'txtDate
        '
        Me.txtDate.Height = 0.125!
        Me.txtDate.Left = 0.25!
        Me.txtDate.Name = "txtDate"
        Me.txtDate.OutputFormat = resources.GetString("txtDate.OutputFormat")
        Me.txtDate.Style = "font-size: 8pt; ddo-char-set: 1"
        Me.txtDate.Text = "Field5"
        Me.txtDate.Top = 0.0625!
        Me.txtDate.Width = 1.25!
        '
        'txtSiteName
        '
        Me.txtSiteName.Height = 0.125!
        Me.txtSiteName.Left = 1.5625!
        Me.txtSiteName.Name = "txtSiteName"
        Me.txtSiteName.OutputFormat = resources.GetString("txtSiteName.OutputFormat")
        Me.txtSiteName.Style = "font-size: 8pt; text-align: center; ddo-char-set: 1"
        Me.txtSiteName.Text = "Field5"
        Me.txtSiteName.Top = 0.0625!
        Me.txtSiteName.Width = 4.75!
        '
        'Label25
        '
        Me.Label25.Height = 0.125!
        Me.Label25.HyperLink = ""
        Me.Label25.Left = 6.375!
        Me.Label25.Name = "Label25"
        Me.Label25.Style = "font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.Label25.Text = "Page:"
        Me.Label25.Top = 0.0625!
        Me.Label25.Width = 0.5625!
        '
        'Field21
        '
        Me.Field21.Height = 0.125!
        Me.Field21.Left = 6.9375!
        Me.Field21.Name = "Field21"
        Me.Field21.Style = "font-size: 8pt; ddo-char-set: 1"
        Me.Field21.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.Field21.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Field21.Text = Nothing
        Me.Field21.Top = 0.0625!
        Me.Field21.Width = 0.25!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.0!
        Me.Line3.Width = 7.3125!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 7.375!
        Me.Line3.Y1 = 0.0!
        Me.Line3.Y2 = 0.0!
        '
        'ghDBHost
        '
        Me.ghDBHost.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Field34, Me.Line7, Me.Line8})
        Me.ghDBHost.DataField = "=Pm_DBName+Pm_Hostname"
        Me.ghDBHost.Height = 0.2604167!
        Me.ghDBHost.KeepTogether = True
        Me.ghDBHost.Name = "ghDBHost"
        '
        'Field34
        '
        Me.Field34.DataField = "Pm_DBName"
        Me.Field34.Height = 0.1875!
        Me.Field34.Left = 0.25!
        Me.Field34.Name = "Field34"
        Me.Field34.Style = "font-family: Times New Roman; font-size: 12pt; font-weight: bold; ddo-char-set: 1"
        Me.Field34.Text = "Pm_DB_Name"
        Me.Field34.Top = 0.0625!
        Me.Field34.Width = 6.9375!
        '
        'Line7
        '
        Me.Line7.Height = 0.0!
        Me.Line7.Left = 0.0625!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0.25!
        Me.Line7.Width = 7.375!
        Me.Line7.X1 = 0.0625!
        Me.Line7.X2 = 7.4375!
        Me.Line7.Y1 = 0.25!
        Me.Line7.Y2 = 0.25!
        '
        'Line8
        '
        Me.Line8.Height = 0.0!
        Me.Line8.Left = 0.0625!
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 0.0625!
        Me.Line8.Width = 7.375!
        Me.Line8.X1 = 0.0625!
        Me.Line8.X2 = 7.4375!
        Me.Line8.Y1 = 0.0625!
        Me.Line8.Y2 = 0.0625!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.0!
        Me.GroupFooter1.KeepTogether = True
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'StructNameHdr
        '
        Me.StructNameHdr.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Field1, Me.Field2, Me.Field3, Me.Field4, Me.Field5, Me.Field6, Me.Field7, Me.Label39, Me.Label40, Me.Label41, Me.Field8, Me.Field9, Me.Field10, Me.Field11, Me.Field12, Me.Field13, Me.Field14, Me.Field15, Me.Field16, Me.Label42, Me.Label43, Me.Label44, Me.Label45})
        Me.StructNameHdr.DataField = "Ps_StrName"
        Me.StructNameHdr.Height = 0.625!
        Me.StructNameHdr.KeepTogether = True
        Me.StructNameHdr.Name = "StructNameHdr"
        '
        'Field1
        '
        Me.Field1.DataField = "Pvf_StrNbr"
        Me.Field1.Height = 0.1875!
        Me.Field1.Left = 0.0!
        Me.Field1.Name = "Field1"
        Me.Field1.Style = "font-family: Times New Roman; ddo-char-set: 1"
        Me.Field1.Text = "StructureNumber"
        Me.Field1.Top = 0.0625!
        Me.Field1.Width = 0.375!
        '
        'Field2
        '
        Me.Field2.DataField = "Ps_StrName"
        Me.Field2.Height = 0.1875!
        Me.Field2.Left = 0.375!
        Me.Field2.Name = "Field2"
        Me.Field2.Style = "font-family: Times New Roman; ddo-char-set: 1"
        Me.Field2.Text = "Ps_Structure_Name"
        Me.Field2.Top = 0.0625!
        Me.Field2.Width = 1.3125!
        '
        'Field3
        '
        Me.Field3.DataField = "Pvf_Section"
        Me.Field3.Height = 0.1875!
        Me.Field3.Left = 1.6875!
        Me.Field3.Name = "Field3"
        Me.Field3.Style = "font-family: Times New Roman; ddo-char-set: 1"
        Me.Field3.Text = "Section"
        Me.Field3.Top = 0.0625!
        Me.Field3.Width = 0.25!
        '
        'Field4
        '
        Me.Field4.DataField = "Pop_DASDL_Population"
        Me.Field4.Height = 0.1875!
        Me.Field4.Left = 2.0!
        Me.Field4.Name = "Field4"
        Me.Field4.OutputFormat = resources.GetString("Field4.OutputFormat")
        Me.Field4.Style = "font-family: Times New Roman; text-align: right; ddo-char-set: 1"
        Me.Field4.Text = "Pop_DASDL_Population"
        Me.Field4.Top = 0.0625!
        Me.Field4.Width = 0.5625!
        '
        'Field5
        '
        Me.Field5.DataField = "Pop_Current_Population"
        Me.Field5.Height = 0.1875!
        Me.Field5.Left = 2.6875!
        Me.Field5.Name = "Field5"
        Me.Field5.OutputFormat = resources.GetString("Field5.OutputFormat")
        Me.Field5.Style = "font-family: Times New Roman; text-align: right; ddo-char-set: 1"
        Me.Field5.Text = "Pop_Current_Population"
        Me.Field5.Top = 0.0625!
        Me.Field5.Width = 0.5625!
        '
        'Field6
        '
        Me.Field6.DataField = "Areas"
        Me.Field6.Height = 0.1875!
        Me.Field6.Left = 3.5625!
        Me.Field6.Name = "Field6"
        Me.Field6.OutputFormat = resources.GetString("Field6.OutputFormat")
        Me.Field6.Style = "font-family: Times New Roman; ddo-char-set: 1"
        Me.Field6.Text = "Areas"
        Me.Field6.Top = 0.0625!
        Me.Field6.Width = 0.375!
        '
        'Field7
        '
        Me.Field7.DataField = "Pg_Growth"
        Me.Field7.Height = 0.1875!
        Me.Field7.Left = 3.9375!
        Me.Field7.Name = "Field7"
        Me.Field7.OutputFormat = resources.GetString("Field7.OutputFormat")
        Me.Field7.Style = "font-family: Times New Roman; text-align: right; ddo-char-set: 1"
        Me.Field7.Text = "Pg_Growth"
        Me.Field7.Top = 0.0625!
        Me.Field7.Width = 0.75!
        '
        'Label39
        '
        Me.Label39.Height = 0.1875!
        Me.Label39.HyperLink = ""
        Me.Label39.Left = 4.6875!
        Me.Label39.Name = "Label39"
        Me.Label39.Style = "font-family: Times New Roman; font-size: 8pt; font-style: italic; ddo-char-set: 1"
        Me.Label39.Text = "Avg:"
        Me.Label39.Top = 0.0625!
        Me.Label39.Width = 0.3125!
        '
        'Label40
        '
        Me.Label40.Height = 0.1875!
        Me.Label40.HyperLink = ""
        Me.Label40.Left = 4.6875!
        Me.Label40.Name = "Label40"
        Me.Label40.Style = "font-family: Times New Roman; font-size: 8pt; font-style: italic; ddo-char-set: 1"
        Me.Label40.Text = "Min:"
        Me.Label40.Top = 0.25!
        Me.Label40.Width = 0.3125!
        '
        'Label41
        '
        Me.Label41.Height = 0.1875!
        Me.Label41.HyperLink = ""
        Me.Label41.Left = 4.6875!
        Me.Label41.Name = "Label41"
        Me.Label41.Style = "font-family: Times New Roman; font-size: 8pt; font-style: italic; ddo-char-set: 1"
        Me.Label41.Text = "Max:"
        Me.Label41.Top = 0.4375!
        Me.Label41.Width = 0.3125!
        '
        'Field8
        '
        Me.Field8.DataField = "Pvf_ActAvgRecsize"
        Me.Field8.Height = 0.1875!
        Me.Field8.Left = 5.0!
        Me.Field8.Name = "Field8"
        Me.Field8.OutputFormat = resources.GetString("Field8.OutputFormat")
        Me.Field8.Style = "font-family: Times New Roman; font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.Field8.Text = "ActAvgRecsize"
        Me.Field8.Top = 0.0625!
        Me.Field8.Width = 0.6875!
        '
        'Field9
        '
        Me.Field9.DataField = "Pvf_ActMinRecsize"
        Me.Field9.Height = 0.1875!
        Me.Field9.Left = 5.0!
        Me.Field9.Name = "Field9"
        Me.Field9.OutputFormat = resources.GetString("Field9.OutputFormat")
        Me.Field9.Style = "font-family: Times New Roman; font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.Field9.Text = "ActMinRecsize"
        Me.Field9.Top = 0.25!
        Me.Field9.Width = 0.6875!
        '
        'Field10
        '
        Me.Field10.DataField = "Pvf_ActMaxRecsize"
        Me.Field10.Height = 0.1875!
        Me.Field10.Left = 5.0!
        Me.Field10.Name = "Field10"
        Me.Field10.OutputFormat = resources.GetString("Field10.OutputFormat")
        Me.Field10.Style = "font-family: Times New Roman; font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.Field10.Text = "ActMaxRecsize"
        Me.Field10.Top = 0.4375!
        Me.Field10.Width = 0.6875!
        '
        'Field11
        '
        Me.Field11.Height = 0.1875!
        Me.Field11.Left = 5.875!
        Me.Field11.Name = "Field11"
        Me.Field11.OutputFormat = resources.GetString("Field11.OutputFormat")
        Me.Field11.Style = "font-family: Times New Roman; font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.Field11.Text = Nothing
        Me.Field11.Top = 0.0625!
        Me.Field11.Width = 0.6875!
        '
        'Field12
        '
        Me.Field12.Height = 0.1875!
        Me.Field12.Left = 5.875!
        Me.Field12.Name = "Field12"
        Me.Field12.OutputFormat = resources.GetString("Field12.OutputFormat")
        Me.Field12.Style = "font-family: Times New Roman; font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.Field12.Text = Nothing
        Me.Field12.Top = 0.25!
        Me.Field12.Width = 0.6875!
        '
        'Field13
        '
        Me.Field13.Height = 0.1875!
        Me.Field13.Left = 5.875!
        Me.Field13.Name = "Field13"
        Me.Field13.OutputFormat = resources.GetString("Field13.OutputFormat")
        Me.Field13.Style = "font-family: Times New Roman; font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.Field13.Text = Nothing
        Me.Field13.Top = 0.4375!
        Me.Field13.Width = 0.6875!
        '
        'Field14
        '
        Me.Field14.Height = 0.1875!
        Me.Field14.Left = 6.6875!
        Me.Field14.Name = "Field14"
        Me.Field14.OutputFormat = resources.GetString("Field14.OutputFormat")
        Me.Field14.Style = "font-family: Times New Roman; font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.Field14.Text = Nothing
        Me.Field14.Top = 0.0625!
        Me.Field14.Width = 0.6875!
        '
        'Field15
        '
        Me.Field15.Height = 0.1875!
        Me.Field15.Left = 6.6875!
        Me.Field15.Name = "Field15"
        Me.Field15.OutputFormat = resources.GetString("Field15.OutputFormat")
        Me.Field15.Style = "font-family: Times New Roman; font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.Field15.Text = Nothing
        Me.Field15.Top = 0.25!
        Me.Field15.Width = 0.6875!
        '
        'Field16
        '
        Me.Field16.Height = 0.1875!
        Me.Field16.Left = 6.6875!
        Me.Field16.Name = "Field16"
        Me.Field16.OutputFormat = resources.GetString("Field16.OutputFormat")
        Me.Field16.Style = "font-family: Times New Roman; font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.Field16.Text = Nothing
        Me.Field16.Top = 0.4375!
        Me.Field16.Width = 0.6875!
        '
        'Label42
        '
        Me.Label42.Height = 0.1875!
        Me.Label42.HyperLink = ""
        Me.Label42.Left = 0.6875!
        Me.Label42.Name = "Label42"
        Me.Label42.Style = "font-family: Times New Roman; font-style: italic; ddo-char-set: 1"
        Me.Label42.Text = "Type"
        Me.Label42.Top = 0.4375!
        Me.Label42.Width = 0.3125!
        '
        'Label43
        '
        Me.Label43.Height = 0.1875!
        Me.Label43.HyperLink = ""
        Me.Label43.Left = 1.0625!
        Me.Label43.Name = "Label43"
        Me.Label43.Style = "font-family: Times New Roman; font-style: italic; ddo-char-set: 1"
        Me.Label43.Text = "Rec Size"
        Me.Label43.Top = 0.4375!
        Me.Label43.Width = 0.5625!
        '
        'Label44
        '
        Me.Label44.Height = 0.1875!
        Me.Label44.HyperLink = ""
        Me.Label44.Left = 2.0!
        Me.Label44.Name = "Label44"
        Me.Label44.Style = "font-family: Times New Roman; font-style: italic; text-align: right; ddo-char-set: 1"
        Me.Label44.Text = "Available"
        Me.Label44.Top = 0.4375!
        Me.Label44.Width = 0.625!
        '
        'Label45
        '
        Me.Label45.Height = 0.1875!
        Me.Label45.HyperLink = ""
        Me.Label45.Left = 2.875!
        Me.Label45.Name = "Label45"
        Me.Label45.Style = "font-family: Times New Roman; font-style: italic; text-align: right; ddo-char-set: 1"
        Me.Label45.Text = "Current"
        Me.Label45.Top = 0.4375!
        Me.Label45.Width = 0.625!
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Height = 0.05208333!
        Me.GroupFooter2.KeepTogether = True
        Me.GroupFooter2.Name = "GroupFooter2"
        '
        'arVFDetM
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.6027778!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.45!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.ghDBHost)
        Me.Sections.Add(Me.StructNameHdr)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("", "Heading4", "Normal"))
        CType(Me.Field17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNbrDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    Friend WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents Field17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtNbrDays As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label29 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label30 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label31 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label32 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label33 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label35 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label36 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label37 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label38 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents txtDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtSiteName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Field21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents ghDBHost As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents Field34 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Friend WithEvents StructNameHdr As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents Field1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label39 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label40 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label41 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Field8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label42 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label43 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label44 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label45 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents GroupFooter2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
End Class
