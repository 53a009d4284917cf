''' <summary>
''' Texts, e-mails and notes sent to customer cCust (CUSTMSG), newest first. Send Text opens
''' FrmCorrespond set to SMS TEXT; a message on the list is only viewed.
''' </summary>
Public Class FrmText
    Inherits FrmTable

    Private cCustId As String

    Public Sub New(ByVal cCust As String)
        MyBase.New("Customer Correspondence", SysVar.TCustMsgTable, "CUSTMSG_CUSTMSGID", {"CUSTMSGID:L:Message No.", "MSGDATE:D:Date", "MSGTYPE:20:Type", "MSGTEXT:T:Message"}, "SELECT CUSTMSGID, MSGDATE, MSGTYPE, MSGTEXT FROM CUSTMSG WHERE CUST_ID = @P ORDER BY MSGDATE DESC")
        SetParent("CUST_ID", cCust)
        nRight = SysVar.CUSTOMER_MAINTENANCE
        cCustId = cCust.ToString.Trim
        btnAdd.Visible = False : btnEdit.Visible = False
        AddButton("&Send Text", "Send an SMS Text to the Customer", AddressOf btnSend_Click)
    End Sub

    Protected Overrides Function NewEditor(ByVal cKey As String, ByVal cMode As String) As EditTable
        Return MyBase.NewEditor(cKey, "VIEW")
    End Function

    Private Sub FrmText_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = "Send SMS (Text) - " & cCustId & "  " & SysFunc.GetCustomerName(cCustId)
    End Sub

    Private Sub btnSend_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim fText As New FrmCorrespond(cCustId, 0, "ADD")
        AddHandler fText.Shown, Sub() fText.CmbMsgType.SelectedIndex = fText.CmbMsgType.FindStringExact("SMS TEXT")
        If fText.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then OpenDatabases()
        fText.Dispose()
    End Sub
End Class
