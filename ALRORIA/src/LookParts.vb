''' <summary>Part lookup (PARTS); returns the part number in SysVar.iStrData.</summary>
Public Class LookParts
    Inherits FrmTable

    Public Sub New(ByVal cSeed As String)
        MyBase.New("Part", Nothing, "", Nothing, "SELECT PARTNO, DESCRIPT, CATCODE, QTY, PRICE FROM PARTS ORDER BY PARTNO")
        SetLook("PARTNO", "PARTNO", cSeed)
    End Sub
End Class
