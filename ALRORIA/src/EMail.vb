' A Windows Forms dialog that composes and sends one e-mail over SMTP. The six-argument
' constructor stores the recipient, two copy addresses, subject, body and attachment name in
' fields. Load copies them into the text boxes and takes the sender from the current user's
' settings. The send button runs SendEMailNow. It validates the form, reads the server,
' credentials, port and SSL flag from the system values table, and builds and sends the message.
' After any send attempt, successful or caught, the dialog closes with DialogResult OK.
Imports System.Net
Imports System.Net.Mail
Public Class EMail


#Region " Enum and Variables Declaration "

	''' <summary>
	''' These fields hold the constructor's values only until Load copies them into the controls;
	''' FormClosing clears them.
	''' </summary>
	Private cToEmail, cCEmail1, cCEmail2, cSubject, cAttachFile, cMessage As String

#End Region

#Region " Form Constructor "

	Sub New()

		' This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub

	''' <summary>
	''' Every argument must be non-Nothing, because ToString is called on each one.
	''' </summary>
	Friend Sub New(ByVal cTo As String, ByVal cC1 As String, ByVal cC2 As String, ByVal cMess As String, ByVal cAtt As String, ByVal cSub As String)
		Me.New()
		cToEmail = cTo.ToString
		cCEmail1 = cC1.ToString
		cCEmail2 = cC2.ToString
		cSubject = cSub.ToString
		cAttachFile = cAtt.ToString
		cMessage = cMess.ToString()

	End Sub

#End Region

#Region " Form Events "

	''' <summary>
	''' Dropping the stored values on close means a reused form instance starts out with nothing.
	''' </summary>
	Private Sub EMail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		cToEmail = Nothing
		cCEmail1 = Nothing
		cCEmail2 = Nothing
		cSubject = Nothing
		cAttachFile = Nothing
		cMessage = Nothing
		GC.Collect()
	End Sub

	Private Sub EMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

		ToolTip.SetToolTip(Me.txtEMailTo, "Send E-Mail TO. Recipients E-Mail Address")
		ToolTip.SetToolTip(Me.txtCc1, "Copy to E-Mail Addresses: Please enter ; between e-mail addresses.")
		ToolTip.SetToolTip(Me.txtFrom, "E-Mail Sent By - E-Mail address of Sender.")
		ToolTip.SetToolTip(Me.txtSubject, "E-Mail Subject")
		ToolTip.SetToolTip(Me.txtMessage, "E-Mail Text Message")
		ToolTip.SetToolTip(Me.btnEmail, "Send E-Mail")
		ToolTip.SetToolTip(Me.BtnExit, "Close and Exit E-Mail Screen")


		' Load needs the six-argument constructor: after the parameterless one the fields are
		' Nothing and ToString throws here.
		Me.txtEMailTo.Text = cToEmail.ToString.Trim
		Me.txtSubject.Text = cSubject.ToString.Trim
		' The attachment name is taken as relative to the user data folder; a blank name attaches nothing.
		If cAttachFile.ToString.Trim.Length > 0 Then Me.txtAttach.Text = SysFunc.ReturnUserDataPath.ToString & cAttachFile.ToString
		Me.txtMessage.Text = cMessage.ToString.Trim
		Me.txtFrom.Text = SysVar.iUserEmail.ToString.Trim

		' Both copy addresses are joined into one semicolon-separated box, for example "a@x" and
		' "b@y" become "a@x;b@y". If only one is present, it is shown alone.
		If cCEmail1.ToString.Trim.Length > 0 And cCEmail2.ToString.Trim.Length > 0 Then
			Me.txtCc1.Text = cCEmail1.ToString.Trim & ";" & cCEmail2.ToString.Trim
		Else
			If cCEmail1.ToString.Trim.Length > 0 Then
				Me.txtCc1.Text = cCEmail1.ToString.Trim
			End If
			If cCEmail2.ToString.Trim.Length > 0 Then
				Me.txtCc1.Text = cCEmail2.ToString.Trim
			End If
		End If

		Cursor.Current = Cursors.Default

	End Sub

	Private Sub EMail_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		' Enter acts as Tab everywhere except the message box, where it must still start a new
		' line.
		If Me.ActiveControl.Name.ToString.ToUpper <> "TXTMESSAGE" Then
			If e.KeyChar = ChrW(Keys.Return) Then
				e.Handled = True
				System.Windows.Forms.SendKeys.Send("{Tab}")
			End If
		End If
	End Sub

#End Region

#Region " Form Functions - Mail "

	Private Sub SendEMailNow()
		
		Dim strServer As String = ""

		If Me.txtEMailTo.Text.ToString.Trim.Length = 0 Then
			MsgBox("Please Enter a Valid Receipient E-Mail Address!", MsgBoxStyle.Critical, "Missing TO Email Address")
			Exit Sub
		End If

		' The row is repositioned to the first record so that every setting below is read from the
		' same record.
		SysVar.TSysValueTable.First()
		strServer = DBFOpen.GetStrData(SysVar.TSysValueTable, "EMailServer").ToString.Trim
		If strServer.ToString.Trim.Length = 0 Then
			MsgBox("No outgoing server name - Please enter your outgoing server name in System Defaults Screen", MsgBoxStyle.Critical, "Missing Outgoing Server Name")
			Exit Sub
		End If

		If Me.txtFrom.Text.ToString.Trim.Length = 0 Then
			MsgBox("Please Enter a Valid From E-Mail Address!", MsgBoxStyle.Critical, "Missing From Email Address")
			Exit Sub
		End If

		Cursor.Current = Cursors.WaitCursor

		Dim cUserName, cPassword As String
		Dim iPort As Int32 = 0

		cUserName = DBFOpen.GetStrData(SysVar.TSysValueTable, "SMTPUser").ToString.Trim
		cPassword = DBFOpen.GetStrData(SysVar.TSysValueTable, "SMTPPass").ToString.Trim
		iPort = DBFOpen.GetInt32Data(SysVar.TSysValueTable, "SmTpPort")
		' A stored port of 0 falls back to the standard SMTP port 25.
		If iPort = 0 Then
			iPort = 25
		End If

		Dim cMailFromAddress As String = ""
		cMailFromAddress = Me.txtFrom.Text.ToString.Trim
		Dim oMy_Message As New System.Net.Mail.MailMessage()
		Dim oAttachData1 As System.Net.Mail.Attachment = Nothing
		If Me.txtAttach.Text.ToString.Trim.Length > 0 Then oAttachData1 = New System.Net.Mail.Attachment(Me.txtAttach.Text.ToString.Trim)
		' The client always starts on port 25. The configured port and SSL are applied only when a
		' user name and password are both set (see below).
		Dim oSMTP_Server As System.Net.Mail.SmtpClient = New System.Net.Mail.SmtpClient(strServer.ToString, 25)
		Dim oMail_From As System.Net.Mail.MailAddress = Nothing
		Dim inPos As Int32 = 0
		Dim bDone As Boolean = True
		' Ten trailing spaces are appended, but every address is trimmed when added. So "a@x; b@y"
		' yields "a@x", then the remainder " b@y" plus the padding, which has no semicolon and is
		' added as "b@y". Empty pieces such as those between ";;" are skipped.
		Dim cCC1 As String = Me.txtCc1.Text.ToString.Trim & Space(10)
		Dim cMail As String = ""


		Try
			With oMy_Message

				.To.Add(Me.txtEMailTo.Text.ToString.Trim)
				If Me.txtFrom.Text.ToString.Trim.Length > 0 Then
					oMail_From = New System.Net.Mail.MailAddress(cMailFromAddress.ToString)
					.From = oMail_From
				End If

				'copy to e-mail addresses
				If cCC1.ToString.Trim.Length > 0 Then
					bDone = True
					Do While bDone = True
						inPos = InStr(cCC1.ToString, ";")

						If inPos > 0 Then
							cMail = Mid(cCC1.ToString, 1, inPos - 1)
							If cMail.ToString.Trim.Length > 0 Then
								.CC.Add(cMail.ToString.Trim)
							End If
							cCC1 = Mid(cCC1.ToString, inPos + 1)
						Else
							If cCC1.ToString.Trim.Length > 0 Then
								.CC.Add(cCC1.ToString.Trim)
							End If
							bDone = False
							Exit Do
						End If
					Loop
				End If
				' The sender is added as a copy so that it receives the message too.
				If Me.txtFrom.Text.ToString.Trim.Length > 0 Then
					.CC.Add(Me.txtFrom.Text.ToString.Trim)
				End If

				'E-Mail Subject
				.Subject = Me.txtSubject.Text.ToString.Trim

				'email message body
				.Body = Me.txtMessage.Text.ToString.Trim

				'attachment
				If oAttachData1 IsNot Nothing Then .Attachments.Add(oAttachData1)
			End With

			' VB And evaluates both sides. Port, SSL and credentials are all set only when both
			' the user name and the password are non-empty.
			If cPassword.ToString.Trim.Length > 0 And cUserName.ToString.Trim.Length > 0 Then
				If DBFOpen.GetInt32Data(SysVar.TSysValueTable, "SMtpPort") > 0 Then
					oSMTP_Server.Port = iPort
				End If
				If DBFOpen.GetBooleanData(SysVar.TSysValueTable, "SmtpSSL") = True Then
					oSMTP_Server.EnableSsl = True
				End If
				oSMTP_Server.Credentials = New NetworkCredential(cUserName.ToString.Trim, cPassword.ToString.Trim)
			End If

			oSMTP_Server.Send(oMy_Message)
			MsgBox("E-Mail Sent", MsgBoxStyle.Information, "E-Mail Queued")

		Catch y As Exception
			' The exception's full ToString text is shown, and execution continues to the cleanup
			' below.
			MsgBox("There was an error sending the message: " & y.ToString)
		End Try

		oMy_Message = Nothing
		strServer = Nothing
		cMailFromAddress = Nothing
		' Disposing the attachment releases its handle on the attached file.
		If oAttachData1 IsNot Nothing Then oAttachData1.Dispose()
		oSMTP_Server = Nothing
		oMail_From = Nothing
		inPos = 0
		bDone = False
		cCC1 = Nothing
		cMail = Nothing
		cPassword = Nothing
		cUserName = Nothing
		iPort = Nothing
		GC.Collect()

		Cursor.Current = Cursors.Default
		' Setting DialogResult closes the modal dialog. An early validation exit above leaves the
		' form open for correction.
		Me.DialogResult = System.Windows.Forms.DialogResult.OK

	End Sub

#End Region

	Private Sub btnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.Click
		' Both buttons stay disabled while the synchronous send runs, which blocks a second send
		' or a close mid-send.
		btnEmail.Enabled = False
		BtnExit.Enabled = False
		SendEMailNow()
		btnEmail.Enabled = True
		BtnExit.Enabled = True
	End Sub

	Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
		Me.DialogResult = System.Windows.Forms.DialogResult.OK
	End Sub
End Class
