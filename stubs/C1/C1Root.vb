' Placeholder for the imported-only ComponentOne namespace C1: nothing of it is used.
Namespace C1
    Public Class C1Info
    End Class
End Namespace
