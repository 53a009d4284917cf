''' <summary>Hours (cost) entries (EMPHOURS) of one employee by invoice or work order, opened from FrmEmployee.</summary>
Public Class EmpNH
    Inherits FrmTable

    Public Sub New(ByVal cEmpId As String)
        MyBase.New("Employee Hours", SysVar.TEmpHoursTable, "EMPHOURS_EHID", {"EHID:L:Entry No.", "HOURDATE:D:Date", "INVOICE:L:Invoice No.", "ORDERNUM:L:Work Order No.", "TOTAL:M:Labour Cost"}, "SELECT EHID, HOURDATE, INVOICE, ORDERNUM, TOTAL FROM EMPHOURS WHERE EMPID = @P ORDER BY HOURDATE, INVOICE")
        SetParent("EMPID", cEmpId)
    End Sub

    Protected Overrides Function NewEditor(ByVal cKey As String, ByVal cMode As String) As EditTable
        Return New EditHours(cTitle, cFields, cKey, cMode)
    End Function

    Private Class EditHours
        Inherits EditTable

        Public Sub New(ByVal cT As String, ByVal cFlds() As String, ByVal cKey As String, ByVal cMode As String)
            MyBase.New(cT, SysVar.TEmpHoursTable, "EMPHOURS_EHID", cFlds, cKey, cMode)
        End Sub

        Protected Overrides Function CheckRec() As Boolean
            If Val(Ctl("INVOICE").Text) = 0 OrElse SysVar.TInvoiceTable.Find("INVOICE:" & CLng(Val(Ctl("INVOICE").Text)), "INVOICE_INVOICE", False, False) Then Return True
            MsgBox("Invoice Number not on File!", MsgBoxStyle.Critical, Text)
            Return False
        End Function
    End Class
End Class
