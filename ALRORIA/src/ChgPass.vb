Imports System
Imports Microsoft.VisualBasic

''' <summary>
''' A dialog that changes the current user's password. On load it shows the current user id in a
''' disabled box. Save checks the new password first, then finds the user's record in TPassWdTable
''' and compares the stored password with the one typed. Only then does it lock the record, write
''' the new password, post, unlock and update iPassword. Passwords are trimmed and upper-cased
''' before they are compared or stored, so case is ignored.
''' </summary>
Public Class ChgPass

    Private Sub ChgPass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtUserId, "Enter Current User Id")
        ToolTip.SetToolTip(txtPassword, "Enter Current Password")
        ToolTip.SetToolTip(txtNewPassword, "Enter New Password")
        ToolTip.SetToolTip(txtRetype, "Re-Type your New Password")
        ToolTip.SetToolTip(btnLogin, "Save Changed Password")
        ToolTip.SetToolTip(btnExit, "Cancel and Exit Change Password")

        Cursor.Current = Cursors.Default
        txtUserId.Enabled = False
        ' The id comes from iUserId and cannot be edited, so only the current user's password is
        ' changed.
        txtUserId.Text = iUserId.ToString
        txtPassword.Focus()
    End Sub

    Private Sub ChgPass_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Const ENTER_KEY As Int16 = 13
        ' Enter is turned into a Tab keystroke, so Enter moves focus to the next control.
        If e.KeyChar = Chr(ENTER_KEY) Then
            e.Handled = True       ' Stops the character from being entered into the control.
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        Dim UserId As String = ""
        Dim Password As String = ""
        Dim NewPassword As String = ""
        Dim Retype As String = ""

        NewPassword = txtNewPassword.Text.ToString.Trim.ToUpper
        Retype = txtRetype.Text.ToString.Trim.ToUpper
        ' The new password is checked before any table access; a blank value or a mismatch with
        ' the retype exits at once.
        If (NewPassword.ToString.Length > 0) Then
            If (NewPassword.ToString <> Retype.ToString) Then
                MsgBox("New Password does not match Re-Type Password", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Change Password")
                Exit Sub
            End If
        Else
            MsgBox("New Password cannot be blank", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Change Password")
            Exit Sub
        End If
        Dim Saved As Boolean = False

        UserId = txtUserId.Text.ToString.Trim.ToUpper
        If (UserId.ToString.Length > 0) Then
            ' Ids shorter than ten characters go through FillInSpace with length 10 before the
            ' lookup key is built.
            If (UserId.ToString.Length < 10) Then UserId = FillInSpace(UserId.ToString, 10)

            'authentication() -------------
            Password = txtPassword.Text.ToString.Trim.ToUpper
            ' If no record is found, no message is shown and Saved stays False.
            If TPassWdTable.Find("LOGINID:" + PrepareStr(UserId.ToString), "LOGINID", False, False) Then
                If GetStrData(TPassWdTable, "Password").ToString.Trim.ToUpper.ToString = Password.ToString Then
                    ' If the lock fails, nothing is written.
                    If LockRecord(TPassWdTable, "User Login Record") Then
                        TPassWdTable.PutString("Password", NewPassword.ToString)
                        TPassWdTable.Post()
                        TPassWdTable.Unlock(TPassWdTable.CurrentRow.RowId)
                        iPassword = NewPassword.ToString
                        Saved = True
                    Else
                        MsgBox("User Record Locked by Another User Cannot Update User File!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Change Password")
                    End If
                Else
                    MsgBox("Error in User Password", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Change Password")
                End If
            End If
            '-----------------------------
        End If
        UserId = Nothing
        Password = Nothing
        NewPassword = Nothing
        Retype = Nothing

        ' The form stays open on any failure so the user can retry.
        If Saved Then Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class
