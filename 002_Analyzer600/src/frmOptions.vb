''' <summary>
''' Set Options: edits the site options that the reports and print jobs read through SiteInfo and
''' the margin globals. Save writes them to the SiteInfo XML at once, so they are kept after a
''' restart.
''' </summary>
Public Class frmOptions

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
        txtSiteName.Text = SiteInfo.SiteName
        cboPaperSize.Text = SiteInfo.PaperSize
        ckEmptyReport.Checked = SiteInfo.EmptyReport
        txtPoprptdays.Text = SiteInfo.Poprptdays.ToString
        txtLeftMargin.Text = SiteInfo.LeftMargin.ToString
        txtRightMargin.Text = SiteInfo.RightMargin.ToString
    End Sub

    Private Sub cmdSave_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdSave.LinkClicked
        ' Nothing is stored unless every number is valid, so the form stays open for correction.
        If Not IsNumeric(txtPoprptdays.Text) Or Not IsNumeric(txtLeftMargin.Text) Or Not IsNumeric(txtRightMargin.Text) Then
            MessageBox.Show("Days and margins must be numbers", "Set Options", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        SiteInfo.SiteName = txtSiteName.Text
        SiteInfo.PaperSize = cboPaperSize.Text
        SiteInfo.EmptyReport = ckEmptyReport.Checked
        SiteInfo.Poprptdays = CInt(txtPoprptdays.Text)
        SiteInfo.LeftMargin = CSng(txtLeftMargin.Text)
        SiteInfo.RightMargin = CSng(txtRightMargin.Text)
        LeftMargin = SiteInfo.LeftMargin
        RightMargin = SiteInfo.RightMargin
        MyDataSet.WriteXml(SiteInfoTitle, XmlWriteMode.WriteSchema)
        Me.Close()
    End Sub

    Private Sub cmdCancel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdCancel.LinkClicked
        Me.Close()
    End Sub

End Class
