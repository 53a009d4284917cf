''' <summary>Employee lookup (STAFF); returns the employee id in SysVar.iStrData.</summary>
Public Class LookEmp
    Inherits FrmTable

    Public Sub New(ByVal cSeed As String)
        MyBase.New("Employee", Nothing, "", Nothing, "SELECT ID, LASTNAME, FIRSTNAME, POSITION, PHONE FROM STAFF ORDER BY ID")
        SetLook("ID", "ID", cSeed)
    End Sub
End Class
