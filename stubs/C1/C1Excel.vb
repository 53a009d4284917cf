' Placeholder for the imported-only ComponentOne namespace C1.C1Excel: nothing of it is used.
Namespace C1.C1Excel
    Public Class C1ExcelInfo
    End Class
End Namespace
