''' <summary>SMS (text) messages (TXTMSG) picked by code in FrmCorrespond, opened from Tables.</summary>
Public Class FrmTxtMsg
    Inherits FrmTable

    Public Sub New()
        MyBase.New("SMS Message", SysVar.TTxtMsgTable, "TXTMSG_TXTMSGCODE", {"TXTMSGCODE:20:Message Code", "TEXTMESSAGE:T:Text Message"}, "SELECT TXTMSGCODE, TEXTMESSAGE FROM TXTMSG ORDER BY TXTMSGCODE")
    End Sub
End Class
