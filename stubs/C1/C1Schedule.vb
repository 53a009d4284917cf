' Stand-in for the ComponentOne schedule (namespaces C1.C1Schedule, C1.C1Schedule.Exchange and
' C1.Win.C1Schedule): an appointment record and a schedule control with its time scale.
Imports System.Windows.Forms

Namespace C1.C1Schedule
    Public Class Appointment
        Public Property Start As Date
        Public Property [End] As Date
        Public Property Subject As String = ""
        Public Property Body As String = ""
        Public Property Location As String = ""
        Public Property Tag As Object
        Public Property ReminderSet As Boolean
        Public Sub BeginEdit()
        End Sub
        Public Sub EndEdit()
        End Sub
    End Class
End Namespace

Namespace C1.C1Schedule.Exchange
    ''' Placeholder of the imported-only namespace C1.C1Schedule.Exchange.
    Public Class ExchangeInfo
    End Class
End Namespace

Namespace C1.Win.C1Schedule
    Public Class CalendarInfo
        Public Property TimeScale As TimeSpan = TimeSpan.FromMinutes(30)
    End Class
    Public Class C1Schedule
        Inherits Panel
        Public ReadOnly Property CalendarInfo As New CalendarInfo
    End Class
End Namespace
