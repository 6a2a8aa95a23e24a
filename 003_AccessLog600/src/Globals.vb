Imports System
Imports System.Collections
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Globalization

Namespace AccessLog_60._0
Module Globals

#Region "Global Constants"

  ''' <summary>
  ''' Version and level values are plain strings; DBBaseLevel and DBCurrentLevel hold the same
  ''' dotted four-part value here.
  ''' </summary>
  Friend Const dbaAccessVersion As String = "60.0"
  Friend Const HelpFileVersion As String = "Help Files\AccessLog600.chm"
  Friend Const AccessLogInfoFileVersion As String = "AccessLoginfo60.xml"
  Friend Const SiteInfoLevel As Integer = 1
  Friend Const DBBaseLevel As String = "15.0.0.0"
  Friend Const DBCurrentLevel As String = "15.0.0.0"
  Friend Const AccessLogProg As String = "Access Log"
  Friend Const AccessLogVersion As String = "60.0"

#End Region

#Region "Public Global Fields"

  ''' <summary>
  ''' Form references are held module-wide so code in other modules, such as the loader, can call
  ''' back into the form that started it; each stays Nothing until assigned.
  ''' </summary>
  Friend AccessForm As dbaAccess
  Friend AccessLogInfoTitle As String
  Friend AppPath As String
  Friend AutoLoadRequest As Boolean
  Friend DBConnection As SqlConnection
  Friend DBConString As String
  Friend DateType As Integer
  Friend DBLevel As String
  Friend DBList As SortedList
  Friend DMSLogFileName As String
  Friend DisplayReportError As Boolean
  ''' <summary>
  ''' InputFileName, InputReader and InputLine are the loader's shared read state: the name must be
  ''' set before FileOpen, the reader lives from FileOpen to CloseFiles, and the line holds the most
  ''' recent record read.
  ''' </summary>
  Friend InputFileName As String
  Friend InputReader As IO.StreamReader
  Friend InputLine As String
  Friend LoadSingleForm As frmLoadSingle
  Friend LoadMultipleForm As frmLoadMultiple
  Friend MainMenuForm As frmMainMenu
  Friend MyDataSet As DataSet
  Friend MyDecimalSeparator As String
  Friend NumberType As Integer
  Friend ProgramList As SortedList
  Friend ProgramHost As String
  Friend ProgramName As String
  Friend ProgNbr As Long
  Friend QryRpt1Form As frmQryRpt1
  Friend QryRpt2Form As frmQryRpt2
  Friend QryReportsForm As frmReports
  Friend SelectHostForm As frmSelectProg
  Friend QueryName As String
  Friend QryCancelIdx As Integer
  Friend QryRptCancel As Boolean
  Friend RunReportsError As Boolean
  Friend ReportNoData As Boolean
  Friend ReportSortOrder As String
  Friend ReportSubType As Integer
  Friend ReportType As Integer
  Friend ReportsForm As frmReports
  Friend RemoveFiles As Boolean
  Friend SelectedDirectory As String
  Friend SetOptionsForm As frmOptions
  Friend SQLConForm As frmSQLConnection

#End Region

#Region "Global Variables"

  ''' <summary>
  ''' Set by the header routine when an extract is already in the database or the check for it
  ''' fails, checked by the entry routine so its records are ignored, and cleared by the trailer
  ''' routine.
  ''' </summary>
  Friend SkipRecords As Boolean = False
  Friend CloseRpt1 As Boolean = False
  Friend LeftMargin As Single
  ''' <summary>
  ''' Both values are captured once when the module initializes, so a later change to the thread's
  ''' culture is not reflected here.
  ''' </summary>
  Friend MyCulture As CultureInfo = CultureInfo.CurrentCulture
  Friend MyNumberFormatInfo As NumberFormatInfo = MyCulture.NumberFormat
  ''' <summary>
  ''' Each array is declared with upper bound 19, so it holds 20 elements, indexes 0 to 19.
  ''' </summary>
  Friend QryField(19) As Integer
  Friend QryCondition(19) As Integer
  Friend QryType(19) As Integer
  Friend QryValue1(19) As String
  Friend QryValue2(19) As String
  Friend QryDateTime1(19) As Date
  Friend QryDateTime2(19) As Date
  ''' <summary>
  ''' ReportCategory and ReportNumber have 7 slots (0 to 6); ReportInUse and ReportNames are 7 by 21
  ''' grids whose first index runs over the same 0 to 6 range.
  ''' </summary>
  Friend ReportCategory(6) As String
  Friend ReportInUse(6, 20) As Boolean
  Friend ReportNames(6, 20) As String
  Friend ReportNumber(6) As Integer
  Friend RightMargin As Single
  ''' <summary>
  ''' Only the top and bottom margins get initial values; left and right start at 0 until assigned.
  ''' </summary>
  Friend TopMargin As Single = 0.5
  Friend BottomMargin As Single = 0.3
  Friend TopQueryStr As String
  Friend BasicQueryStr As String
  Friend QueryWhereStr As String
  Friend QueryOrderStr As String
  Friend QueryStr As String


#End Region

#Region "Program Classes"
  ''' <summary>
  ''' Pairs a program's number, name and host; ToString returns only the name, so a list or combo
  ''' box holding these entries displays the program name.
  ''' </summary>
  Public Class ProgEntry
    Private m_Prog_Nbr As Integer
    Private m_Prog_Name As String
    Private m_Prog_Host As String

    Public Sub New(Nbr As Integer, Name As String, Host As String)
      m_Prog_Nbr = Nbr
      m_Prog_Name = Name
      m_Prog_Host = Host

    End Sub

    Public Overrides Function ToString() As String
      Return m_Prog_Name
    End Function

    Friend Property ProgNbr As Integer
      Get
        Return m_Prog_Nbr
      End Get
      Set(Value As Integer)
        m_Prog_Nbr = Value
      End Set
    End Property

    Friend Property ProgName As String
      Get
        Return m_Prog_Name
      End Get
      Set(Value As String)
        m_Prog_Name = Value
      End Set
    End Property

    Friend Property ProgHost As String
      Get
        Return m_Prog_Host
      End Get
      Set(Value As String)
        m_Prog_Host = Value
      End Set
    End Property
  End Class
#End Region

#Region "Database Definition Class"
  ''' <summary>
  ''' Mirrors ProgEntry for databases; ToString yields the name for display, and the loader keys its
  ''' lists by that same name.
  ''' </summary>
  Public Class DBEntry
    'Object used to define the Database Names in the Database lists
    Private m_DB_Nbr As Integer
    Private m_DB_Name As String
    Private m_DB_Host As String

    Public Sub New(ByVal Nbr As Integer, ByVal Name As String, ByVal Host As String)
      m_DB_Nbr = Nbr
      m_DB_Name = Name
      m_DB_Host = Host
    End Sub

    Public Overrides Function ToString() As String
      Return m_DB_Name
    End Function

    Friend Property DBNbr As Integer
      Get
        Return m_DB_Nbr
      End Get
      Set(ByVal value As Integer)
        m_DB_Nbr = value
      End Set
    End Property

    Friend Property DBName As String
      Get
        Return m_DB_Name
      End Get
      Set(ByVal value As String)
        m_DB_Name = value
      End Set
    End Property

    Friend Property DBHost As String
      Get
        Return m_DB_Host
      End Get
      Set(ByVal value As String)
        m_DB_Host = value
      End Set
    End Property
  End Class
#End Region

#Region "ReportSortLists"

  ''' <summary>
  ''' ReadOnly module fields are set once when the module initializes and cannot be reassigned.
  ''' </summary>
  Friend ReadOnly InitPoint As New Point(5, 5)
  ''' <summary>
  ''' The Size(Point) constructor takes X as width and Y as height, so this size is 704 wide by 480
  ''' high.
  ''' </summary>
  Friend ReadOnly InitSize As New Size(New Point(704, 480))

  'Identify the character to be used as the Line continuation character
  Friend ReadOnly ContinueChar As Char = "\"c

  'Identify the Date and Time Format CodeFormat = 0 from Configuration file
  '                                             = 1 from loading Access Log
  Friend ReadOnly CodeFormat As Integer = 0
#End Region

End Module

End Namespace
