''' <summary>E-mail defaults (System menu): the SMTP host, port and login the program sends through.</summary>
Public Class EMailDefault
    Inherits SysDefault

    Public Sub New()
        ' The title and a list of entries go to SysDefault; each entry holds, separated by colons,
        ' the field name, its kind or width, the label and the help text.
        MyBase.New("E-Mail Defaults", { _
            "EMailServer:60:SMTP Server (Host):Outgoing mail (SMTP) server, e.g. smtp.example.com", _
            "SmTpPort:I:SMTP Port:Port of the SMTP server (0 for 25)", _
            "SmtpSSL:B:Use SSL:The SMTP server needs a secure (SSL) connection", _
            "SMTPUser:60:SMTP User:User name to log in to the SMTP server (blank: none)", _
            "SMTPPass:S:SMTP Password:Password to log in to the SMTP server", _
            "EMail:40:Company E-Mail:Company E-Mail Address", _
            "TxtEmailAddress:60:SMS (Text) Sender E-Mail:From address of text messages sent by e-mail"})
    End Sub
End Class
