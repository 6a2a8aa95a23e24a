Namespace AccessLog_60._0
''' <summary>
''' The program's settings: row 0 of table "AccessLogInfo" in MyDataSet, kept in the file
''' AccessLogInfoTitle beside the exe.
''' </summary>
Friend Class AccessLogInfo

  ''' <summary>
  ''' Reads the file; on the first start, when there is none, writes one holding the defaults. The
  ''' connection string is then copied to DBConString, which every SQL command opens.
  ''' </summary>
  Friend Shared Sub Open()
    MyDataSet = New DataSet("AccessLog")
    If IO.File.Exists(AccessLogInfoTitle) Then
      MyDataSet.ReadXml(AccessLogInfoTitle)
    Else
      Dim t As DataTable = MyDataSet.Tables.Add("AccessLogInfo")
      t.Columns.Add("SQLConString", GetType(String))
      t.Columns.Add("TransactionCount", GetType(Integer))
      ' A TransactionCount of 0 puts no row limit on the query reports.
      t.Rows.Add("Data Source=localhost;Initial Catalog=AccessLog;User ID=dba;Password=dba", 0)
      Save()
    End If
    DBConString = SQLConString
  End Sub

  ''' <summary>
  ''' The schema is written with the data so the column types come back when the file is read.
  ''' </summary>
  Friend Shared Sub Save()
    MyDataSet.WriteXml(AccessLogInfoTitle, XmlWriteMode.WriteSchema)
  End Sub

  Friend Shared Property SQLConString As String
    Get
      Return MyDataSet.Tables("AccessLogInfo").Rows(0)("SQLConString")
    End Get
    Set(ByVal Value As String)
      MyDataSet.Tables("AccessLogInfo").Rows(0)("SQLConString") = Value
    End Set
  End Property

  ''' <summary>
  ''' Row limit of the query reports ("SELECT TOP n"); zero or less means none.
  ''' </summary>
  Friend Shared Property TransactionCount As Integer
    Get
      Return MyDataSet.Tables("AccessLogInfo").Rows(0)("TransactionCount")
    End Get
    Set(ByVal Value As Integer)
      MyDataSet.Tables("AccessLogInfo").Rows(0)("TransactionCount") = Value
    End Set
  End Property

End Class
End Namespace
