' Stands in for System.Net.Mail.SmtpClient in Monitor600's Test Email (frmAlerts), compiled into it
' from here. Mono's SmtpClient throws NotImplementedException when UseDefaultCredentials is set;
' this one sends through Mono's own client, and True sends without credentials, which is what
' default credentials amount to on a server that asks for none.
Public Class SmtpClient
    Inherits Net.Mail.SmtpClient

    Public Sub New(ByVal host As String)
        MyBase.New(host)
    End Sub

    Public Shadows WriteOnly Property UseDefaultCredentials As Boolean
        Set(ByVal value As Boolean)
            If value Then Credentials = Nothing
        End Set
    End Property
End Class
