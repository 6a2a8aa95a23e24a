Imports System.ComponentModel
Imports System.Data.SqlClient

''' <summary>
''' Two event paths work together: ReportStart loads every row once into dt, then Detail_Format runs
''' per row and fills the unbound columns from that row's bound values and its overhead words.
''' </summary>
Public Class arWasted
    Dim cn As SqlConnection
    Dim dr As SqlDataReader
    Dim dt As New DataTable
    Dim cmd As SqlCommand
    ReadOnly MAX_BLOCKS As Integer = 90
    Dim Recordsize_Words As Long
    Dim Blocksize_Words As Long
    Dim Blocksize_Segments As Long
    Dim Least_Wasted_Space As Integer
    Dim Least_Wasted_Block As Integer


    Private Sub arWasted_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' The connection opened here is closed once the reader is drained into dt, or on the
        ' early exits.
        cn = New SqlConnection(DBConString)
        cn.Open()
        cmd = New SqlCommand("RptWasted", cn)
        With cmd
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add("@DBNbr", SqlDbType.BigInt).Value = StatsNbr
            .Parameters.Add("@PopDBNbr", SqlDbType.BigInt).Value = PopsNbr
            .Parameters.Add("@LoadDBNbr", SqlDbType.BigInt).Value = LoadsNbr
        End With
        Try
            dr = cmd.ExecuteReader()
            ' With no rows, the report is flagged through ReportNoData and cancelled before any
            ' DataSource is bound.
            If Not dr.HasRows() Then
                ReportNoData = True
                Me.Cancel()
                Exit Sub
            End If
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
        ' Any PaperSize other than "US" gets the 11.7 by 8.3 inch page size instead of letter.
        If SiteInfo.PaperSize = "US" Then
            Me.PageSettings.PaperHeight = 11.0
            Me.PageSettings.PaperWidth = 8.5
        Else
            Me.PageSettings.PaperHeight = 11.7
            Me.PageSettings.PaperWidth = 8.3
        End If
        Me.PageSettings.Margins.Right = RightMargin
        Me.PageSettings.Margins.Left = LeftMargin
    End Sub
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim Avg_BlockSize As Long
        ' The array runs 0 to MAX_BLOCKS; index 0 is never filled, so entry i holds the waste for
        ' blocking factor i.
        Dim RowSize(MAX_BLOCKS) As Integer
        Dim i As Integer
        Dim flag As Long
        Dim W As Integer
        Dim entries As Long
        Dim high_wnd As Integer
        Dim low_wnd As Integer
        Dim wnd_size As Integer
        Dim factor As Single
        Dim pop As Long
        Dim est_entries As Integer
        Dim remainder As Long
        Dim minincwnd As Double
        Try
            ' The computed columns start blank, so a row that fails part way shows no values of the
            ' row before.
            ctlBase.Value = ""
            ctlBasesize.Value = ""
            ctlIncrement.Value = ""
            ctlIncrementsize.Value = ""
            ctlMinEntries.Value = ""
            ctlMinSize.Value = ""

            ' Both values are reset for every row; 30 can never be reached by a real waste, so the
            ' first factor always sets them.
            Least_Wasted_Space = 30
            Least_Wasted_Block = 0
            entries = MAX_BLOCKS

            'Calculate Record, Block Size and Wasted Space for each possible blocking factor  
            For i = 1 To MAX_BLOCKS
                Avg_BlockSize = CLng(ctlRecSize.Value) * i
                ' The same overhead (2 for "S" types, 1 for AddressCheck, 1 for a checksum) is
                ' added again for base size and minimum size, so all three places must change
                ' together.
                If CStr(ctlStructType.Value) = "S" Then
                    Avg_BlockSize = Avg_BlockSize + 2
                End If
                If AddressCheck Then
                    Avg_BlockSize = Avg_BlockSize + 1
                End If
                If Fields("Phy_StructChecksum").Value Then
                    Avg_BlockSize = Avg_BlockSize + 1
                End If
                ' Waste is the gap up to the next multiple of 30. For example, record size 7 on an
                ' "S" structure with no other overhead gives 9 at factor 1 (waste 21) and 30 at
                ' factor 4 (waste 0).
                W = Avg_BlockSize Mod 30
                If W <> 0 Then
                    W = 30 - W
                End If
                ' The strict comparison keeps the smallest factor that reaches the least waste.
                If W < Least_Wasted_Space Then
                    Least_Wasted_Space = W
                    Least_Wasted_Block = i
                End If
                RowSize(i) = W

            Next i
            flag = 1
            ' The first factor with the least waste becomes high_wnd and the second becomes
            ' low_wnd; if no second one occurs up to MAX_BLOCKS, low_wnd keeps its default of 0.
            ' In the example these are 4 and 34, giving an increment of 30 records.
            For i = 1 To MAX_BLOCKS
                If RowSize(i) = Least_Wasted_Space Then
                    If flag = 2 Then
                        low_wnd = i
                        Exit For
                    End If
                    If flag = 1 Then
                        flag = flag + 1
                        high_wnd = i
                    End If
                End If
            Next

            wnd_size = low_wnd - high_wnd
            ctlBase.Value = high_wnd
            W = high_wnd * CInt(ctlRecSize.Value)
            If CStr(ctlStructType.Value) = "S" Then
                W = W + 2
            End If
            If AddressCheck Then
                W = W + 1
            End If
            If Fields("Phy_StructChecksum").Value Then
                W = W + 1
            End If
            ctlBasesize.Value = W
            ctlIncrement.Value = wnd_size
            ' The increment size carries no overhead, because the overhead is counted once in the
            ' base.
            ctlIncrementsize.Value = wnd_size * CInt(ctlRecSize.Value)
            If CStr(ctlStructType.Value) = "S" And Not IsDBNull(Fields("Load_DASDL_Loadfactor").Value) And Not IsDBNull(Fields("Pop_DASDL_Population").Value) Then
                factor = CInt(Fields("Load_DASDL_Loadfactor").Value)
                factor = factor / 100
                pop = Fields("Pop_DASDL_Population").Value
                ' Int floors. For example, a population of 1,000,000 with load factor 50 gives a
                ' cube root of 100 divided by 0.5, which is 200.
                est_entries = Int(pop ^ (1 / 3) / factor)
                If est_entries < high_wnd Then
                    est_entries = high_wnd
                Else
                    ' Rounds up to high_wnd plus whole increments. Here (200-4)/30 is 6.53, which
                    ' becomes 7, so the result is 4+7*30=214 entries, and the size is
                    ' 214*7+2=1500, a multiple of 30.
                    minincwnd = est_entries - high_wnd
                    minincwnd = minincwnd / wnd_size
                    If minincwnd > Int(minincwnd) Then
                        remainder = Int(minincwnd) + 1
                    Else
                        remainder = Int(minincwnd)
                    End If
                    est_entries = high_wnd + remainder * wnd_size

                End If

                ctlMinEntries.Value = est_entries
                ctlMinSize.Value = est_entries * CInt(ctlRecSize.Value)
                If CStr(ctlStructType.Value) = "S" Then
                    ctlMinSize.Value = CInt(ctlMinSize.Value) + 2
                End If
                If AddressCheck Then
                    ctlMinSize.Value = CInt(ctlMinSize.Value) + 1
                End If
                If Fields("Phy_StructChecksum").Value Then
                    ctlMinSize.Value = CInt(ctlMinSize.Value) + 1
                End If
            Else
                ctlMinEntries.Value = ""
                ctlMinSize.Value = ""
            End If

        Catch ex As Exception
            ' On error the row is still printed with the values this row already set.
            LoginDMS("ERROR - " & ex.ToString)
        End Try
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        txtDBStatusLine.Value = StatDbsline
        txtElapse.Value = Elapse
    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        txtDate.Value = Now.ToString
        txtSiteName.Value = SiteInfo.SiteName
    End Sub
End Class
