''' <summary>Notes (EMPNOTE) of one employee, opened from FrmEmployee.</summary>
Public Class EmpNote
    Inherits FrmTable

    Public Sub New(ByVal cEmpId As String)
        MyBase.New("Employee Note", SysVar.TEmpNoteTable, "EMPNOTE_EMPNOTEID", {"EMPNOTEID:L:Note No.", "NOTEDATE:D:Date", "NOTES:T:Note"}, "SELECT EMPNOTEID, NOTEDATE, NOTES FROM EMPNOTE WHERE STAFFID = @P ORDER BY NOTEDATE, EMPNOTEID")
        SetParent("STAFFID", cEmpId)
    End Sub
End Class
