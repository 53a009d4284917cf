' Records one piece of customer correspondence (an SMS text, an e-mail or a note) and can also
' show an existing record read-only when the mode is VIEW. On load, LoadMsgDisplayData fills the
' contact labels from the customer table and works out the SMS address parts cCellNum and
' cCellServer. The send routines read those fields, so loading must happen before sending.
' btnSend_Click checks the contact data for the chosen type, asks the user to confirm, and sends
' through SMTP. Only when the send succeeds, or for a Notes save, does it insert a new customer
' message row. The new row id goes back to the caller through SysVar.iRetNum, and a successful
' save sets DialogResult to OK.
#Region "Imports"
Imports System.Net.Mail    ' Email Client Support Add to Form 
#End Region

Public Class FrmCorrespond

#Region "Variables"
    ''' <summary>
    ''' Customer key, trimmed and upper-cased in the constructor; it is used for the customer lookup
    ''' and written into every saved message row.
    ''' </summary>
    Private cCustId As String
    ''' <summary>
    ''' Id of an existing message to display; zero or less loads nothing. It is also what
    ''' SysVar.iRetNum holds when no new row is saved.
    ''' </summary>
    Private nCustMsgId As Long
    ''' <summary>
    ''' "VIEW" makes the form read-only; any other value allows sending or saving.
    ''' </summary>
    Private cMode As String
    ''' <summary>
    ''' Carrier gateway domain appended to the cell number for SMS; it is kept only when it begins
    ''' with "@" and is otherwise emptied, which blocks SMS sending.
    ''' </summary>
    Private cCellServer As String
    ''' <summary>
    ''' Local part of the SMS address; LoadMsgDisplayData clears it, together with cCellServer, when
    ''' it has four characters or fewer.
    ''' </summary>
    Private cCellNum As String
    ''' <summary>
    ''' Set by SendSMSText when any chunk fails to send; SetupSMSText returns its negation, so a
    ''' single failed chunk makes the whole send report failure.
    ''' </summary>
    Private bSMSFailed As Boolean
#End Region

#Region "Class Routines"
    ''' <summary>
    ''' Mode and customer key are normalised here so later checks such as cMode = "VIEW" work
    ''' whatever casing or padding the caller passes.
    ''' </summary>
    Public Sub New(ByVal cCust As String, ByVal nId As Long, ByVal cM As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cCustId = cCust.ToString.Trim.ToUpper
        cMode = cM.ToString.Trim.ToUpper
        nCustMsgId = nId

    End Sub

    Private Sub LookSMS()

        ' Resets the shared return slot so a value left over from an earlier lookup cannot be
        ' copied into the code box.
        SysVar.iStrData = " "

        Dim mLook As New ALRORIA.LookMsg(txtTxtMsgCode.Text.ToString)
        If mLook.ShowDialog() = DialogResult.OK Then
            ' The chosen code comes back through SysVar.iStrData. Setting Text from code does not
            ' load the message body; that happens in txtTxtMsgCode_Validating when the box loses
            ' focus.
            txtTxtMsgCode.Text = SysVar.iStrData.ToString()
        End If
        mLook.Dispose()

    End Sub

    Private Sub LoadMsgDisplayData()

        ' Both SMS fields start empty, so an unknown customer or a missing provider leaves SMS
        ' sending blocked in btnSend_Click.
        cCellServer = "" : cCellNum = ""
        If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCustId.ToString), "CUSTOMER_CUSTID", False, False) Then
            lblCustName.Text = cCustId.ToString.Trim() & "   " & DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim()

            lblCell.Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "CellNo").ToString)
            lblCellProvider.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "CellProvider").ToString.Trim
            lblContact.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
            lblEmail.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail").ToString.Trim
            lblEMail2.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Email2").ToString.Trim
            lblEMail3.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail3").ToString.Trim

            lblPhone.Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString)

            Dim cKey As String

            cKey = DBFOpen.GetStrData(SysVar.TCustomerTable, "CellProvider").ToString.Trim
            If cKey.ToString.Trim.Length > 0 Then
                ' The provider name is space-padded to 20 characters before the index lookup, the
                ' same way the message code is padded in the Validating handler.
                cKey = SysFunc.FillInSpace(cKey.ToString, 20)
                If SysVar.TCellProvTable.Find("CELLPROVIDER:" & SysFunc.PrepareStr(cKey.ToString), "CELLPROV_CELLPROVIDER", False, False) Then
                    cCellServer = DBFOpen.GetStrData(SysVar.TCellProvTable, "ATSmtp").ToString.Trim
                    If cCellServer.ToString.Trim.Length > 0 Then
                        ' A gateway value with no leading "@" is discarded rather than joined to
                        ' the number.
                        If Mid$(cCellServer.ToString, 1, 1) <> "@" Then
                            cCellServer = ""
                        End If
                    End If
                End If

                ' The number is read whenever a provider name exists, even if the provider lookup
                ' failed; in that case cCellServer stays empty and SMS is still refused.
                cCellNum = DBFOpen.GetStrData(SysVar.TCustomerTable, "CellNo").ToString.Trim
                ' For example "1234" (four characters) clears both fields, while "5551234" keeps
                ' them.
                If cCellNum.ToString.Trim.Length <= 4 Then
                    cCellNum = "" : cCellServer = ""
                End If

            End If
            cKey = Nothing

        End If

        txtMessage.Text = ""
        txtTxtMsgCode.Text = ""

        If nCustMsgId > 0 Then
            ' Loads an existing message for display. FindStringExact returns -1 for a type that is
            ' not in the list, which leaves the combo with no selection.
            If SysVar.TCustMsgTable.Find("CUSTMSGID:" & nCustMsgId, "CUSTMSG_CUSTMSGID", False, False) Then
                txtMessage.Text = DBFOpen.GetStrData(SysVar.TCustMsgTable, "MsgText").ToString.Trim
                CmbMsgType.SelectedIndex = CmbMsgType.FindStringExact(DBFOpen.GetStrData(SysVar.TCustMsgTable, "MsgType").ToString.Trim)
                lblChars.Text = "Number Used: " & txtMessage.Text.ToString.Trim.Length
            End If
        End If

        If cMode = "VIEW" Then

            CmbMsgType.Enabled = False
            txtMessage.Enabled = False
            txtTxtMsgCode.Enabled = False

            btnSend.Visible = False
            ' Centres the Exit button after Send is hidden; a form width of 600 gives Left = 600 /
            ' 2 - 47 = 253.
            BtnExit.Text = "E&xit" : BtnExit.Left = CInt(Me.Width / 2 - 47)
            ToolTip.SetToolTip(BtnExit, "Close and Exit Customer Correspondence Screen")
            Me.Text = "View Customer Correspondence"

        Else

            ' Outside VIEW mode this replaces any type loaded above with the first list entry. The
            ' index change also raises SelectedValueChanged, which sets the Send/Save label.
            CmbMsgType.SelectedIndex = 0
            CmbMsgType.Focus()

        End If

    End Sub

    Private Sub FrmCorrespond_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Clean up variables
        cCustId = Nothing : nCustMsgId = 0

        cMode = Nothing : cCellServer = Nothing : cCellNum = Nothing

        GC.Collect()

    End Sub

    Private Sub FrmCorrespond_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter acts like Tab on every control except the message box, where Enter is left to the
        ' text itself.
        If Me.ActiveControl.Name.ToString.ToUpper <> "TXTMESSAGE" Then
            If e.KeyCode = Keys.Enter Then
                e.Handled = True : SendKeys.Send("{Tab}")
            End If
        End If
    End Sub
#End Region

#Region "Form Routines"

    Private Sub FrmCorrespond_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(txtTxtMsgCode, "Select Message to send. Enter SMS Message ID or Press F5 or Double Click to Search / Select from SMS message list")
        ToolTip.SetToolTip(txtMessage, "Text Message or Notes - SMS Limit to 160 characters")
        ToolTip.SetToolTip(btnSend, "Send and Save Correspondence Text")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Customer Correspondence Text Screen")

        txtTxtMsgCode.Text = ""
        lblChars.Text = "Number Used: " & txtMessage.Text.ToString.Trim.Length

        ' Preset so that a caller reading SysVar.iRetNum after Exit gets back the id the form was
        ' opened with.
        SysVar.iRetNum = nCustMsgId

        LoadMsgDisplayData()

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub BtnExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click

        ' Exit Screen
        Me.DialogResult = Windows.Forms.DialogResult.No
        ' Exit reports No, which tells the caller that nothing was saved.
        Me.Close()

    End Sub

    Private Sub btnSend_Click(sender As System.Object, e As System.EventArgs) Handles btnSend.Click

        Dim ctyp As String : Dim bGood As Boolean

        ' Save or Send 

        ctyp = CmbMsgType.Text.ToString.Trim() : bGood = True

        ' First pass: only checks contact data. Notes and any other type pass this check
        ' unchanged.
        Select Case ctyp.ToString
            Case "SMS TEXT"
                ' Or is not short-circuit in VB, so both fields must be non-null strings here;
                ' LoadMsgDisplayData always assigns them.
                If cCellNum.ToString.Trim.Length = 0 Or cCellServer.ToString.Trim.Length = 0 Then
                    MsgBox("NO Cellular Number and or Cellular Server on file for Customer! Cannot Send SMS Text.", MsgBoxStyle.Critical, "Send SMS Text")
                    bGood = False
                End If

            Case "E-MAIL"
                If lblEmail.Text.ToString.Trim.Length = 0 And lblEMail2.Text.ToString.Trim.Length = 0 And lblEMail3.Text.ToString.Trim.Length = 0 Then
                    MsgBox("NO E-Mail address on file for Customer! Cannot Send E-Mail.", MsgBoxStyle.Critical, "Send E-Mail")
                    bGood = False
                End If

        End Select

        If bGood = False Then
            bGood = False : ctyp = Nothing
            Exit Sub
        Else
            ' bGood is reused as the send result, so a declined confirmation or an unmatched type
            ' ends with nothing saved.
            bGood = False
        End If

        ' Second pass: asks for confirmation and performs the send. Notes are saved without any
        ' transmission.
        Select Case ctyp.ToString
            Case "SMS TEXT"
                If MsgBox("Send SMS Text message?", MsgBoxStyle.YesNo, "Send SMS Text Message to Customer") = MsgBoxResult.Yes Then
                    bGood = SetupSMSText()
                End If

            Case "E-MAIL"
                If MsgBox("Send E-Mail?", MsgBoxStyle.YesNo, "Send E-Mail to Customer") = MsgBoxResult.Yes Then
                    bGood = SendEmailNowToCust()
                End If

            Case "NOTES"
                bGood = True

        End Select

        ' Reset again so a failed or declined send still returns the original id.
        SysVar.iRetNum = nCustMsgId

        If bGood Then

            Dim iCustMsgId As Long

            ' The new row id comes from SysFunc.ReturnCustMsgId before the insert.
            iCustMsgId = SysFunc.ReturnCustMsgId

            ' Insert, the field puts and Post must happen in this order. The posted row is then
            ' unlocked by its RowId so it is not left locked for other users.
            SysVar.TCustMsgTable.Insert()
            SysVar.TCustMsgTable.PutInt64("CustMsgId", iCustMsgId)
            SysVar.TCustMsgTable.PutString("Cust_Id", cCustId.ToString.Trim())
            SysVar.TCustMsgTable.PutDateTime("MsgDate", Now())
            SysVar.TCustMsgTable.PutString("MsgType", ctyp.ToString.Trim)

            ' The saved text is the whole message, even when SMS sent it in several chunks.
            SysVar.TCustMsgTable.PutString("MsgText", txtMessage.Text.ToString.Trim)

            SysVar.TCustMsgTable.PutString("UserId", SysVar.iUserId.ToString.Trim())
            SysVar.TCustMsgTable.PutDateTime("ChgDate", Now())
            SysVar.TCustMsgTable.Post()

            SysVar.TCustMsgTable.Unlock(SysVar.TCustMsgTable.CurrentRow.RowId)

            ' Hands the caller the id of the row just written.
            SysVar.iRetNum = iCustMsgId : iCustMsgId = 0

        End If

        ctyp = Nothing

        If bGood Then
            ' OK is set only after a row is saved; after a failure DialogResult is left unchanged.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

        bGood = False

    End Sub

    Private Sub txtMessage_TextChanged(sender As Object, e As System.EventArgs) Handles txtMessage.TextChanged
        ' Counts trimmed characters, so "  hi " shows 2. This matches the trimmed text that is
        ' saved and sent.
        lblChars.Text = "Number Used: " & txtMessage.Text.ToString.Trim.Length()
    End Sub

    Private Sub txtTxtMsgCode_DoubleClick(sender As Object, e As System.EventArgs) Handles txtTxtMsgCode.DoubleClick
        LookSMS()
    End Sub

    Private Sub txtTxtMsgCode_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtTxtMsgCode.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True : LookSMS()
        End If
    End Sub

    Private Sub txtTxtMsgCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtTxtMsgCode.Validating

        Dim cKey As String

        cKey = txtTxtMsgCode.Text.ToString.Trim.ToUpper()

        If cKey.ToString.Length > 0 Then

            ' Codes are upper-cased and padded to 20 characters so that typed input matches the
            ' padded key form used in the lookup.
            If cKey.ToString.Length < 20 Then
                cKey = SysFunc.FillInSpace(cKey.ToString, 20)
            End If

            If SysVar.TTxtMsgTable.Find("TXTMSGCODE:" & SysFunc.PrepareStr(cKey.ToString), "TXTMSG_TXTMSGCODE", False, False) Then
                ' A valid code overwrites whatever the user had typed in the message box.
                txtMessage.Text = DBFOpen.GetStrData(SysVar.TTxtMsgTable, "TextMessage").ToString.Trim
            Else
                MsgBox("SMS Message ID Not on File!", MsgBoxStyle.Critical, "SMS Message ID Validation")
                ' An unknown code is cleared but e.Cancel is not set, so focus still moves on.
                txtTxtMsgCode.Text = ""
            End If

        End If

        cKey = Nothing

    End Sub

    Private Sub CmbMsgType_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles CmbMsgType.SelectedValueChanged

        If CmbMsgType.Text.ToString.Trim.ToUpper() = "NOTES" Then
            ' Notes are never transmitted, so the code box is disabled and the button becomes
            ' Save.
            txtTxtMsgCode.Enabled = False : btnSend.Text = "&Save" : ToolTip.SetToolTip(btnSend, "Save Correspondence Text")
        Else
            txtTxtMsgCode.Enabled = True : btnSend.Text = "&Send" : ToolTip.SetToolTip(btnSend, "Send and Save Correspondence Text")
        End If

    End Sub

#End Region

#Region "Code to send SMS Text"

    Private Function SetupSMSText() As Boolean

        SetupSMSText = False

        Dim cMsg As String

        ' These checks repeat the ones in btnSend_Click and add checks for the message text and
        ' the system SMTP settings; any failure returns False without sending.
        If cCellServer.ToString.Trim.Length <= 0 Then
            MsgBox("No Cellular Server on File", MsgBoxStyle.Critical, "Cellular Server Information") : Exit Function
        End If

        If InStr(cCellServer.ToString, "@") <= 0 Then
            MsgBox("Error in Cellular Server Name", MsgBoxStyle.Critical, "Cellular Server Information") : Exit Function
        End If

        If cCellNum.ToString.Trim.Length = 0 Then
            MsgBox("Customer Cellular Number and Cell Server not Set", MsgBoxStyle.Critical, "Cell Server and Number Validation") : Exit Function
        End If

        If txtMessage.Text.ToString.Trim.Length = 0 Then
            MsgBox("No Message to transmit", MsgBoxStyle.Critical, "No Message") : Exit Function
        End If

        If DBFOpen.GetStrData(SysVar.TSysValueTable, "TxtEmailAddress").ToString.Trim.Length = 0 Then
            MsgBox("No SMS return E-Mail address", MsgBoxStyle.Critical, "Return E-Mail Address Required") : Exit Function
        End If

        If DBFOpen.GetStrData(SysVar.TSysValueTable, "EMailServer").ToString.Trim.Length = 0 Then
            MsgBox("E-Mail server address required", MsgBoxStyle.Critical, "E-Mail Server address Required") : Exit Function
        End If

        cMsg = txtMessage.Text.ToString.Trim

        Dim lmsgl As Boolean
        bSMSFailed = False

        lmsgl = False


        ' Chunks the text at 140 characters and prefixes each remainder with 18 spaces. For
        ' example, a 300-character message sends characters 1-140. The remainder is then 18 spaces
        ' plus 160 characters (178), so the second chunk is 18 spaces plus characters 141-262. The
        ' last piece is 38 characters and gets 18 more spaces on each pass. SendSMSText trims the
        ' body, so these leading spaces never reach the recipient, but they still count toward
        ' each 140-character cut.
        If cCellNum.ToString.Length > 0 Then


            lmsgl = True

            While lmsgl

                If cMsg.ToString.Length > 140 Then
                    SendSMSText(Mid$(cMsg.ToString, 1, 140))
                    cMsg = Mid$(cMsg.ToString, 141)

                    cMsg = "                  " & cMsg.ToString


                Else

                    If cMsg.ToString.Length > 0 Then
                        cMsg = "                  " & cMsg.ToString
                        SendSMSText(cMsg.ToString)
                    End If

                    lmsgl = False

                    Exit While
                End If
            End While

        End If

        cMsg = Nothing : lmsgl = False

        ' Chunks keep sending after a failure; the result is False if any one of them failed.
        SetupSMSText = Not bSMSFailed

    End Function

    Private Sub SendSMSText(ByVal Message As String)

        Dim Host As String = ""
        Dim ToEMail, FromEmail, SMTPUser, SMTPPwd As String
        Dim SMtpPort As Integer

        ToEMail = cCellNum.ToString()

        Cursor.Current = Cursors.WaitCursor
        ' Moves to the first system-values row before reading the SMTP settings from it.
        SysVar.TSysValueTable.First()

        SMTPUser = ""
        SMTPPwd = ""
        FromEmail = ""
        SMtpPort = 0

        FromEmail = DBFOpen.GetStrData(SysVar.TSysValueTable, "TxtEmailAddress").ToString.Trim
        Host = DBFOpen.GetStrData(SysVar.TSysValueTable, "EMailServer").ToString.Trim
        SMTPUser = DBFOpen.GetStrData(SysVar.TSysValueTable, "SMTPUser").ToString.Trim
        SMTPPwd = DBFOpen.GetStrData(SysVar.TSysValueTable, "SMTPPass").ToString.Trim
        SMtpPort = DBFOpen.GetInt32Data(SysVar.TSysValueTable, "SmTpPort")
        ToEMail = ToEMail.ToString.Trim & cCellServer.ToString.Trim

        ' A stored port of 0 falls back to 25.
        If SMtpPort = 0 Then SMtpPort = 25

        Dim objMessage As New System.Net.Mail.MailMessage
        Dim objSendMail As New System.Net.Mail.SmtpClient(Host.ToString, SMtpPort)
        Dim objFrom As New System.Net.Mail.MailAddress(FromEmail.ToString)

        With objMessage
            .To.Add(ToEMail.ToString())

            .From = objFrom   'Userid
            .Subject = "Status"
            .IsBodyHtml = False
            .Body = Message.ToString.Trim()

            ' Any SMTP Authentication 

            If SMTPPwd.ToString.Trim.Length > 0 And SMTPUser.ToString.Trim.Length > 0 Then

                If DBFOpen.GetInt32Data(SysVar.TSysValueTable, "SmTpPort") > 0 Then
                    objSendMail.Port = SMtpPort
                End If

                If DBFOpen.GetBooleanData(SysVar.TSysValueTable, "SmtpSSL") Then
                    objSendMail.EnableSsl = True
                End If

                objSendMail.Credentials = New System.Net.NetworkCredential(SMTPUser.ToString.Trim, SMTPPwd.ToString.Trim)

            End If

        End With

        Try
            objSendMail.Send(objMessage)
        Catch ex As Exception
            ' Errors are shown and recorded in bSMSFailed rather than thrown, so SetupSMSText can
            ' go on to the next chunk.
            MsgBox("There was an error sending the message: " & ex.Message)
            bSMSFailed = True
        End Try

        objMessage.Dispose() : objSendMail.Dispose()
        objMessage = Nothing : Host = Nothing : FromEmail = Nothing : objSendMail = Nothing : objFrom = Nothing

        SMTPPwd = Nothing : SMTPUser = Nothing : ToEMail = Nothing

        GC.Collect()

    End Sub

    Private Function SendEmailNowToCust() As Boolean

        ' Returns True only when SmtpClient.Send completes without throwing.
        SendEmailNowToCust = False

        Dim Host As String = ""

        SysVar.TSysValueTable.First()

        Host = DBFOpen.GetStrData(SysVar.TSysValueTable, "EMailServer").ToString.Trim

        If Host.ToString.Trim.Length = 0 Then
            MsgBox("No outgoing server name - Please enter your outgoing server name in System Defaults Screen", MsgBoxStyle.Critical, "Missing Outgoing Server Name")
            Host = Nothing : Exit Function
        End If

        ' For e-mail, the From address is the signed-in user's address, not the TxtEmailAddress
        ' system value that SMS uses.
        If SysVar.iUserEmail.ToString.Trim.Length = 0 Then
            MsgBox("Please Enter a Valid From (Return) E-Mail Address!", MsgBoxStyle.Critical, "Missing From E-mail Address")
            Host = Nothing : Exit Function
        End If

        Cursor.Current = Cursors.WaitCursor

        Dim FromEmail As String, SMTPUser As String, SMTPPwd As String
        Dim SMtpPort As Integer = 0

        SMTPUser = DBFOpen.GetStrData(SysVar.TSysValueTable, "SMTPUser").ToString.Trim
        SMTPPwd = DBFOpen.GetStrData(SysVar.TSysValueTable, "SMTPPass").ToString.Trim
        SMtpPort = DBFOpen.GetInt32Data(SysVar.TSysValueTable, "SmTpPort")

        If SMtpPort = 0 Then SMtpPort = 25

        FromEmail = SysVar.iUserEmail.ToString.Trim

        Dim objMessage As New System.Net.Mail.MailMessage
        Dim objSendMail As New System.Net.Mail.SmtpClient(Host.ToString, SMtpPort)
        Dim objFrom As New System.Net.Mail.MailAddress(FromEmail.ToString)

        Dim cTest As String = ""
        Dim cCC2 As String = ""
        Dim cCC3 As String = ""

        ' The first non-empty of the three address labels becomes To and the rest become CC. For
        ' example, with only Email2 and EMail3 filled, Email2 is To and EMail3 is CC.
        ' btnSend_Click makes sure at least one label is filled.
        If lblEmail.Text.ToString.Trim.Length > 0 Then
            cTest = lblEmail.Text.ToString.Trim
        End If

        If lblEMail2.Text.ToString.Trim.Length > 0 Then
            If cTest.ToString.Trim.Length = 0 Then
                cTest = lblEMail2.Text.ToString.Trim
            Else
                cCC2 = lblEMail2.Text.ToString.Trim
            End If
        End If

        If lblEMail3.Text.ToString.Trim.Length > 0 Then
            If cTest.ToString.Trim.Length = 0 Then
                cTest = lblEMail3.Text.ToString.Trim
            ElseIf cCC2.ToString.Trim.Length = 0 Then
                cCC2 = lblEMail3.Text.ToString.Trim
            Else
                cCC3 = lblEMail3.Text.ToString.Trim
            End If
        End If


        Try
            With objMessage

                .To.Add(cTest.ToString.Trim)

                If FromEmail.ToString.Trim.Length > 0 Then
                    .From = objFrom   'Userid
                End If

                If cCC2.ToString.Trim.Length > 0 Then
                    .CC.Add(cCC2.ToString.Trim)
                End If

                If cCC3.ToString.Trim.Length > 0 Then
                    .CC.Add(cCC3.ToString.Trim)
                End If

                ' The sender also receives a copy as a CC.
                If FromEmail.ToString.Trim.Length > 0 Then
                    .CC.Add(FromEmail.ToString.Trim)
                End If

                ' The subject is the client name from SysVar.iClientName, and the body is the
                ' trimmed message text.
                .Subject = SysVar.iClientName.ToString.Trim
                .Body = txtMessage.Text.ToString.Trim

            End With

            If SMTPPwd.ToString.Trim.Length > 0 And SMTPUser.ToString.Trim.Length > 0 Then

                If DBFOpen.GetInt32Data(SysVar.TSysValueTable, "SMtpPort") > 0 Then
                    objSendMail.Port = SMtpPort
                End If

                If DBFOpen.GetBooleanData(SysVar.TSysValueTable, "SmtpSSL") Then
                    objSendMail.EnableSsl = True
                End If

                objSendMail.Credentials = New System.Net.NetworkCredential(SMTPUser.ToString.Trim, SMTPPwd.ToString.Trim)

            End If

            objSendMail.Send(objMessage)

            MsgBox("E-Mail Sent", MsgBoxStyle.Information, "E-Mail Queued")
            SendEmailNowToCust = True

        Catch ex As Exception
            ' Shows the full exception text; the function then returns False and no correspondence
            ' row is saved.
            MsgBox("There was an error sending the message: " & ex.ToString)
        End Try

        objMessage.Dispose() : objSendMail.Dispose()
        objMessage = Nothing : Host = Nothing : FromEmail = Nothing : objSendMail = Nothing : objFrom = Nothing
        cTest = Nothing : cCC2 = Nothing : cCC3 = Nothing : SMTPPwd = Nothing : SMTPUser = Nothing : SMtpPort = 0


        GC.Collect()

    End Function

#End Region

End Class
