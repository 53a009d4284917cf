''' <summary>
''' User maintenance (System menu): the login users of PASSWD, their password, name, e-mail and
''' rights, one letter per right 1..13 of SysVar (W may change, V may view and print, N none).
''' </summary>
Public Class FrmUser
    Inherits FrmTable

    Friend Const RIGHT_NAMES As String = "1 Invoice Supervisor, 2 Tables, 3 Parts, 4 Customer, 5 Receivables, 6 Invoice, 7 Invoice Re-Open, 8 Reports, 9 Payables, 10 Work Order, 11 Decal, 12 Collection, 13 System"

    Public Sub New()
        MyBase.New("User", SysVar.TPassWdTable, "LOGINID", {"LOGINID:10:Login Id", "PASSWORD:12:Password", "USERNAME:40:User Name", "EMAIL:40:E-Mail", "RIGHTS:13:Rights (13 letters W/V/N)"}, "SELECT LOGINID, USERNAME, EMAIL, RIGHTS FROM PASSWD ORDER BY LOGINID")
        nRight = SysVar.SYSTEM_MAINTENANCE
    End Sub

    Protected Overrides Function NewEditor(ByVal cKey As String, ByVal cMode As String) As EditTable
        Return New EditUser(cFields, cKey, cMode)
    End Function

    Private Class EditUser
        Inherits EditTable

        Public Sub New(ByVal cFlds() As String, ByVal cKey As String, ByVal cMode As String)
            MyBase.New("User", SysVar.TPassWdTable, "LOGINID", cFlds, cKey, cMode)
        End Sub

        Private Sub EditUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            CType(Ctl("PASSWORD"), TextBox).CharacterCasing = CharacterCasing.Upper
            CType(Ctl("PASSWORD"), TextBox).PasswordChar = "*"c
            CType(Ctl("RIGHTS"), TextBox).CharacterCasing = CharacterCasing.Upper
            ToolTip.SetToolTip(Ctl("PASSWORD"), "Password of the User (not case sensitive)")
            ToolTip.SetToolTip(Ctl("USERNAME"), "Name of the User")
            ToolTip.SetToolTip(Ctl("EMAIL"), "E-Mail Address of the User (sender of the e-mails)")
            ToolTip.SetToolTip(Ctl("RIGHTS"), "One letter per right, W change, V view and print, N none: " & RIGHT_NAMES)
            If lNew Then Ctl("RIGHTS").Text = "NNNNNNNNNNNNN"
        End Sub

        Protected Overrides Function CheckRec() As Boolean
            Dim cRights As String = Ctl("RIGHTS").Text.Trim.ToUpper
            If Ctl("PASSWORD").Text.Trim.Length = 0 Then
                MsgBox("Blank Password. Please Enter a Password!", MsgBoxStyle.Critical, Text)
                Ctl("PASSWORD").Focus()
                Return False
            End If
            If cRights.Length <> 13 OrElse cRights.Trim("W"c, "V"c, "N"c).Length > 0 Then
                MsgBox("Rights must be 13 letters, each W (change), V (view and print) or N (none):" & vbCrLf & RIGHT_NAMES, MsgBoxStyle.Critical, Text)
                Ctl("RIGHTS").Focus()
                Return False
            End If
            Return True
        End Function
    End Class
End Class
