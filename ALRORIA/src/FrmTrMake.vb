''' <summary>Vehicle makes (TRMAKE) of the Make lists, opened from Tables.</summary>
Public Class FrmTrMake
    Inherits FrmTable

    Public Sub New()
        MyBase.New("Vehicle Make", SysVar.TTrMakeTable, "TRMAKE_MAKE", {"MAKE:20:Vehicle Make"}, "SELECT MAKE FROM TRMAKE ORDER BY MAKE")
    End Sub
End Class
