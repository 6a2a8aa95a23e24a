''' <summary>
''' Program-wide values. The module must be named Globals, because frmViewSet calls
''' Globals.InitPoint(), which would otherwise bind to Microsoft.VisualBasic.Globals.
''' </summary>
Module Globals

#Region "Global Constants"

    Friend Const AnalyzerProg As String = "Analyzer"
    Friend Const AnalyzerVersion As String = "60.0"
    Friend Const SiteInfoFileVersion As String = "SiteInfo60.xml"
    Friend Const DMSLogFileVersion As String = "AnalyzerLog.txt"
    ''' <summary>
    ''' The connection string a first start writes into the SiteInfo XML; it names this machine's
    ''' default SQL Server instance.
    ''' </summary>
    Friend Const DefaultConString As String = "Data Source=localhost;Initial Catalog=Analyzer;User ID=dba;Password=dba"

#End Region

#Region "Public Global Fields"

    ''' <summary>
    ''' AppPath ends with a backslash, because callers join file names to it without a separator.
    ''' </summary>
    Friend AppPath As String
    Friend SiteInfoTitle As String
    Friend DMSLogFileName As String
    Friend MyDataSet As DataSet
    Friend DBConString As String
    Friend DisplayReportError As Boolean = True
    Friend AnalyzerForm As dbaAnalyzer
    Friend MainMenuForm As frmMainMenu

    ''' <summary>
    ''' One reference per open screen, cleared by the menu's close handlers.
    ''' </summary>
    Friend BlocksizeDSForm As frmBlocksizeDS
    Friend BlocksizeSetForm As frmBlocksizeSet
    Friend CombineSnapsForm As frmCombSnap
    Friend ConsolidateSnapsForm As frmConsolidate
    Friend DBStatusForm As frmDBStatus
    Friend DeleteSnapshotsForm As frmDeleteSnapshots
    Friend LoadMultipleForm As frmLoadMultiple
    Friend LoadSingleForm As frmLoadSingle
    Friend Param01Form As frmParameter01
    Friend Param02Form As frmParameter02
    Friend Param03Form As frmParameter03
    Friend Param04Form As frmParameter04
    Friend Param05Form As frmParameter05
    Friend Param06Form As frmParameter06
    Friend PJMaintForm As frmPJMaint
    Friend PJRunForm As frmPJRun
    Friend PJStatusForm As frmPJStatus
    Friend SelectDatabaseForm As frmSelectDatabase
    Friend SelectDBReportForm As frmSelectDBReport
    Friend SelectMultipleForm As frmSelectMultiple
    Friend SelectSnapsForm As frmSelectSnaps
    Friend SelectStructureForm As frmSelectStructure
    Friend SetOptionsForm As frmOptions
    Friend ShowGraphForm As frmGraph
    Friend SQLConForm As frmSQLConnection
    Friend ViewDSForm As frmViewDS
    Friend ViewSetForm As frmViewSet

#End Region

#Region "Global Variables"

    ''' <summary>
    ''' Navigation flags: the mode frmSelectDatabase was opened for, and the Back / Forward / Cont
    ''' choices the menu's close handlers read.
    ''' </summary>
    Friend ViewStructure As Boolean
    Friend DatabaseGraph As Boolean
    Friend StructureGraph As Boolean
    Friend Consolidate As Boolean
    Friend ConsolidateBack As Boolean
    Friend ConsolidateForward As Boolean
    Friend SelectDBReportBack As Boolean
    Friend SelectStructBack As Boolean
    Friend ShowGraphBack As Boolean
    Friend ViewDSBack As Boolean
    Friend ViewSetBack As Boolean
    Friend GraphControl As Integer
    Friend BlocksizeReturn As Integer
    Friend Param01FormCont As Boolean
    Friend Param02FormCont As Boolean
    Friend Param03FormCont As Boolean
    Friend Param04FormCont As Boolean
    Friend Param06FormCont As Boolean

    ''' <summary>
    ''' Parameter-file builder: frmParameter01 opens ParamOutFile, frmParameter03 sets
    ''' ParameterType, frmParameter05 fills ParamTypesList and frmParameter04 writes the commands.
    ''' </summary>
    Friend ParameterType As String
    Friend ParamFileName As String
    Friend ParamFirst As Boolean
    Friend ParamOutFile As System.IO.StreamWriter
    Friend ParamOutFileOpened As Boolean
    Friend ParamTypesList As String = ""

    ''' <summary>
    ''' The snapshot numbers chosen for the current database; -1 means no snapshot of that kind.
    ''' </summary>
    Friend StatsNbr As Long = -1
    Friend PopsNbr As Long = -1
    Friend LevelsNbr As Long = -1
    Friend LoadsNbr As Long = -1
    Friend SegsNbr As Long = -1
    Friend HostName As String
    Friend DBName As String
    Friend SelectedStructNbr As Long
    Friend SelectedStructSection As Integer
    Friend StatDbsline As String
    Friend PopDbsline As String
    Friend LevelDbsline As String
    Friend LoadDbsline As String
    Friend SegDbsline As String
    Friend Elapse As String
    Friend AddressCheck As Boolean
    Friend Popgrowth As Boolean
    Friend Areagrowth As Boolean
    Friend SegGrowth As Boolean
    Friend BeginDate As Date
    Friend EndDate As Date
    Friend ReStartDate As Date
    Friend ReEndDate As Date

    ''' <summary>
    ''' Print-job state, set by RunPrintJob and read by Print_Report.
    ''' </summary>
    Friend PrintJobName As String = ""
    Friend PrintJobRequest As Boolean
    Friend ReCalcRequest As Boolean
    Friend pjHost As String
    Friend pjDatabase As String
    Friend pjPrinter As String
    Friend pjPDFdir As String
    Friend SavePrinter As String
    Friend PJtoPDF As Boolean
    Friend PDFFileBase As String
    Friend PDFFilePath As String
    Friend PDFMultiPath As String
    Friend MultiDBReps As Boolean
    Friend PJMultiDBDone As Boolean
    Friend NbrofDatabases As Integer
    Friend NbrofReports As Integer
    Friend ReportProgress As Integer
    Friend dtDatabases As New DataTable
    Friend dtDatabasesOpen As Boolean
    Friend ReportType As Integer
    Friend ReportSubType As Integer
    Friend ReportNoData As Boolean
    Friend BlankReportName As String
    Friend BlankRptLine As String
    Friend BlankReportAddInfo As String
    ''' <summary>
    ''' Indexed by report type and subtype; True while that report is open in a preview, so only
    ''' one copy of it is shown at a time.
    ''' </summary>
    Friend ReportInUse(6, 20) As Boolean
    ''' <summary>
    ''' Page margins in inches, copied from SiteInfo at start and when the options are saved.
    ''' </summary>
    Friend LeftMargin As Single
    Friend RightMargin As Single

#End Region

#Region "Fixed Values"

    ''' <summary>
    ''' Where every screen opens. A property, so that Globals.InitPoint() can be called like a
    ''' function.
    ''' </summary>
    Friend ReadOnly Property InitPoint As Point
        Get
            Return New Point(5, 5)
        End Get
    End Property

    'Identify the character to be used as the Line continuation character
    Friend ReadOnly ContinueChar As Char = "\"c

#End Region

#Region "Reports and print jobs"

    ''' <summary>
    ''' Every report Print_Report produces, as "type,subtype,class,name" with the name its log and
    ''' placeholder lines give it. The report screens list types 0 to 4 and type 6 from here, and
    ''' frmPJMaint builds a job's report lines from it.
    ''' </summary>
    Friend ReadOnly ReportList As String() = {
        "0,0,arAudit,Audit Report", "0,1,arGeneral,General Report", "0,2,arAllowedcore,Allowedcore Report",
        "0,3,arAttributes,Attributes Report", "0,4,arDSAvgWait,Dataset Average Wait Report",
        "0,5,arDSLogIO,Dataset Logical I/O Report", "0,6,arDSvsSetFinds,Dataset vs Set Finds Report",
        "0,7,arPhyvsLogIO,Physical vs Logical I/O Report", "0,8,arReblock,Reblock Report",
        "0,9,arSetAvgWait,Set Average Wait Report", "0,10,arSetLogIO,Set Logical I/O Report",
        "0,11,arPhyIO,Physical I/O Report", "0,12,arTask,Active Task Report", "0,13,arWasted,Wasted Space Report",
        "0,14,arAuditLockStats,Audit Lock Statistics", "0,15,arStructLockStats,Structure Lock Statistics",
        "1,0,arCompactDet,Compact Detail Report", "1,1,arLimitError,Limit Error Report",
        "1,2,arPerFull,Percent Full Report", "1,3,arPerDeleted,Percent Deleted Report",
        "1,4,arPopDet,Population Detail Report", "1,5,arVFDet,Variable Format Detail Report",
        "1,6,arDirectDet,Direct Detail Report", "1,7,arOrderedDet,Ordered Dataset Detail Report",
        "1,8,arRandomDet,Random Detail Report", "1,9,arISPop,I/S Set Population Report",
        "1,10,arIRPop,I/R Set Population Report", "2,0,arLevelAnal,Level Analysis Report",
        "2,1,arLevelDet,Level Detail Report", "2,2,arMaxLevel,Max Level Report", "3,0,arSetBias,Set Bias Report",
        "3,1,arSetLoading,Set Loading Report", "4,0,arPerAreasUsed,Percent Areas Used Report",
        "4,1,arDiskSegUse,Disk Segment Usage Report", "4,2,arSetLimitError,Set LimitError Report",
        "4,3,arSegLimitError,File LimitError Report", "4,4,arFileSize,File Size Report",
        "6,0,arLimitErrorM,LimitError Multi DB Report", "6,1,arPerFullM,Percent Full Multi DB Report",
        "6,2,arPerDeletedM,Percent Deleted Multi DB Report", "6,3,arSetLimitErrorM,Set LimitError Multi DB Report",
        "6,4,arVFDetM,Varible Format Detail Multi DB Report", "6,5,arCompactDetM,Compact Detail Multi DB Report",
        "6,6,arDBSize,Database Size Report", "6,7,arPerAreasUsedM,Percent Areas Used Multi DB Report",
        "6,8,arMaxLevelM,Max Levels Multi DB Report", "6,9,arSegLimitErrorM,File LimitError Multi DB Report",
        "6,10,arFileSizeM,File Size Multi DB Report"}

#End Region

End Module
