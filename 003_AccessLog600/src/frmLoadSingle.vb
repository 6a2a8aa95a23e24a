Namespace AccessLog_60._0
''' <summary>
''' Loads one extract file chosen by the user (LoadProgram.LoadData) and shows its progress.
''' </summary>
Public Class frmLoadSingle
    ''' <summary>
    ''' Bytes per progress step, so that a file longer than the progress bar's Integer range fits.
    ''' </summary>
    Dim BarScale As Long = 1

    ''' <summary>
    ''' LoadData opens the file dialog, so it runs once this form is on screen; it closes the form
    ''' when no file is chosen.
    ''' </summary>
    Private Sub frmLoadSingle_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LoadData()
    End Sub

    Private Sub frmLoadSingle_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Location = InitPoint
    End Sub

    Friend Sub LoadData_FileLength(ByVal FileLength As Long)
        BarScale = FileLength \ Integer.MaxValue + 1
        ProgressBar1.Maximum = CInt(FileLength \ BarScale)
        ProgressBar1.Value = 0
        lblStatus.Text = "Loading ..."
        Refresh()
    End Sub

    ''' <summary>
    ''' The loader passes the reader's byte position, which never passes the file's length. The bar
    ''' is painted at once, because the single-file loop lets messages through only every 1000 lines.
    ''' </summary>
    Friend Sub LoadData_Status(ByVal FilePosition As Long)
        ProgressBar1.Value = CInt(FilePosition \ BarScale)
        ProgressBar1.Update()
    End Sub

    Friend Sub LoadData_Completed()
        ProgressBar1.Value = ProgressBar1.Maximum
        lblStatus.Text = "Load Complete"
    End Sub

    Private Sub btnReturn_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnReturn.LinkClicked
        Close()
    End Sub

End Class
End Namespace
