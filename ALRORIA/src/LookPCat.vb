''' <summary>Parts category lookup (PARTCAT); returns the category code in SysVar.iStrData.</summary>
Public Class LookPCat
    Inherits FrmTable

    Public Sub New(ByVal cSeed As String)
        MyBase.New("Parts Category", Nothing, "", Nothing, "SELECT CATCODE, CATDESC FROM PARTCAT ORDER BY CATCODE")
        SetLook("CATCODE", "CATCODE", cSeed)
    End Sub
End Class
