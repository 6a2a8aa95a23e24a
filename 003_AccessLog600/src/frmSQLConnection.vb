' Load splits the current connection string into server, database, user and password boxes. Save
' writes the edited values back through the same builder, so the running program and the settings
' file get the new string together. Cancel writes nothing.
Namespace AccessLog_60._0
''' <summary>
''' Edits the SQL Server connection string kept in the AccessLogInfo file; it takes effect for
''' every connection opened after Save.
''' </summary>
Public Class frmSQLConnection

    Private Sub frmSQLConnection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Location = InitPoint
        Dim Builder As New SqlConnectionStringBuilder(DBConString)
        txtServer.Text = Builder.DataSource
        txtDatabase.Text = Builder.InitialCatalog
        txtUser.Text = Builder.UserID
        txtPassword.Text = Builder.Password
    End Sub

    Private Sub btnSave_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnSave.LinkClicked
        ' Building on the current string, not an empty builder, keeps every keyword this form does
        ' not show unchanged.
        Dim Builder As New SqlConnectionStringBuilder(DBConString)
        Builder.DataSource = txtServer.Text
        Builder.InitialCatalog = txtDatabase.Text
        Builder.UserID = txtUser.Text
        Builder.Password = txtPassword.Text
        ' New connections read DBConString, so the change applies at once. The stored setting
        ' makes it last past a restart.
        DBConString = Builder.ConnectionString
        AccessLogInfo.SQLConString = DBConString
        AccessLogInfo.Save()
        Close()
    End Sub

    Private Sub btnCancel_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnCancel.LinkClicked
        Close()
    End Sub

End Class
End Namespace
