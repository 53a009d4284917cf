' Placeholder for the imported-only ComponentOne namespace C1.Win.C1FlexGrid: nothing of it is used.
Namespace C1.Win.C1FlexGrid
    Public Class C1FlexGridInfo
    End Class
End Namespace
