Imports System.IO

''' <summary>
''' Start-up, the log file, the status line and the file dialogs shared by the screens; other
''' modules call these as Utilities.X or unqualified.
''' </summary>
Module Utilities

    ''' <summary>
    ''' Runs once before the splash. Reads the SiteInfo XML into MyDataSet; on a first start the
    ''' file does not exist yet, so it is created with the default options.
    ''' </summary>
    Friend Sub InitializeAnalyzer()
        AppPath = My.Application.Info.DirectoryPath & "\"
        SiteInfoTitle = AppPath & SiteInfoFileVersion
        DMSLogFileName = AppPath & DMSLogFileVersion
        MyDataSet = New DataSet
        If My.Computer.FileSystem.FileExists(SiteInfoTitle) Then
            MyDataSet.ReadXml(SiteInfoTitle)
        Else
            SiteInfo.CreateDefaults()
            MyDataSet.WriteXml(SiteInfoTitle, XmlWriteMode.WriteSchema)
        End If
        DBConString = SiteInfo.DBConString
        LeftMargin = SiteInfo.LeftMargin
        RightMargin = SiteInfo.RightMargin
        LoginDMS(AnalyzerProg & " " & AnalyzerVersion & " Started")
    End Sub

    ''' <summary>
    ''' Appends one line, led by the date and time, to the log file that View Log shows.
    ''' </summary>
    Friend Sub LoginDMS(ByVal LogMsg As String)
        File.AppendAllText(DMSLogFileName, Format(Now, "yyyy-MM-dd HH:mm:ss") & " " & LogMsg & vbCrLf)
    End Sub

    ''' <summary>
    ''' Empties the log file; it stays in place for the next LoginDMS.
    ''' </summary>
    Friend Sub ClearLogFile()
        File.WriteAllText(DMSLogFileName, "")
    End Sub

    ''' <summary>
    ''' Writes the status bar line of the main window; an empty string clears it.
    ''' </summary>
    Friend Sub DisplayStatusLine(ByVal StatusMsg As String)
        AnalyzerForm.StatusBarPanel1.Text = StatusMsg
    End Sub

    ''' <summary>
    ''' Lets the user pick several files at once. Returns their full paths, or an empty array when
    ''' the dialog is cancelled.
    ''' </summary>
    Friend Function GetMultiFileNames() As String()
        Dim FOpenDlg As New OpenFileDialog()
        FOpenDlg.Multiselect = True
        If FOpenDlg.ShowDialog() = DialogResult.OK Then
            Return FOpenDlg.FileNames
        End If
        Return New String() {}
    End Function

#Region " Report banners and growth (issue 10) "

    ' Sets StatDbsline (and Elapse, AddressCheck) for StatsNbr (issue 10).
    Friend Sub GetStatFields()
    End Sub

    ' Sets PopDbsline for PopsNbr (issue 10).
    Friend Sub GetPopFields()
    End Sub

    ' Sets LevelDbsline for LevelsNbr (issue 10).
    Friend Sub GetLevelFields()
    End Sub

    ' Sets LoadDbsline for LoadsNbr (issue 10).
    Friend Sub GetLoadFields()
    End Sub

    ' Sets SegDbsline for SegsNbr (issue 10).
    Friend Sub GetSegFields()
    End Sub

    ' Population growth of the current database; sets Popgrowth (issue 10).
    Friend Sub GetPopGrow()
    End Sub

    ' Area growth of the current database; sets Areagrowth (issue 10).
    Friend Sub GetAreaGrow()
    End Sub

    ' File growth of the current database; sets SegGrowth (issue 10).
    Friend Sub GetSegGrow()
    End Sub

    ' Population growth across databases (issue 10).
    Friend Sub GetMultiPopGrow()
    End Sub

    ' Set growth across databases (issue 10).
    Friend Sub GetMultiSetGrow()
    End Sub

    ' File growth across databases (issue 10).
    Friend Sub GetMultiSegGrow()
    End Sub

#End Region

End Module
