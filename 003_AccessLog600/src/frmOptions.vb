Namespace AccessLog_60._0
''' <summary>
''' Edits the settings in the AccessLogInfo file other than the SQL connection.
''' </summary>
Public Class frmOptions

    Private Sub frmOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Location = InitPoint
        nudTransCount.Value = AccessLogInfo.TransactionCount
    End Sub

    Private Sub btnSave_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnSave.LinkClicked
        AccessLogInfo.TransactionCount = CInt(nudTransCount.Value)
        AccessLogInfo.Save()
        Close()
    End Sub

    Private Sub btnCancel_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnCancel.LinkClicked
        Close()
    End Sub

End Class
End Namespace
