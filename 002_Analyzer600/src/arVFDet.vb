Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Viewer.Win
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms

''' <summary>
''' Each structure group gets one header row of projections computed from the current record's
''' fields, then one detail row per record type bound straight to the data table. ReportStart runs
''' first and must set DataSource, or no section gets data.
''' </summary>
Public Class arVFDet

    Dim cn As SqlConnection
    Dim dr As SqlDataReader
    ''' <summary>
    ''' Filled once in ReportStart and then used as the report's DataSource.
    ''' </summary>
    Dim dt As New DataTable
    Dim cmd As SqlCommand

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub arVFDet_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Me.ReportStart

        ' The connection is opened outside the Try, so an open failure is not caught by the
        ' handler below.
        cn = New SqlConnection(DBConString)
        cn.Open()

        cmd = New SqlCommand("RptVFDet", cn)
        With cmd
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add("@DBNbr", SqlDbType.BigInt).Value = PopsNbr
        End With
        Try
            'populate dataset
            dr = cmd.ExecuteReader
            ' With no rows, ReportNoData is set and the report cancelled. Exit Sub skips binding
            ' and page setup.
            If Not dr.HasRows Then
                ReportNoData = True
                Me.Cancel()
                Exit Sub
            End If
            dt.Load(dr)
        Catch ex As Exception
            ' After an error the message is shown and the report is cancelled as one without data.
            MessageBox.Show(ex.ToString)
            ReportNoData = True
            Me.Cancel()
            Exit Sub
        Finally
            ' The rows are in dt, so the connection goes back to the pool on every path.
            cn.Close()
        End Try

        Me.DataSource = dt

        ' Any value other than "US" selects 8.3 by 11.7 inch paper.
        If SiteInfo.PaperSize = "US" Then   'US
            Me.PageSettings.PaperHeight = 11
            Me.PageSettings.PaperWidth = 8.5
        Else
            Me.PageSettings.PaperHeight = 11.7
            Me.PageSettings.PaperWidth = 8.3
        End If
        Me.PageSettings.Margins.Right = RightMargin
        Me.PageSettings.Margins.Left = LeftMargin
    End Sub

    Private Sub StructNameHdr_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles StructNameHdr.Format
        Dim TotalRecs As Long   'total records deleted+unused+unallocated
        Dim FileSize As Long    'total file size

        Dim TotalAvg As Long
        Dim TotalMin As Long
        Dim TotalMax As Long
        Dim PopRemaining As Single

        ' Deleted, unused and unallocated slots are summed. The first and third values go through
        ' CInt, so counts past the Integer range throw OverflowException.
        TotalRecs = CInt(Me.Fields("Pop_Deleted_Records").Value) + CLng(Me.Fields("Pop_Unused_Records").Value) + _
                        CInt(Me.Fields("Pop_Unallocated_Records").Value)

        ' For example, 200 slots of 40 bytes give a FileSize of 8000.
        FileSize = TotalRecs * CLng(Me.Fields("Pvft_Recordsize").Value)

        ' When the size is nonzero, Int truncates FileSize divided by it: 8000 / 32 gives 250
        ' records remaining. A zero size falls back to the raw slot count, which avoids dividing
        ' by zero.
        If (CInt(Me.Fields("Pvf_ActAvgRecsize").Value) <> 0) Then
            Me.Field11.Value = Int((FileSize / CInt(Me.Fields("Pvf_ActAvgRecsize").Value)))
            TotalAvg = CInt(Int((FileSize / CInt(Me.Fields("Pvf_ActAvgRecsize").Value))))
        Else
            Me.Field11.Value = TotalRecs
            TotalAvg = CInt(TotalRecs)
        End If

        If (CInt(Me.Fields("Pvf_ActMinRecsize").Value) <> 0) Then
            Me.Field12.Value = Int((FileSize / CInt(Me.Fields("Pvf_ActMinRecsize").Value)))
            TotalMin = CInt(Int((FileSize / CInt(Me.Fields("Pvf_ActMinRecsize").Value))))
        Else
            Me.Field12.Value = TotalRecs
            TotalMin = CInt(TotalRecs)
        End If

        If (CInt(Me.Fields("Pvf_ActMaxRecsize").Value) <> 0) Then
            Me.Field13.Value = CInt(Int((FileSize / CInt(Me.Fields("Pvf_ActMaxRecsize").Value))))
            TotalMax = CInt(Int((FileSize / CInt(Me.Fields("Pvf_ActMaxRecsize").Value))))
        Else
            Me.Field13.Value = TotalRecs
            TotalMax = CInt(TotalRecs)
        End If

        ' Null or non-positive growth leaves all three days-left boxes blank. Otherwise each is
        ' the remaining count over daily growth, so 250 at 5 per day gives 50.
        If Not IsDBNull(Me.Fields("Pg_Growth").Value) Then
            If CSng(Me.Fields("Pg_Growth").Value) > 0 Then
                'calc pop remaing and nbr days
                Me.Field14.Value = Int(TotalAvg / CSng(Me.Fields("Pg_Growth").Value))
                Me.Field15.Value = Int(TotalMin / CSng(Me.Fields("Pg_Growth").Value))
                Me.Field16.Value = Int(TotalMax / CSng(Me.Fields("Pg_Growth").Value))
            Else
                Me.Field14.Value = ""
                Me.Field15.Value = ""
                Me.Field16.Value = ""
            End If
        Else
            Me.Field14.Value = ""
            Me.Field15.Value = ""
            Me.Field16.Value = ""
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' Both values are shared state and are refreshed on every page.
        txtDBStatusLine.Value = PopDbsline
        txtNbrDays.Value = SiteInfo.Poprptdays
    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' The print time uses the current culture's default format.
        txtDate.Value = Now.ToString
        txtSiteName.Value = SiteInfo.SiteName
    End Sub
End Class
