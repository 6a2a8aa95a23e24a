' Opens the AccessLog query reports in a print preview. RunReports picks the report from
' Globals.ReportType and ReportSubType, and refuses one whose ReportInUse slot is already set. Any
' exception is written to the log and flagged in RunReportsError instead of reaching the caller.
' Each report gets a new report object and a new preview form under the main menu's MDI parent.
Namespace AccessLog_60._0
Friend Module ReportModule
    Dim RptLine As String
    Friend Sub RunReports()
        Dim ReportType As Integer
        ' Reset first, so the flag tells only about this call.
        Globals.RunReportsError = False
        Try
            ReportType = Globals.ReportType
            ' Only type 0 with subtype 0 or 1 opens anything; any other pair does nothing and
            ' leaves the error flag False.
            Select Case ReportType
                Case 0
                    Select Case Globals.ReportSubType
                        Case 0
                            If Globals.ReportInUse(Globals.ReportType, Globals.ReportSubType) Then
                                MsgBox("Report is already Open" & vbCrLf & "Please Close", MsgBoxStyle.OkOnly, "Report Already Open")
                            Else
                                QueryReport1()
                            End If

                        Case 1
                            If Globals.ReportInUse(Globals.ReportType, Globals.ReportSubType) Then
                                MsgBox("Report is already Open" & vbCrLf & "Please Close", MsgBoxStyle.OkOnly, "Report Already Open")
                            Else
                                QueryReport2()
                            End If

                    End Select
            End Select
        Catch ex As Exception
            Utilities.ExceptionLogger(ex)
            Globals.RunReportsError = True
        End Try
    End Sub

    Public Sub QueryReport1()
        Dim rpt = New arQueryReport1()
        Dim frm = New frmPrintPreview()
        frm.MdiParent = Globals.MainMenuForm.MdiParent
        ' The report is loaded into the viewer before the form is shown.
        frm.rptViewer.LoadDocument(rpt)
        frm.Show()
    End Sub

    Public Sub QueryReport2()
        Dim rpt = New arQueryReport2()
        Dim frm = New frmPrintPreview()
        frm.MdiParent = Globals.MainMenuForm.MdiParent
        frm.rptViewer.LoadDocument(rpt)
        frm.Show()
    End Sub
End Module
End Namespace
