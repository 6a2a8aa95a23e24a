''' <summary>
''' Gives the rest of the program typed, shared access to the settings held in row 0 of the
''' "Options" table of the shared MyDataSet, and upgrades that table's layout when its stored format
''' is older than 9008. InitOptions must run before the properties are relied on. It points the
''' shared row r at the table and runs Check_Format, which adds missing columns through the
''' Update_900x steps in ascending order and saves the dataset with its schema to XML. It then fills
''' blank fields with defaults. Every property re-reads row 0 before each get or set and converts
''' the stored object to its declared type, and setters change only the in-memory row.
''' </summary>
Friend Class Options
    Private Shared Msg As String
    Private Shared OptionsCurrent As Boolean = False
    Private Shared tmpStr As String
    Private Shared tmpBoolean As Boolean = False
    ''' <summary>
    ''' Shared by every member and set only by OpenReg. Because each accessor calls OpenReg first,
    ''' reads and writes always go to whatever row 0 of "Options" is at that moment, not to a row
    ''' captured earlier.
    ''' </summary>
    Private Shared r As DataRow

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Rows(0) requires the Options table to hold at least one row, and an empty table makes this
    ''' throw. Only the first row is ever read or written here, so any further rows are ignored by
    ''' this class.
    ''' </summary>
    Private Shared Sub OpenReg()
        r = MyDataSet.Tables.Item("Options").Rows(0)
    End Sub

    ' ---------------------------------------------------------
    ' See if we need to update the Options format level
    ' ---------------------------------------------------------
    Private Shared Sub Check_Format()
        ' Relies on OpenReg having already set r. It reads the stored format number and runs each
        ' upgrade step whose number is above it. For example, a file at 9005 gets Update_9006,
        ' Update_9007 and Update_9008 only, and then records 9008 and saves. A file already at
        ' 9008 or higher is left untouched, no message is shown and nothing is written.
        Dim fmt As Single
        Dim s As String

        ' A DBNull Format field gives an empty string here, which makes Single.Parse below throw a
        ' FormatException.
        s = r("Format").ToString
        If s.IndexOf(".") = -1 Then     ' Check for older dBASE format
            s = r("Format").ToString
        Else
            ' A format containing a period is replaced by 8001. That value is below every
            ' threshold, so every update step from Update_9001 onward runs for such a file.
            r("Format") = "8001"
            s = "8001"
        End If
        ' Single.Parse follows the current culture, and any non-numeric text throws here, which
        ' stops InitOptions before any defaults are applied.
        fmt = Single.Parse(s)           ' Get the format

        If fmt < 9008 Then
            ' Shown before any column is added, so the user is told of the upgrade even if a step
            ' later throws.
            MessageBox.Show("Monitor file is being updated to 9008")
            ' Update_9001 must come before the two assignments below because those columns do not
            ' exist until it adds them. The existing row holds DBNull in each new column, so these
            ' two are set to False straight away.
            If fmt < 9001 Then
                Update_9001()
                r("TuningPending") = False
                r("TuningInUse") = False
            End If
            ' Each step adds columns with DataColumnCollection.Add, which throws if a column of
            ' that name already exists. The ascending thresholds confine each step to files older
            ' than it, so a table that already has a step's columns never runs that step.
            If fmt < 9002 Then Update_9002()
            If fmt < 9003 Then Update_9003()
            If fmt < 9004 Then Update_9004()
            If fmt < 9005 Then Update_9005()
            If fmt < 9006 Then Update_9006()
            If fmt < 9007 Then Update_9007()
            ' Init_9008_Props has to follow Update_9008, since it writes into the seven columns
            ' that step creates.
            If fmt < 9008 Then
                Update_9008()
                Init_9008_Props()
            End If

            ' Written only after every needed step has succeeded. An exception in a step leaves
            ' the old number in the row and nothing saved, so the same steps are attempted again
            ' on the next start.
            r("Format") = "9008"       ' Set the format

            ' WriteSchema stores the column definitions along with the data. The added columns and
            ' their types are therefore present when the file is read back, and the upgrade is not
            ' repeated.
            MyDataSet.WriteXml(DatabasesTitle, XmlWriteMode.WriteSchema)
            MessageBox.Show("Monitor.xml format updated to 9008", "XML Format Update")
        End If
    End Sub

    ' ==========================================================
    ' Initialize the settings 
    ' ==========================================================
    Friend Shared Sub InitOptions()
        ' OpenReg must precede Check_Format, which uses r without fetching it.
        OpenReg()
        Check_Format()

        ' CBool throws on a DBNull OptionsSet. When OptionsSet is False no defaults are applied,
        ' so blank fields stay DBNull and the Boolean, Double and Integer getters will throw on
        ' them.
        If CBool(r("OptionsSet")) = True Then
            ' Defaults for possibly blank fields
            If r("RemotePort").ToString = "" Then r("RemotePort") = "33333"
            ' ToString on DBNull gives an empty string, so each test here catches both a blank
            ' value and a column just added by an upgrade, while filled fields keep their stored
            ' values. For example, an upgraded file whose RDBGraphInterval is DBNull gets 10,
            ' while one holding 25 keeps 25.
            If r("SendTimeOut").ToString = "" Then r("SendTimeOut") = "1000"
            If r("ReceiveTimeOut").ToString = "" Then r("ReceiveTimeOut") = "1000"
            If r("AlertInterval").ToString = "" Then r("AlertInterval") = "10"
            If r("AlertEnabled").ToString = "" Then r("AlertEnabled") = False
            If r("AlertWarnInterval").ToString = "" Then r("AlertWarnInterval") = 30
            If r("AlertEmail").ToString = "" Then r("AlertEmail") = False
            ' A field defaulted to an empty string trades DBNull for a real empty value. The test
            ' is true again on every later run but changes nothing.
            If r("AlertEmailAddr").ToString = "" Then r("AlertEmailAddr") = ""
            If r("AlertPopUp").ToString = "" Then r("AlertPopUp") = True
            If r("GraphEnabled").ToString = "" Then r("GraphEnabled") = False
            If r("GraphInterval").ToString = "" Then r("GraphInterval") = 10
            If r("GraphRecord").ToString = "" Then r("GraphRecord") = False
            If r("YPrimaryMin").ToString = "" Then r("YPrimaryMin") = 0
            If r("YPrimaryMax").ToString = "" Then r("YPrimaryMax") = 1000000
            If r("YSecondaryMin").ToString = "" Then r("YSecondaryMin") = 0
            If r("YSecondaryMax").ToString = "" Then r("YSecondaryMax") = 100
            If r("TuningPending").ToString = "" Then r("TuningPending") = False
            If r("TuningInUse").ToString = "" Then r("TuningInUse") = False
            If r("AnalyzerLocation").ToString = "" Then r("AnalyzerLocation") = ""
            If r("AlertSMTPAuthReq").ToString = "" Then r("AlertSMTPAuthReq") = False
            If r("RDBAlertInterval").ToString = "" Then r("RDBAlertInterval") = "10"
            If r("RDBAlertEnabled").ToString = "" Then r("RDBAlertEnabled") = False
            If r("RDBAlertWarnInterval").ToString = "" Then r("RDBAlertWarnInterval") = "30"
            If r("RDBAlertEmail").ToString = "" Then r("RDBAlertEmail") = False
            If r("RDBAlertEmailAddr").ToString = "" Then r("RDBAlertEmailAddr") = ""
            If r("RDBAlertPopUp").ToString = "" Then r("RDBAlertPopUp") = True
            If r("RDBGraphEnabled").ToString = "" Then r("RDBGraphEnabled") = False
            If r("RDBGraphInterval").ToString = "" Then r("RDBGraphInterval") = 10
            If r("RDBGraphRecord").ToString = "" Then r("RDBGraphRecord") = False
            If r("RDBYPrimaryMin").ToString = "" Then r("RDBYPrimaryMin") = 0
            If r("RDBYPrimaryMax").ToString = "" Then r("RDBYPrimaryMax") = 1000000
            If r("RDBYSecondaryMin").ToString = "" Then r("RDBYSecondaryMin") = 0
            If r("RDBYSecondaryMax").ToString = "" Then r("RDBYSecondaryMax") = 100
            ' NonPrivAllowed, LogAll, the three SMTP text fields and the OLGC fields get no
            ' default in this list.
            If r("AllowLowerCase").ToString = "" Then r("AllowLowerCase") = False
            OptionsCurrent = True
        End If
    End Sub

    ''' <summary>
    ''' Every property follows the same pattern: OpenReg, then read or write one named column of row
    ''' 0. Boolean getters use CBool, so a DBNull value throws InvalidCastException, while a stored
    ''' string such as "True" converts.
    ''' </summary>
    Friend Shared Property OptionsSet() As Boolean
        Get
            OpenReg()
            Return CBool(r("OptionsSet"))
        End Get
        Set(ByVal Value As Boolean)
            OpenReg()
            r("OptionsSet") = Value
        End Set
    End Property
    ''' <summary>
    ''' String getters go through ToString, so a DBNull field comes back as an empty string rather
    ''' than throwing. Any text can be stored, and nothing here checks that a port or timeout is
    ''' numeric.
    ''' </summary>
    Friend Shared Property RemotePort() As String
        Get
            OpenReg()
            Return r("RemotePort").ToString
        End Get
        Set(ByVal Value As String)
            OpenReg()
            r("RemotePort") = Value
        End Set
    End Property
    Friend Shared Property SendTimeOut() As String
        Get
            OpenReg()
            Return r("SendTimeOut").ToString
        End Get
        Set(ByVal Value As String)
            OpenReg()
            r("SendTimeOut") = Value
        End Set
    End Property
    Friend Shared Property ReceiveTimeOut() As String
        Get
            OpenReg()
            Return r("ReceiveTimeOut").ToString
        End Get
        Set(ByVal Value As String)
            OpenReg()
            r("ReceiveTimeOut") = Value
        End Set
    End Property
    ''' <summary>
    ''' NonPrivAllowed has no default in InitOptions or in any upgrade step, so its getter throws if
    ''' the field was never set.
    ''' </summary>
    Friend Shared Property NonPrivAllowed() As Boolean
        Get
            OpenReg()
            Return CBool(r("NonPrivAllowed"))
        End Get
        Set(ByVal Value As Boolean)
            OpenReg()
            r("NonPrivAllowed") = Value
        End Set
    End Property
    ''' <summary>
    ''' Like NonPrivAllowed, LogAll is never defaulted in this class, so a blank field makes the
    ''' getter throw.
    ''' </summary>
    Friend Shared Property LogAll() As Boolean
        Get
            OpenReg()
            Return CBool(r("LogAll"))
        End Get
        Set(ByVal Value As Boolean)
            OpenReg()
            r("LogAll") = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the stored text unchanged, so after a default fill a caller receives "10".
    ''' </summary>
    Friend Shared Property AlertInterval() As String
        Get
            OpenReg()
            Return r("AlertInterval").ToString
        End Get
        Set(ByVal Value As String)
            OpenReg()
            r("AlertInterval") = Value
        End Set
    End Property
    Friend Shared Property AlertEnabled() As Boolean
        Get
            OpenReg()
            Return CBool(r("AlertEnabled"))
        End Get
        Set(ByVal Value As Boolean)
            OpenReg()
            r("AlertEnabled") = Value
        End Set
    End Property
    ''' <summary>
    ''' InitOptions fills this with the number 30 while AlertInterval gets the string "10". The
    ''' getter turns either into text through ToString.
    ''' </summary>
    Friend Shared Property AlertWarnInterval() As String
        Get
            OpenReg()
            Return r("AlertWarnInterval").ToString
        End Get
        Set(ByVal Value As String)
            OpenReg()
            r("AlertWarnInterval") = Value
        End Set
    End Property
    Friend Shared Property AlertEmail() As Boolean
        Get
            OpenReg()
            Return CBool(r("AlertEmail"))
        End Get
        Set(ByVal Value As Boolean)
            OpenReg()
            r("AlertEmail") = Value
        End Set
    End Property
    Friend Shared Property AlertEmailAddr() As String
        Get
            OpenReg()
            Return r("AlertEmailAddr").ToString
        End Get
        Set(ByVal Value As String)
            OpenReg()
            r("AlertEmailAddr") = Value
        End Set
    End Property
    Friend Shared Property AlertPopUp() As Boolean
        Get
            OpenReg()
            Return CBool(r("AlertPopUp"))
        End Get
        Set(ByVal Value As Boolean)
            OpenReg()
            r("AlertPopUp") = Value
        End Set
    End Property
    ''' <summary>
    ''' Added by Update_9003 and defaulted to False by InitOptions. The user id, password and server
    ''' fields beside it are strings with no default and read as empty until set.
    ''' </summary>
    Friend Shared Property AlertSMTPAuthReq() As Boolean
        Get
            OpenReg()
            Return CBool(r("AlertSMTPAuthReq"))
        End Get
        Set(ByVal Value As Boolean)
            OpenReg()
            r("AlertSMTPAuthReq") = Value
        End Set
    End Property
    Friend Shared Property AlertSMTPUserid() As String
        Get
            OpenReg()
            Return r("AlertSMTPUserid").ToString
        End Get
        Set(ByVal Value As String)
            OpenReg()
            r("AlertSMTPUserid") = Value
        End Set
    End Property
    Friend Shared Property AlertSMTPPassword() As String
        Get
            OpenReg()
            Return r("AlertSMTPPassword").ToString
        End Get
        Set(ByVal Value As String)
            OpenReg()
            r("AlertSMTPPassword") = Value
        End Set
    End Property
    ''' <summary>
    ''' Added by Update_9002 rather than with the other SMTP fields in Update_9003, and it has no
    ''' default, so an empty string is returned until it is set.
    ''' </summary>
    Friend Shared Property AlertSMTPServer() As String
        Get
            OpenReg()
            Return r("AlertSMTPServer").ToString
        End Get
        Set(ByVal Value As String)
            OpenReg()
            r("AlertSMTPServer") = Value
        End Set
    End Property
    Friend Shared Property GraphEnabled() As Boolean
        Get
            OpenReg()
            Return CBool(r("GraphEnabled"))
        End Get
        Set(ByVal Value As Boolean)
            OpenReg()
            r("GraphEnabled") = Value
        End Set
    End Property
    Friend Shared Property GraphInterval() As String
        Get
            OpenReg()
            Return r("GraphInterval").ToString
        End Get
        Set(ByVal Value As String)
            OpenReg()
            r("GraphInterval") = Value
        End Set
    End Property
    Friend Shared Property GraphRecord() As Boolean
        Get
            OpenReg()
            Return CBool(r("GraphRecord"))
        End Get
        Set(ByVal Value As Boolean)
            OpenReg()
            r("GraphRecord") = Value
        End Set
    End Property
    ''' <summary>
    ''' Double getters use CDbl, so DBNull throws. The defaults give a primary range of 0 to 1000000
    ''' and a secondary range of 0 to 100, and nothing here checks that a minimum stays below its
    ''' maximum.
    ''' </summary>
    Friend Shared Property YPrimaryMin() As Double
        Get
            OpenReg()
            Return CDbl(r("YPrimaryMin"))
        End Get
        Set(ByVal Value As Double)
            OpenReg()
            r("YPrimaryMin") = Value
        End Set
    End Property
    Friend Shared Property YPrimaryMax() As Double
        Get
            OpenReg()
            Return CDbl(r("YPrimaryMax"))
        End Get
        Set(ByVal Value As Double)
            OpenReg()
            r("YPrimaryMax") = Value
        End Set
    End Property
    Friend Shared Property YSecondaryMin() As Double
        Get
            OpenReg()
            Return CDbl(r("YSecondaryMin"))
        End Get
        Set(ByVal Value As Double)
            OpenReg()
            r("YSecondaryMin") = Value
        End Set
    End Property
    Friend Shared Property YSecondaryMax() As Double
        Get
            OpenReg()
            Return CDbl(r("YSecondaryMax"))
        End Get
        Set(ByVal Value As Double)
            OpenReg()
            r("YSecondaryMax") = Value
        End Set
    End Property
    ''' <summary>
    ''' TuningPending and TuningInUse are added by Update_9001 and set to False during that upgrade,
    ''' and InitOptions also defaults them. Their getters therefore only meet DBNull if OptionsSet
    ''' is False.
    ''' </summary>
    Friend Shared Property TuningPending() As Boolean
        Get
            OpenReg()
            Return CBool(r("TuningPending"))
        End Get
        Set(ByVal Value As Boolean)
            OpenReg()
            r("TuningPending") = Value
        End Set
    End Property

    Friend Shared Property TuningInUse() As Boolean
        Get
            OpenReg()
            Return CBool(r("TuningInUse"))
        End Get
        Set(ByVal Value As Boolean)
            OpenReg()
            r("TuningInUse") = Value
        End Set
    End Property

    ''' <summary>
    ''' Added by Update_9001 as a nullable string, and InitOptions replaces a blank value with an
    ''' empty string.
    ''' </summary>
    Friend Shared Property AnalyzerLocation() As String
        Get
            OpenReg()
            Return r("AnalyzerLocation").ToString
        End Get
        Set(ByVal Value As String)
            OpenReg()
            r("AnalyzerLocation") = Value
        End Set
    End Property

    ''' <summary>
    ''' The RDB settings mirror the alert and graph settings above column for column. All were added
    ''' together by Update_9004 and receive the same default values in InitOptions.
    ''' </summary>
    Friend Shared Property RDBAlertInterval() As String
        Get
            OpenReg()
            Return r("RDBAlertInterval").ToString
        End Get
        Set(ByVal Value As String)
            OpenReg()
            r("RDBAlertInterval") = Value
        End Set
    End Property
    Friend Shared Property RDBAlertEnabled() As Boolean
        Get
            OpenReg()
            Return CBool(r("RDBAlertEnabled"))
        End Get
        Set(ByVal Value As Boolean)
            OpenReg()
            r("RDBAlertEnabled") = Value
        End Set
    End Property
    Friend Shared Property RDBAlertWarnInterval() As String
        Get
            OpenReg()
            Return r("RDBAlertWarnInterval").ToString
        End Get
        Set(ByVal Value As String)
            OpenReg()
            r("RDBAlertWarnInterval") = Value
        End Set
    End Property
    Friend Shared Property RDBAlertEmail() As Boolean
        Get
            OpenReg()
            Return CBool(r("RDBAlertEmail"))
        End Get
        Set(ByVal Value As Boolean)
            OpenReg()
            r("RDBAlertEmail") = Value
        End Set
    End Property
    Friend Shared Property RDBAlertEmailAddr() As String
        Get
            OpenReg()
            Return r("RDBAlertEmailAddr").ToString
        End Get
        Set(ByVal Value As String)
            OpenReg()
            r("RDBAlertEmailAddr") = Value
        End Set
    End Property
    Friend Shared Property RDBAlertPopUp() As Boolean
        Get
            OpenReg()
            Return CBool(r("RDBAlertPopUp"))
        End Get
        Set(ByVal Value As Boolean)
            OpenReg()
            r("RDBAlertPopUp") = Value
        End Set
    End Property
    Friend Shared Property RDBGraphEnabled() As Boolean
        Get
            OpenReg()
            Return CBool(r("RDBGraphEnabled"))
        End Get
        Set(ByVal Value As Boolean)
            OpenReg()
            r("RDBGraphEnabled") = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored as a string column by Update_9004 but defaulted with the number 10. The getter
    ''' returns its text form, "10".
    ''' </summary>
    Friend Shared Property RDBGraphInterval() As String
        Get
            OpenReg()
            Return r("RDBGraphInterval").ToString
        End Get
        Set(value As String)
            OpenReg()
            r("RDBGraphInterval") = value
        End Set
    End Property
    Friend Shared Property RDBGraphRecord() As Boolean
        Get
            OpenReg()
            Return CBool(r("RDBGraphRecord"))
        End Get
        Set(ByVal Value As Boolean)
            OpenReg()
            r("RDBGraphRecord") = Value
        End Set
    End Property
    ''' <summary>
    ''' Double columns added by Update_9004. CDbl throws on DBNull, and the defaults, 0 to 1000000
    ''' for the primary range and 0 to 100 for the secondary range, match the non-RDB ranges.
    ''' </summary>
    Friend Shared Property RDBYPrimaryMin() As Double
        Get
            OpenReg()
            Return CDbl(r("RDBYPrimaryMin"))
        End Get
        Set(ByVal Value As Double)
            OpenReg()
            r("RDBYPrimaryMin") = Value
        End Set
    End Property
    Friend Shared Property RDBYPrimaryMax() As Double
        Get
            OpenReg()
            Return CDbl(r("RDBYPrimaryMax"))
        End Get
        Set(ByVal Value As Double)
            OpenReg()
            r("RDBYPrimaryMax") = Value
        End Set
    End Property
    Friend Shared Property RDBYSecondaryMin() As Double
        Get
            OpenReg()
            Return CDbl(r("RDBYSecondaryMin"))
        End Get
        Set(ByVal Value As Double)
            OpenReg()
            r("RDBYSecondaryMin") = Value
        End Set
    End Property
    Friend Shared Property RDBYSecondaryMax() As Double
        Get
            OpenReg()
            Return CDbl(r("RDBYSecondaryMax"))
        End Get
        Set(ByVal Value As Double)
            OpenReg()
            r("RDBYSecondaryMax") = Value
        End Set
    End Property

    ''' <summary>
    ''' Added by Update_9006 and defaulted to False by InitOptions when OptionsSet is True.
    ''' </summary>
    Friend Shared Property AllowLowerCase() As Boolean
        Get
            OpenReg()
            Return CBool(r("AllowLowerCase"))
        End Get
        Set(ByVal Value As Boolean)
            OpenReg()
            r("AllowLowerCase") = Value
        End Set
    End Property

    ''' <summary>
    ''' The OLGC integers are filled only by Init_9008_Props during the 9008 upgrade, not by
    ''' InitOptions. A value cleared afterwards makes CInt throw on DBNull.
    ''' </summary>
    Friend Shared Property OLGCRunSim() As Integer
        Get
            OpenReg()
            Return CInt(r("OLGCRunSim"))
        End Get
        Set(ByVal value As Integer)
            OpenReg()
            r("OLGCRunSim") = value
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as OLGCRunSim. The upgrade default is 100.
    ''' </summary>
    Friend Shared Property OLGCMaxSets() As Integer
        Get
            OpenReg()
            Return CInt(r("OLGCMaxSets"))
        End Get
        Set(ByVal value As Integer)
            OpenReg()
            r("OLGCMaxSets") = value
        End Set
    End Property

    ''' <summary>
    ''' Upgrade default 67. The Int32 column holds whole numbers only.
    ''' </summary>
    Friend Shared Property OLGCLoadFactor() As Integer
        Get
            OpenReg()
            Return CInt(r("OLGCLoadFactor"))
        End Get
        Set(ByVal value As Integer)
            OpenReg()
            r("OLGCLoadFactor") = value
        End Set
    End Property

    ''' <summary>
    ''' Upgrade default 90. Any integer is accepted, including zero or negative values.
    ''' </summary>
    Friend Shared Property OLGCLimitDays() As Integer
        Get
            OpenReg()
            Return CInt(r("OLGCLimitDays"))
        End Get
        Set(ByVal value As Integer)
            OpenReg()
            r("OLGCLimitDays") = value
        End Set
    End Property

    ''' <summary>
    ''' Upgrade default 65. It is kept as a separate column from OLGCLoadFactor, whose default is
    ''' 67.
    ''' </summary>
    Friend Shared Property OLGCLoadPer() As Integer
        Get
            OpenReg()
            Return CInt(r("OLGCLoadPer"))
        End Get
        Set(value As Integer)
            OpenReg()
            r("OLGCLoadPer") = value
        End Set
    End Property

    ''' <summary>
    ''' Upgrade default 3.
    ''' </summary>
    Friend Shared Property OLGCMaxLevels() As Integer
        Get
            OpenReg()
            Return CInt(r("OLGCMaxLevels"))
        End Get
        Set(value As Integer)
            OpenReg()
            r("OLGCMaxLevels") = value
        End Set
    End Property

    ''' <summary>
    ''' Upgrade default 100, the same as OLGCMaxSets.
    ''' </summary>
    Friend Shared Property OLGCMinTables() As Integer
        Get
            OpenReg()
            Return CInt(r("OLGCMinTables"))
        End Get
        Set(value As Integer)
            OpenReg()
            r("OLGCMinTables") = value
        End Set
    End Property

    ''' <summary>
    ''' Each Update step builds nullable columns one at a time and appends them to the table. The
    ''' existing row starts with DBNull in each new column, which is why Check_Format and
    ''' InitOptions fill them afterwards. Type.GetType with these full names gives the base system
    ''' types, so each column's type matches the conversion its getter uses.
    ''' </summary>
    Private Shared Sub Update_9001()
        Dim c As DataColumn

        c = New DataColumn
        c.DataType = System.Type.GetType("System.Boolean")
        c.ColumnName = "TuningPending"
        c.AllowDBNull = True
        MyDataSet.Tables("Options").Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.Boolean")
        c.ColumnName = "TuningInUse"
        c.AllowDBNull = True
        MyDataSet.Tables("Options").Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.String")
        c.ColumnName = "AnalyzerLocation"
        c.AllowDBNull = True
        MyDataSet.Tables("Options").Columns.Add(c)
    End Sub

    ''' <summary>
    ''' Adds only the server column, and Update_9003 adds the remaining SMTP fields.
    ''' </summary>
    Private Shared Sub Update_9002()
        Dim c As DataColumn

        c = New DataColumn
        c.DataType = System.Type.GetType("System.String")
        c.ColumnName = "AlertSMTPServer"
        c.AllowDBNull = True
        MyDataSet.Tables("Options").Columns.Add(c)
    End Sub

    ''' <summary>
    ''' Adds three columns. Only AlertSMTPAuthReq later receives a default.
    ''' </summary>
    Private Shared Sub Update_9003()
        Dim c As DataColumn

        c = New DataColumn
        c.DataType = System.Type.GetType("System.Boolean")
        c.ColumnName = "AlertSMTPAuthReq"
        c.AllowDBNull = True
        MyDataSet.Tables("Options").Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.String")
        c.ColumnName = "AlertSMTPUserid"
        c.AllowDBNull = True
        MyDataSet.Tables("Options").Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.String")
        c.ColumnName = "AlertSMTPPassword"
        c.AllowDBNull = True
        MyDataSet.Tables("Options").Columns.Add(c)
    End Sub

    ''' <summary>
    ''' Adds the thirteen RDB columns with the same types as their non-RDB counterparts: string
    ''' intervals and address, Boolean switches, and Double axis limits.
    ''' </summary>
    Private Shared Sub Update_9004()
        Dim c As DataColumn

        c = New DataColumn
        c.DataType = System.Type.GetType("System.String")
        c.ColumnName = "RDBAlertInterval"
        c.AllowDBNull = True
        MyDataSet.Tables("Options").Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.Boolean")
        c.ColumnName = "RDBAlertEnabled"
        c.AllowDBNull = True
        MyDataSet.Tables("Options").Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.String")
        c.ColumnName = "RDBAlertWarnInterval"
        c.AllowDBNull = True
        MyDataSet.Tables("Options").Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.Boolean")
        c.ColumnName = "RDBAlertEmail"
        c.AllowDBNull = True
        MyDataSet.Tables("Options").Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.String")
        c.ColumnName = "RDBAlertEmailAddr"
        c.AllowDBNull = True
        MyDataSet.Tables("Options").Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.Boolean")
        c.ColumnName = "RDBAlertPopUp"
        c.AllowDBNull = True
        MyDataSet.Tables("Options").Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.Boolean")
        c.ColumnName = "RDBGraphEnabled"
        c.AllowDBNull = True
        MyDataSet.Tables("Options").Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.String")
        c.ColumnName = "RDBGraphInterval"
        c.AllowDBNull = True
        MyDataSet.Tables("Options").Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.Boolean")
        c.ColumnName = "RDBGraphRecord"
        c.AllowDBNull = True
        MyDataSet.Tables("Options").Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.Double")
        c.ColumnName = "RDBYPrimaryMin"
        c.AllowDBNull = True
        MyDataSet.Tables("Options").Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.Double")
        c.ColumnName = "RDBYPrimaryMax"
        c.AllowDBNull = True
        MyDataSet.Tables("Options").Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.Double")
        c.ColumnName = "RDBYSecondaryMin"
        c.AllowDBNull = True
        MyDataSet.Tables("Options").Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.Double")
        c.ColumnName = "RDBYSecondaryMax"
        c.AllowDBNull = True
        MyDataSet.Tables("Options").Columns.Add(c)
    End Sub

    ''' <summary>
    ''' Unlike the neighbouring steps, this one targets the "Databases" table, so the new column
    ''' appears in every row there. No code in this class gives it a default.
    ''' </summary>
    Private Shared Sub Update_9005()
        Dim c As System.Data.DataColumn

        c = New DataColumn
        c.DataType = System.Type.GetType("System.String")
        c.ColumnName = "RDBLibFunctionName"
        c.AllowDBNull = True
        Monitor_600.MyDataSet.Tables("Databases").Columns.Add(c)
    End Sub

    ''' <summary>
    ''' Adds the single AllowLowerCase column to "Options". Its default comes from InitOptions, not
    ''' from Check_Format.
    ''' </summary>
    Private Shared Sub Update_9006()
        Dim c As DataColumn

        c = New DataColumn
        c.DataType = System.Type.GetType("System.Boolean")
        c.ColumnName = "AllowLowerCase"
        c.AllowDBNull = True
        Monitor_600.MyDataSet.Tables("Options").Columns.Add(c)
    End Sub

    ''' <summary>
    ''' Like Update_9005, this step adds a column to the "Databases" table, not to "Options".
    ''' </summary>
    Private Shared Sub Update_9007()
        Dim c As DataColumn

        c = New DataColumn
        c.DataType = System.Type.GetType("System.Boolean")
        c.ColumnName = "DBRDBDatabase"
        c.AllowDBNull = True
        Monitor_600.MyDataSet.Tables("Databases").Columns.Add(c)
    End Sub

    ''' <summary>
    ''' Adds seven Int32 columns. Their initial values are written by Init_9008_Props, which
    ''' Check_Format calls straight after this step.
    ''' </summary>
    Private Shared Sub Update_9008()
        Dim c As DataColumn

        c = New DataColumn
        c.DataType = System.Type.GetType("System.Int32")
        c.ColumnName = "OLGCRunSim"
        c.AllowDBNull = True
        Monitor_600.MyDataSet.Tables("Options").Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.Int32")
        c.ColumnName = "OLGCMaxSets"
        c.AllowDBNull = True
        Monitor_600.MyDataSet.Tables("Options").Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.Int32")
        c.ColumnName = "OLGCLoadFactor"
        c.AllowDBNull = True
        Monitor_600.MyDataSet.Tables("Options").Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.Int32")
        c.ColumnName = "OLGCLimitDays"
        c.AllowDBNull = True
        Monitor_600.MyDataSet.Tables("Options").Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.Int32")
        c.ColumnName = "OLGCLoadPer"
        c.AllowDBNull = True
        Monitor_600.MyDataSet.Tables("Options").Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.Int32")
        c.ColumnName = "OLGCMaxLevels"
        c.AllowDBNull = True
        Monitor_600.MyDataSet.Tables("Options").Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.Int32")
        c.ColumnName = "OLGCMinTables"
        c.AllowDBNull = True
        Monitor_600.MyDataSet.Tables("Options").Columns.Add(c)
    End Sub

    ''' <summary>
    ''' Called only from Check_Format right after Update_9008. In that path the columns are new and
    ''' all DBNull, so every field receives its listed default; for example, OLGCRunSim becomes 5
    ''' and OLGCLimitDays becomes 90. Any value already present would be kept.
    ''' </summary>
    Private Shared Sub Init_9008_Props()
        ' The row is already set by InitOptions when this runs from Check_Format, so this call
        ' only re-fetches the same row.
        OpenReg()
        If r("OLGCRunSim").ToString = "" Then r("OLGCRunSim") = 5
        If r("OLGCMaxSets").ToString = "" Then r("OLGCMaxSets") = 100
        If r("OLGCLoadFactor").ToString = "" Then r("OLGCLoadFactor") = 67
        If r("OLGCLimitDays").ToString = "" Then r("OLGCLimitDays") = 90
        If r("OLGCLoadPer").ToString = "" Then r("OLGCLoadPer") = 65
        If r("OLGCMaxLevels").ToString = "" Then r("OLGCMaxLevels") = 3
        If r("OLGCMinTables").ToString = "" Then r("OLGCMinTables") = 100
    End Sub

End Class
