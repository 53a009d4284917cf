' Placeholder for the imported-only ComponentOne namespace C1.C1Zip: nothing of it is used.
Namespace C1.C1Zip
    Public Class C1ZipInfo
    End Class
End Namespace
