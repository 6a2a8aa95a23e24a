Namespace AccessLog_60._0
''' <summary>
''' Loads every file of a folder, or several chosen files, one after the other, each with its own
''' progress.
''' </summary>
Public Class frmLoadMultiple
    Dim BarScale As Long = 1

    Private Sub frmLoadMultiple_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Location = InitPoint
    End Sub

    ''' <summary>
    ''' Every file in the chosen folder is taken as an extract, in name order.
    ''' </summary>
    Private Sub btnFolder_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnFolder.LinkClicked
        Dim Dlg As New FolderBrowserDialog
        If Dlg.ShowDialog() = DialogResult.OK Then
            SelectedDirectory = Dlg.SelectedPath
            Dim Files() As String = IO.Directory.GetFiles(SelectedDirectory)
            Array.Sort(Files)
            ListBox1.Items.Clear()
            ListBox1.Items.AddRange(Files)
        End If
    End Sub

    Private Sub btnFiles_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnFiles.LinkClicked
        Dim Dlg As New OpenFileDialog
        Dlg.Multiselect = True
        If Dlg.ShowDialog() = DialogResult.OK Then
            ListBox1.Items.Clear()
            ListBox1.Items.AddRange(Dlg.FileNames)
        End If
    End Sub

    ''' <summary>
    ''' While MultiFileLoad is set the loader reports each file's length and progress here and
    ''' leaves the completion to this routine.
    ''' </summary>
    Private Sub btnLoad_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnLoad.LinkClicked
        MultiFileLoad = True
        For i = 0 To ListBox1.Items.Count - 1
            ListBox1.SelectedIndex = i
            InputFileName = ListBox1.Items(i)
            LoginDMS("Loading " + InputFileName)
            ProcessInput()
            ProgressBar1.Value = ProgressBar1.Maximum
            lblStatus.Text = (i + 1) & " of " & ListBox1.Items.Count & " files loaded"
        Next
        MultiFileLoad = False
    End Sub

    Friend Sub LoadData_FileLength(ByVal FileLength As Long)
        BarScale = FileLength \ Integer.MaxValue + 1
        ProgressBar1.Maximum = CInt(FileLength \ BarScale)
        ProgressBar1.Value = 0
    End Sub

    Friend Sub LoadData_Status(ByVal FilePosition As Long)
        ProgressBar1.Value = CInt(FilePosition \ BarScale)
    End Sub

    Private Sub btnReturn_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnReturn.LinkClicked
        Close()
    End Sub

End Class
End Namespace
