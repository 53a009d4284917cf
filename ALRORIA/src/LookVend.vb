''' <summary>Vendor lookup (VENDOR); returns the vendor code in SysVar.iStrData.</summary>
Public Class LookVend
    Inherits FrmTable

    Public Sub New(ByVal cSeed As String)
        MyBase.New("Vendor", Nothing, "", Nothing, "SELECT VENDOR, NAME, PHONE, CONTACT, CITY FROM VENDOR ORDER BY VENDOR")
        SetLook("VENDOR", "VENDOR", cSeed)
    End Sub
End Class
