''' <summary>
''' Chooses the type of the next command (ParameterType) and opens frmParameter04 for it, or
''' finishes the file. The menu's Param03 close handler closes ParamOutFile when the sequence ends.
''' </summary>
Public Class frmParameter03

    Private Sub frmParameter03_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
        ' Any close other than Continue ends the sequence.
        Param03FormCont = False
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        If lstTypes.SelectedIndex = -1 Then
            MessageBox.Show("You must select a Command Type", "No Command Type", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ParameterType = lstTypes.Text
        Param03FormCont = True
        MainMenuForm.Param04 = New frmParameter04
        Param04Form = MainMenuForm.Param04
        Param04Form.MdiParent = MainMenuForm.MdiParent
        Param04Form.Show()
        Me.Close()
    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        Me.Close()
    End Sub

End Class
