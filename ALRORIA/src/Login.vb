''' <summary>
''' Logs the user in against PASSWD and sets the session's user globals.
''' </summary>
Public Class Login

    Private Sub Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtUserId, "Enter your User Login Id")
        ToolTip.SetToolTip(txtPassword, "Enter your Password")
        ToolTip.SetToolTip(btnLogin, "Login to Truck Repair Shop Invoicing System")
        ToolTip.SetToolTip(btnExit, "Cancel Login and Exit")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        ' Both values are trimmed and upper-cased, as is the stored password below, so "abc" and
        ' "ABC " log in alike.
        Dim UserId As String = txtUserId.Text.ToString.Trim.ToUpper
        Dim Password As String = txtPassword.Text.ToString.Trim.ToUpper

        ' Cleared first, so any failed attempt leaves the flag False.
        SysVar.iLoginSuccess = False
        If UserId.Length > 0 Then
            ' Ids shorter than 10 characters go through FillInSpace with width 10 to build the
            ' LOGINID seek key; longer ids are used as typed.
            If UserId.Length < 10 Then UserId = FillInSpace(UserId, 10)
            If TPassWdTable.Find("LOGINID:" + PrepareStr(UserId), "LOGINID", False, False) Then
                If GetStrData(TPassWdTable, "Password").ToString.Trim.ToUpper = Password Then
                    SysVar.iUserId = GetStrData(TPassWdTable, "LoginId").ToString.Trim
                    SysVar.iUserName = GetStrData(TPassWdTable, "UserName").ToString.Trim
                    SysVar.iPassword = Password
                    SysVar.iUserEmail = GetStrData(TPassWdTable, "EMail").ToString.Trim
                    ' Rights is stored untrimmed, unlike the other user fields.
                    SysVar.iUserRight = GetStrData(TPassWdTable, "Rights").ToString
                    SysVar.iLoginSuccess = True
                    ' OK closes the modal dialog; Exit Sub skips the failure message.
                    Me.DialogResult = DialogResult.OK
                    Exit Sub
                End If
            End If
        End If
        ' The same message covers an unknown id, a wrong password and an empty id.
        MsgBox("Invalid User Id or Password", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Login")
        txtPassword.Clear()
        txtUserId.Focus()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class
