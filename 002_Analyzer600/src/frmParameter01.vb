''' <summary>
''' First step of Build Parameter File: names the file and opens ParamOutFile, then goes on to the
''' command choice (frmParameter03). Cancel returns to the menu without a file.
''' </summary>
Public Class frmParameter01

    Private Sub frmParameter01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
        ' Any close other than Continue ends the sequence, so the menu comes back.
        Param01FormCont = False
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim SaveDial As New SaveFileDialog
        If SaveDial.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtFileName.Text = SaveDial.FileName
        End If
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        If txtFileName.Text = "" Then
            MessageBox.Show("You must enter a Parameter File Name", "No File Name", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The file is started empty; the commands are written to it by frmParameter04.
        ParamFileName = txtFileName.Text
        ParamOutFile = New System.IO.StreamWriter(ParamFileName, False)
        ParamOutFileOpened = True
        ParamFirst = True
        Param01FormCont = True
        ' Created through the menu's WithEvents field, so Param03_FormClosed runs for it.
        MainMenuForm.Param03 = New frmParameter03
        Param03Form = MainMenuForm.Param03
        Param03Form.MdiParent = MainMenuForm.MdiParent
        Param03Form.Show()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
