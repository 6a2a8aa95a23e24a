''' <summary>
''' Picks the structure types for a RESTRICT line; OK puts them into ParamTypesList, which
''' frmParameter04 writes.
''' </summary>
Public Class frmParameter05

    Private Sub frmParameter05_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim TypeNames As New List(Of String)
        For Each TypeName As Object In clbTypes.CheckedItems
            TypeNames.Add(TypeName.ToString)
        Next
        ParamTypesList = String.Join(", ", TypeNames)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
