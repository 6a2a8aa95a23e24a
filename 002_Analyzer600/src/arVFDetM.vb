Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Data.SqlClient

''' <summary>
''' Runs the RptVFDetM stored procedure once at report start, loads the rows into an in-memory
''' DataTable and binds the report to it, then sets paper size and side margins from site settings.
''' Rows are grouped by database name plus host name, then by structure name. Each structure header
''' works out the records that still fit at the average, minimum and maximum record sizes, and the
''' days left at the daily growth rate. Page header and footer format handlers fill in site values.
''' </summary>
Public Class arVFDetM
    Dim cn As SqlConnection
    Dim dr As SqlDataReader
    Dim dt As New DataTable
    Dim cmd As SqlCommand

    Private Sub arVFDetM_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        cn = New SqlConnection(DBConString)
        cn.Open()
        cmd = New SqlCommand("RptVFDetM", cn)
        With cmd
            .CommandType = CommandType.StoredProcedure
        End With
        Try
            dr = cmd.ExecuteReader
            ' An empty result cancels the report before DataSource, paper size and margins are
            ' assigned.
            If Not dr.HasRows Then
                ReportNoData = True
                Me.Cancel()
                Exit Sub
            End If
            ' Load reads the whole result set, so later sections read from the table, not from the
            ' open reader.
            dt.Load(dr)


        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            ReportNoData = True
            Me.Cancel()
            Exit Sub
        Finally
            cn.Close()
        End Try

        Me.DataSource = dt
        ' Any PaperSize value other than "US" gets the 8.3 by 11.7 inch size.
        If SiteInfo.PaperSize = "US" Then
            Me.PageSettings.PaperHeight = 11
            Me.PageSettings.PaperWidth = 8.5
        Else
            Me.PageSettings.PaperHeight = 11.7
            Me.PageSettings.PaperWidth = 8.3
        End If
        Me.PageSettings.Margins.Right = RightMargin
        Me.PageSettings.Margins.Left = LeftMargin

    End Sub


    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

    End Sub


    Private Sub StructNameHdr_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles StructNameHdr.Format
        Dim RecsUsed As Double, SpaceUsed As Double, AvgRemRecs As Long, MinRemRecs As Long, MaxRemRecs As Long

        ' Adds the deleted, unused and unallocated record counts, and SpaceUsed converts that
        ' count to space at Pvft_Recordsize. Example: 100 records at size 40 give 4000; at an
        ' average size of 30, Int(4000/30) gives 133 records remaining.
        RecsUsed = CLng(Fields("Pop_Deleted_Records").Value) + CLng(Fields("Pop_Unused_Records").Value) + CLng(Fields("Pop_Unallocated_Records").Value)
        SpaceUsed = RecsUsed * CLng(Fields("Pvft_Recordsize").Value)
        ' A zero size would divide by zero, so the raw record count is shown instead; the minimum
        ' and maximum blocks below do the same.
        If Not CSng(Fields("Pvf_ActAvgRecsize").Value) = 0 Then
            Field11.Value = Int(SpaceUsed / CSng(Fields("Pvf_ActAvgRecsize").Value))
            AvgRemRecs = Int(SpaceUsed / CSng(Fields("Pvf_ActAvgRecsize").Value))
        Else
            Field11.Value = RecsUsed
            AvgRemRecs = RecsUsed
        End If

        If Not CLng(Fields("Pvf_ActMinRecsize").Value) = 0 Then
            Field12.Value = Int(SpaceUsed / CLng(Fields("Pvf_ActMinRecsize").Value))
            MinRemRecs = Int(SpaceUsed / CLng(Fields("Pvf_ActMinRecsize").Value))
        Else
            Field12.Value = RecsUsed
            MinRemRecs = RecsUsed
        End If
        If Not CLng(Fields("Pvf_ActMaxRecsize").Value) = 0 Then
            Field13.Value = Int(SpaceUsed / CLng(Fields("Pvf_ActMaxRecsize").Value))
            MaxRemRecs = Int(SpaceUsed / CLng(Fields("Pvf_ActMaxRecsize").Value))
        Else
            Field13.Value = RecsUsed
            MaxRemRecs = RecsUsed
        End If

        ' Days left are blank when growth is null or not positive. Example: 133 records at a
        ' growth of 2.5 per day gives Int(53.2), which is 53 days.
        If IsDBNull(Fields("Pg_Growth").Value) Then
            Field14.Value = ""
            Field15.Value = ""
            Field16.Value = ""

        Else
            If CSng(Fields("Pg_Growth").Value) > 0 Then
                Field14.Value = Int(AvgRemRecs / CSng(Fields("Pg_Growth").Value))
                Field15.Value = Int(MinRemRecs / CSng(Fields("Pg_Growth").Value))
                Field16.Value = Int(MaxRemRecs / CSng(Fields("Pg_Growth").Value))
            Else
                Field14.Value = ""
                Field15.Value = ""
                Field16.Value = ""
            End If

        End If

    End Sub

    Private Sub ghDBHost_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ghDBHost.Format
        ' Replaces the Pm_DBName binding with the database name, the snapshot time and the host.
        Field34.Value = CStr(Fields("Pm_DBName").Value) & " on " & CStr(Fields("Pm_DateTime").Value) & ", Host is " & CStr(Fields("Pm_HostName").Value)

    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        txtDate.Value = Now.ToString
        txtSiteName.Value = SiteInfo.SiteName
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        txtNbrDays.Value = SiteInfo.Poprptdays
    End Sub

End Class
