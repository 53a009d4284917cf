''' <summary>Views the hours (cost) entries (EMPHOURS) of one employee, opened from FrmEmployee.</summary>
Public Class VEmpHours
    Inherits EmpNH

    Public Sub New(ByVal cEmpId As String)
        MyBase.New(cEmpId)
        btnAdd.Visible = False : btnEdit.Visible = False : btnDel.Visible = False
    End Sub
End Class
