''' <summary>SMS message lookup (TXTMSG); returns the message code in SysVar.iStrData.</summary>
Public Class LookMsg
    Inherits FrmTable

    Public Sub New(ByVal cSeed As String)
        MyBase.New("SMS Message", Nothing, "", Nothing, "SELECT TXTMSGCODE, TEXTMESSAGE FROM TXTMSG ORDER BY TXTMSGCODE")
        SetLook("TXTMSGCODE", "TXTMSGCODE", cSeed)
    End Sub
End Class
