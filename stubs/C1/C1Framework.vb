' Placeholder for the imported-only ComponentOne namespace C1.Framework: nothing of it is used.
Namespace C1.Framework
    Public Class FrameworkInfo
    End Class
End Namespace
