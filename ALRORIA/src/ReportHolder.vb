''' <summary>
''' Wraps a C1Report so that ToString returns the report's name, or "Unnamed Report" when that name
''' is empty.
''' </summary>
Public Class ReportHolder

    Public ReadOnly Report As C1.C1Report.C1Report
    Public Sub New(ByVal sourceReport As C1.C1Report.C1Report)
        Me.Report = sourceReport
    End Sub

    Public Overrides Function ToString() As String
        Dim s As String = Report.ReportName
        If s.Length = 0 Then
            s = "Unnamed Report"
        End If
        Return s
    End Function

End Class
