''' <summary>Labour code lookup (LABOUR); returns the labour code in SysVar.iStrData.</summary>
Public Class LookLab
    Inherits FrmTable

    Public Sub New(ByVal cSeed As String)
        MyBase.New(If(SysFunc.RetIsItUS, "Labor", "Labour"), Nothing, "", Nothing, "SELECT LABNO, DESCRIPT, PRICE FROM LABOUR ORDER BY LABNO")
        SetLook("LABNO", "LABNO", cSeed)
    End Sub
End Class
