''' <summary>
''' A license-key dialog: on load it reads the saved key from AABSG.Txt in the user data path,
''' checks it with GetLicenseNumber, and either fills the four key boxes and disables saving or
''' shows the licence-required message. Saving joins the four boxes, validates the result, writes it
''' to the same file and sets the shared iLicCode and iLicense before closing. Both the reading and
''' the writing code use file number 1 and open and close it within one call.
''' </summary>
Public Class LicKey

    Private Sub GetLickey()
        Dim sTemp1 As String
        Dim sPath As String

        sTemp1 = ""

        sPath = ReturnUserDataPath.ToString
        ' This is the same file that btnSave_Click writes.
        If System.IO.File.Exists(sPath.ToString + "AABSG.Txt") = True Then
            FileOpen(1, sPath.ToString + "AABSG.Txt", OpenMode.Input)
            ' Each Input overwrites sTemp1, so only the last field in the file is kept; an empty
            ' file leaves it as "".
            Do While Not EOF(1)
                Input(1, sTemp1)
            Loop
            FileClose(1)

            sTemp1 = sTemp1.ToString.Trim

            If GetLicenseNumber(sTemp1.ToString) = True Then
                Me.btnSave.Enabled = False
                ' Splits the key into four 4-character parts, e.g. "ABCD1234EFGH5678" gives ABCD,
                ' 1234, EFGH and 5678; Mid returns a shorter or empty part when the key is
                ' shorter.
                Me.txtLic1.Text = Mid(sTemp1.ToString, 1, 4)
                Me.txtLic2.Text = Mid(sTemp1.ToString, 5, 4)
                Me.txtLic3.Text = Mid(sTemp1.ToString, 9, 4)
                Me.txtLic4.Text = Mid(sTemp1.ToString, 13, 4)

                ' User "SP" sees the key in read-only boxes; any other user sees lblKey instead of
                ' the boxes.
                If iUserId.ToString.Trim.ToUpper = "SP" Then
                    Me.txtLic1.Enabled = False
                    Me.txtLic2.Enabled = False
                    Me.txtLic3.Enabled = False
                    Me.txtLic4.Enabled = False
                Else
                    Me.txtLic1.Visible = False
                    Me.txtLic2.Visible = False
                    Me.txtLic3.Visible = False
                    Me.txtLic4.Visible = False

                    Me.lblCode.Visible = False
                    Me.lblKey.Visible = True
                End If

                Me.lblLic.Text = "(c) Contoso Labs Ltd.     Valid License Key Code.        This product is licensed"
            Else
                Me.lblLic.Text = "This product requires a valid License Key Code. Please get in touch with Contoso Labs Ltd. for licensing options.          sales@contoso.example"
                Me.txtLic1.Focus()
            End If
        Else
            Me.lblLic.Text = "This product requires a valid License Key Code. Please get in touch with Contoso Labs Ltd. for licensing options.          sales@contoso.example"
            Me.txtLic1.Focus()
        End If

        sPath = Nothing
        sTemp1 = Nothing
    End Sub
    Private Sub LicKey_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ToolTip.SetToolTip(Me.btnSave, "Save the License Key Code and Exit")
        Me.ToolTip.SetToolTip(Me.btnExit, "Close and Exit")

        GetLickey()

        Cursor.Current = Cursors.Default
    End Sub
    Private Sub LicKey_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim sTemp1 As String
        Dim sPath As String

        ' Trim only touches the ends of the joined text, so spaces inside a box remain.
        sTemp1 = Me.txtLic1.Text.ToString + Me.txtLic2.Text.ToString + Me.txtLic3.Text.ToString + Me.txtLic4.Text.ToString
        sTemp1 = sTemp1.ToString.Trim

        If GetLicenseNumber(sTemp1.ToString) = True Then
            iLicCode = sTemp1.ToString

            sPath = ReturnUserDataPath.ToString
            ' Output mode replaces any existing file; Write puts the key in quotes, which Input
            ' removes when GetLickey reads it back.
            FileOpen(1, sPath.ToString + "AABSG.Txt", OpenMode.Output)
            Write(1, sTemp1.ToString)
            FileClose(1)

            ' iLicense is set only after the write succeeds, since a failing FileOpen or Write
            ' throws first.
            iLicense = True
            sPath = Nothing

            Me.Close()
        Else
            ' The form stays open so the user can correct the key.
            MsgBox("Not a Valid License Key", MsgBoxStyle.Critical, "License Key Validation")
        End If

        sTemp1 = Nothing
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

End Class
