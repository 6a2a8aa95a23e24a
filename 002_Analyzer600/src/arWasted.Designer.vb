<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class arWasted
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(arWasted))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Field6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ctlStructType = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ctlRecSize = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ctlBlockFactor = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ctlBlockSize = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ctlWasted = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ctlBase = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ctlBasesize = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ctlIncrement = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ctlIncrementsize = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ctlMinEntries = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ctlMinSize = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtDBStatusLine = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtElapse = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label36 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.txtDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSiteName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Field5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.Field6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctlStructType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctlRecSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctlBlockFactor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctlBlockSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctlWasted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctlBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctlBasesize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctlIncrement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctlIncrementsize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctlMinEntries, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctlMinSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDBStatusLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtElapse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Field6, Me.Field7, Me.ctlStructType, Me.ctlRecSize, Me.ctlBlockFactor, Me.ctlBlockSize, Me.ctlWasted, Me.ctlBase, Me.ctlBasesize, Me.ctlIncrement, Me.ctlIncrementsize, Me.ctlMinEntries, Me.ctlMinSize})
        Me.Detail.Height = 0.25!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'Field6
        '
        Me.Field6.DataField = "Phy_StrNbr"
        Me.Field6.Height = 0.1875!
        Me.Field6.Left = 0!
        Me.Field6.Name = "Field6"
        Me.Field6.Style = "ddo-char-set: 1; font-size: 9pt; font-family: Times New Roman; "
        Me.Field6.Text = "StructNbr"
        Me.Field6.Top = 0.0625!
        Me.Field6.Width = 0.375!
        '
        'Field7
        '
        Me.Field7.DataField = "Phy_StrName"
        Me.Field7.Height = 0.1875!
        Me.Field7.Left = 0.375!
        Me.Field7.Name = "Field7"
        Me.Field7.Style = "ddo-char-set: 1; font-size: 9pt; font-family: Times New Roman; "
        Me.Field7.Text = "StructName"
        Me.Field7.Top = 0.0625!
        Me.Field7.Width = 1.3125!
        '
        'ctlStructType
        '
        Me.ctlStructType.DataField = "Phy_StrType"
        Me.ctlStructType.Height = 0.1875!
        Me.ctlStructType.Left = 1.6875!
        Me.ctlStructType.Name = "ctlStructType"
        Me.ctlStructType.Style = "ddo-char-set: 1; font-size: 9pt; font-family: Times New Roman; "
        Me.ctlStructType.Text = "StructType"
        Me.ctlStructType.Top = 0.0625!
        Me.ctlStructType.Width = 0.25!
        '
        'ctlRecSize
        '
        Me.ctlRecSize.DataField = "Phy_RecSize"
        Me.ctlRecSize.Height = 0.1875!
        Me.ctlRecSize.Left = 2.0!
        Me.ctlRecSize.Name = "ctlRecSize"
        Me.ctlRecSize.OutputFormat = resources.GetString("ctlRecSize.OutputFormat")
        Me.ctlRecSize.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; font-family: Times New Roman" &
    "; "
        Me.ctlRecSize.Text = "RecSize"
        Me.ctlRecSize.Top = 0.0625!
        Me.ctlRecSize.Width = 0.5!
        '
        'ctlBlockFactor
        '
        Me.ctlBlockFactor.DataField = "Phy_StructBlockFactor"
        Me.ctlBlockFactor.Height = 0.1875!
        Me.ctlBlockFactor.Left = 2.5!
        Me.ctlBlockFactor.Name = "ctlBlockFactor"
        Me.ctlBlockFactor.OutputFormat = resources.GetString("ctlBlockFactor.OutputFormat")
        Me.ctlBlockFactor.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; font-family: Times New Roman" &
    "; "
        Me.ctlBlockFactor.Text = "StructBlockFactor"
        Me.ctlBlockFactor.Top = 0.0625!
        Me.ctlBlockFactor.Width = 0.5!
        '
        'ctlBlockSize
        '
        Me.ctlBlockSize.DataField = "Phy_StructBlockSize"
        Me.ctlBlockSize.Height = 0.1875!
        Me.ctlBlockSize.Left = 3.0!
        Me.ctlBlockSize.Name = "ctlBlockSize"
        Me.ctlBlockSize.OutputFormat = resources.GetString("ctlBlockSize.OutputFormat")
        Me.ctlBlockSize.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; font-family: Times New Roman" &
    "; "
        Me.ctlBlockSize.Text = "StructBlockSize"
        Me.ctlBlockSize.Top = 0.0625!
        Me.ctlBlockSize.Width = 0.5!
        '
        'ctlWasted
        '
        Me.ctlWasted.DataField = "calWastedSpace"
        Me.ctlWasted.Height = 0.1875!
        Me.ctlWasted.Left = 3.5!
        Me.ctlWasted.Name = "ctlWasted"
        Me.ctlWasted.OutputFormat = resources.GetString("ctlWasted.OutputFormat")
        Me.ctlWasted.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; font-family: Times New Roman" &
    "; "
        Me.ctlWasted.Text = "calWastedSpace"
        Me.ctlWasted.Top = 0.0625!
        Me.ctlWasted.Width = 0.5!
        '
        'ctlBase
        '
        Me.ctlBase.Height = 0.1875!
        Me.ctlBase.Left = 4.0625!
        Me.ctlBase.Name = "ctlBase"
        Me.ctlBase.OutputFormat = resources.GetString("ctlBase.OutputFormat")
        Me.ctlBase.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; font-family: Times New Roman" &
    "; "
        Me.ctlBase.Text = "Field13"
        Me.ctlBase.Top = 0.0625!
        Me.ctlBase.Width = 0.5!
        '
        'ctlBasesize
        '
        Me.ctlBasesize.Height = 0.1875!
        Me.ctlBasesize.Left = 4.625!
        Me.ctlBasesize.Name = "ctlBasesize"
        Me.ctlBasesize.OutputFormat = resources.GetString("ctlBasesize.OutputFormat")
        Me.ctlBasesize.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; font-family: Times New Roman" &
    "; "
        Me.ctlBasesize.Text = "Field14"
        Me.ctlBasesize.Top = 0.0625!
        Me.ctlBasesize.Width = 0.5!
        '
        'ctlIncrement
        '
        Me.ctlIncrement.Height = 0.1875!
        Me.ctlIncrement.Left = 5.1875!
        Me.ctlIncrement.Name = "ctlIncrement"
        Me.ctlIncrement.OutputFormat = resources.GetString("ctlIncrement.OutputFormat")
        Me.ctlIncrement.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; font-family: Times New Roman" &
    "; "
        Me.ctlIncrement.Text = "Field15"
        Me.ctlIncrement.Top = 0.0625!
        Me.ctlIncrement.Width = 0.5!
        '
        'ctlIncrementsize
        '
        Me.ctlIncrementsize.Height = 0.1875!
        Me.ctlIncrementsize.Left = 5.8125!
        Me.ctlIncrementsize.Name = "ctlIncrementsize"
        Me.ctlIncrementsize.OutputFormat = resources.GetString("ctlIncrementsize.OutputFormat")
        Me.ctlIncrementsize.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; font-family: Times New Roman" &
    "; "
        Me.ctlIncrementsize.Text = "Field16"
        Me.ctlIncrementsize.Top = 0.0625!
        Me.ctlIncrementsize.Width = 0.5!
        '
        'ctlMinEntries
        '
        Me.ctlMinEntries.Height = 0.1875!
        Me.ctlMinEntries.Left = 6.375!
        Me.ctlMinEntries.Name = "ctlMinEntries"
        Me.ctlMinEntries.OutputFormat = resources.GetString("ctlMinEntries.OutputFormat")
        Me.ctlMinEntries.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; font-family: Times New Roman" &
    "; "
        Me.ctlMinEntries.Text = "Field17"
        Me.ctlMinEntries.Top = 0.0625!
        Me.ctlMinEntries.Width = 0.5!
        '
        'ctlMinSize
        '
        Me.ctlMinSize.Height = 0.1875!
        Me.ctlMinSize.Left = 6.875!
        Me.ctlMinSize.Name = "ctlMinSize"
        Me.ctlMinSize.OutputFormat = resources.GetString("ctlMinSize.OutputFormat")
        Me.ctlMinSize.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; font-family: Times New Roman" &
    "; "
        Me.ctlMinSize.Text = "Field18"
        Me.ctlMinSize.Top = 0.0625!
        Me.ctlMinSize.Width = 0.5!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label2, Me.txtDBStatusLine, Me.Label26, Me.txtElapse, Me.Label27, Me.Label28, Me.Label29, Me.Label30, Me.Label31, Me.Label32, Me.Label33, Me.Label34, Me.Label35, Me.Label36, Me.Label37, Me.Label38, Me.Label39, Me.Line2, Me.Line1})
        Me.PageHeader.Height = 0.8125!
        Me.PageHeader.Name = "PageHeader"
        '
        'Label1
        '
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = ""
        Me.Label1.Left = 0.1875!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "ddo-char-set: 1; font-weight: bold; font-size: 12pt; "
        Me.Label1.Text = "Wasted Block Space"
        Me.Label1.Top = 0.0625!
        Me.Label1.Width = 1.8125!
        '
        'Label2
        '
        Me.Label2.Height = 0.1875!
        Me.Label2.HyperLink = ""
        Me.Label2.Left = 2.0!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "ddo-char-set: 1; font-weight: bold; "
        Me.Label2.Text = "(Sorted by wasted Space)"
        Me.Label2.Top = 0.0625!
        Me.Label2.Width = 2.0625!
        '
        'txtDBStatusLine
        '
        Me.txtDBStatusLine.Height = 0.1875!
        Me.txtDBStatusLine.Left = 0.1875!
        Me.txtDBStatusLine.Name = "txtDBStatusLine"
        Me.txtDBStatusLine.Style = "ddo-char-set: 1; "
        Me.txtDBStatusLine.Text = "Field1"
        Me.txtDBStatusLine.Top = 0.25!
        Me.txtDBStatusLine.Width = 5.3125!
        '
        'Label26
        '
        Me.Label26.Height = 0.1875!
        Me.Label26.HyperLink = ""
        Me.Label26.Left = 5.5!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "ddo-char-set: 1; font-size: 8pt; "
        Me.Label26.Text = "Statistics Elapse Time:"
        Me.Label26.Top = 0.25!
        Me.Label26.Width = 1.1875!
        '
        'txtElapse
        '
        Me.txtElapse.Height = 0.125!
        Me.txtElapse.Left = 6.6875!
        Me.txtElapse.Name = "txtElapse"
        Me.txtElapse.Style = "ddo-char-set: 1; font-size: 8pt; "
        Me.txtElapse.Text = "Field6"
        Me.txtElapse.Top = 0.25!
        Me.txtElapse.Width = 0.6875!
        '
        'Label27
        '
        Me.Label27.Height = 0.1875!
        Me.Label27.HyperLink = ""
        Me.Label27.Left = 0.0625!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "ddo-char-set: 1; font-size: 9pt; font-family: Times New Roman; "
        Me.Label27.Text = "Str#"
        Me.Label27.Top = 0.625!
        Me.Label27.Width = 0.25!
        '
        'Label28
        '
        Me.Label28.Height = 0.1875!
        Me.Label28.HyperLink = ""
        Me.Label28.Left = 0.375!
        Me.Label28.Name = "Label28"
        Me.Label28.Style = "ddo-char-set: 1; font-size: 9pt; font-family: Times New Roman; "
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
        Me.Label29.Style = "ddo-char-set: 1; font-size: 9pt; font-family: Times New Roman; "
        Me.Label29.Text = "Type"
        Me.Label29.Top = 0.625!
        Me.Label29.Width = 0.3125!
        '
        'Label30
        '
        Me.Label30.Height = 0.3125!
        Me.Label30.HyperLink = ""
        Me.Label30.Left = 2.0!
        Me.Label30.Name = "Label30"
        Me.Label30.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; font-family: Times New Roman" &
    "; "
        Me.Label30.Text = "Record Size"
        Me.Label30.Top = 0.5!
        Me.Label30.Width = 0.5!
        '
        'Label31
        '
        Me.Label31.Height = 0.3125!
        Me.Label31.HyperLink = ""
        Me.Label31.Left = 2.5!
        Me.Label31.Name = "Label31"
        Me.Label31.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; font-family: Times New Roman" &
    "; "
        Me.Label31.Text = "Blocking Factor"
        Me.Label31.Top = 0.5!
        Me.Label31.Width = 0.5!
        '
        'Label32
        '
        Me.Label32.Height = 0.3125!
        Me.Label32.HyperLink = ""
        Me.Label32.Left = 3.0625!
        Me.Label32.Name = "Label32"
        Me.Label32.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; font-family: Times New Roman" &
    "; "
        Me.Label32.Text = "Block Size"
        Me.Label32.Top = 0.5!
        Me.Label32.Width = 0.4375!
        '
        'Label33
        '
        Me.Label33.Height = 0.3125!
        Me.Label33.HyperLink = ""
        Me.Label33.Left = 3.5625!
        Me.Label33.Name = "Label33"
        Me.Label33.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; font-family: Times New Roman" &
    "; "
        Me.Label33.Text = "Wasted Space"
        Me.Label33.Top = 0.5!
        Me.Label33.Width = 0.41!
        '
        'Label34
        '
        Me.Label34.Height = 0.3125!
        Me.Label34.HyperLink = ""
        Me.Label34.Left = 4.0!
        Me.Label34.Name = "Label34"
        Me.Label34.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; font-family: Times New Roman" &
    "; "
        Me.Label34.Text = "Base Size Records"
        Me.Label34.Top = 0.5!
        Me.Label34.Width = 0.5625!
        '
        'Label35
        '
        Me.Label35.Height = 0.3125!
        Me.Label35.HyperLink = ""
        Me.Label35.Left = 4.5625!
        Me.Label35.Name = "Label35"
        Me.Label35.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; font-family: Times New Roman" &
    "; "
        Me.Label35.Text = "Base Size Words"
        Me.Label35.Top = 0.5!
        Me.Label35.Width = 0.5625!
        '
        'Label36
        '
        Me.Label36.Height = 0.3125!
        Me.Label36.HyperLink = ""
        Me.Label36.Left = 5.125!
        Me.Label36.Name = "Label36"
        Me.Label36.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; font-family: Times New Roman" &
    "; "
        Me.Label36.Text = "Increment Records"
        Me.Label36.Top = 0.5!
        Me.Label36.Width = 0.54!
        '
        'Label37
        '
        Me.Label37.Height = 0.3125!
        Me.Label37.HyperLink = ""
        Me.Label37.Left = 5.75!
        Me.Label37.Name = "Label37"
        Me.Label37.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; font-family: Times New Roman" &
    "; "
        Me.Label37.Text = "Increment Words"
        Me.Label37.Top = 0.5!
        Me.Label37.Width = 0.54!
        '
        'Label38
        '
        Me.Label38.Height = 0.3125!
        Me.Label38.HyperLink = ""
        Me.Label38.Left = 6.375!
        Me.Label38.Name = "Label38"
        Me.Label38.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; font-family: Times New Roman" &
    "; "
        Me.Label38.Text = "Entries at 99%"
        Me.Label38.Top = 0.5!
        Me.Label38.Width = 0.5!
        '
        'Label39
        '
        Me.Label39.Height = 0.3125!
        Me.Label39.HyperLink = ""
        Me.Label39.Left = 6.9375!
        Me.Label39.Name = "Label39"
        Me.Label39.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; font-family: Times New Roman" &
    "; "
        Me.Label39.Text = "Entries at 67%"
        Me.Label39.Top = 0.5!
        Me.Label39.Width = 0.4375!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 2.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.8125!
        Me.Line2.Width = 7.3125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 7.375!
        Me.Line2.Y1 = 0.8125!
        Me.Line2.Y2 = 0.8125!
        '
        'Line1
        '
        Me.Line1.Height = 0!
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
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDate, Me.txtSiteName, Me.Label25, Me.Field5, Me.Line3})
        Me.PageFooter.Height = 0.25!
        Me.PageFooter.Name = "PageFooter"
        '
        'txtDate
        '
        Me.txtDate.Height = 0.125!
        Me.txtDate.Left = 0.25!
        Me.txtDate.Name = "txtDate"
        Me.txtDate.OutputFormat = resources.GetString("txtDate.OutputFormat")
        Me.txtDate.Style = "ddo-char-set: 1; font-size: 8pt; "
        Me.txtDate.Text = "Field5"
        Me.txtDate.Top = 0.0625!
        Me.txtDate.Width = 1.0625!
        '
        'txtSiteName
        '
        Me.txtSiteName.Height = 0.125!
        Me.txtSiteName.Left = 1.5625!
        Me.txtSiteName.Name = "txtSiteName"
        Me.txtSiteName.OutputFormat = resources.GetString("txtSiteName.OutputFormat")
        Me.txtSiteName.Style = "ddo-char-set: 1; text-align: center; font-size: 8pt; "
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
        Me.Label25.Style = "ddo-char-set: 1; text-align: right; font-size: 8pt; "
        Me.Label25.Text = "Page:"
        Me.Label25.Top = 0.0625!
        Me.Label25.Width = 0.5625!
        '
        'Field5
        '
        Me.Field5.Height = 0.125!
        Me.Field5.Left = 6.9375!
        Me.Field5.Name = "Field5"
        Me.Field5.Style = "ddo-char-set: 1; font-size: 8pt; "
        Me.Field5.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.Field5.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Field5.Text = Nothing
        Me.Field5.Top = 0.0625!
        Me.Field5.Width = 0.25!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0!
        Me.Line3.Width = 7.3125!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 7.375!
        Me.Line3.Y1 = 0!
        Me.Line3.Y2 = 0!
        '
        'arWasted
        '
        Me.PageSettings.Margins.Bottom = 0.6027778!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.45!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 16pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 14pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-siz" &
            "e: 13pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading3", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("", "Heading4", "Normal"))
        CType(Me.Field6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctlStructType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctlRecSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctlBlockFactor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctlBlockSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctlWasted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctlBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctlBasesize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctlIncrement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctlIncrementsize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctlMinEntries, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctlMinSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDBStatusLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtElapse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
    Friend WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents Field6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents ctlStructType As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents ctlRecSize As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents ctlBlockFactor As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents ctlBlockSize As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents ctlWasted As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents ctlBase As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents ctlBasesize As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents ctlIncrement As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents ctlIncrementsize As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents ctlMinEntries As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents ctlMinSize As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtDBStatusLine As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtElapse As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label29 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label30 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label31 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label32 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label33 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label34 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label35 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label36 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label37 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label38 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label39 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents txtDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtSiteName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Field5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
End Class
