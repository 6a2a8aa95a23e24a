''' <summary>
''' Plain screen: no line of the program tells what it does, so it holds only what its callers
''' use.
''' Back returns to the selection screen it came from; Main Menu returns to the menu.
''' </summary>
Public Class frmGraph

    Private Sub frmGraph_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
    End Sub

    Private Sub cmdBack_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdBack.LinkClicked
        ShowGraphBack = True
        Me.Close()
    End Sub

    Private Sub cmdMainMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdMainMenu.LinkClicked
        ShowGraphBack = False
        Me.Close()
    End Sub

End Class
