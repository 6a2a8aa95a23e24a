''' <summary>
''' Change SQL Connection: edits the connection string every database call opens (DBConString)
''' and keeps it in the SiteInfo XML.
''' </summary>
Public Class frmSQLConnection

    Private Sub frmSQLConnection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
        txtConString.Text = DBConString
    End Sub

    Private Sub cmdSave_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdSave.LinkClicked
        DBConString = txtConString.Text
        SiteInfo.DBConString = DBConString
        MyDataSet.WriteXml(SiteInfoTitle, XmlWriteMode.WriteSchema)
        Me.Close()
    End Sub

    Private Sub cmdCancel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdCancel.LinkClicked
        Me.Close()
    End Sub

End Class
