''' <summary>
''' Vehicles due for service: the service reminders (MAINTSCH) due within the next 30 days or
''' overdue, with the vehicle's customer and unit (TRUCK). Reminders opens the vehicle's reminders.
''' </summary>
Public Class FrmReminder
    Inherits FrmTable

    Private Const DUE_SQL As String = "SELECT M.MAINTID, M.SCHDATE, T.CUST_ID, T.UNITNO, M.MAINTDESC, M.TRUCKID FROM MAINTSCH M INNER JOIN TRUCK T ON T.TRUCKID = M.TRUCKID WHERE M.SCHDATE <= @D ORDER BY M.SCHDATE, T.CUST_ID"

    Public Sub New()
        MyBase.New("Service Reminder", SysVar.TMaintSchTable, "MAINTSCH_MAINTID", {"MAINTID:L:Reminder No.", "SCHDATE:D:Service Due Date", "MAINTDESC:40:Service Description"}, DUE_SQL)
        aPar = {"@D", SysFunc.RetDBDateFormatTime(Now.Date.AddDays(30))}
        nRight = SysVar.CUSTOMER_MAINTENANCE
        btnAdd.Visible = False : btnEdit.Visible = False : btnDel.Visible = False
        AddButton("&Reminders", "Service Reminders of the Vehicle Highlighted", AddressOf btnVehicle_Click)
    End Sub

    ''' <summary>True when some vehicle is due for service (the start-up shows the list only then).</summary>
    Public Shared Function AnyDue() As Boolean
        Return EditTable.SqlTable(DUE_SQL, "@D", SysFunc.RetDBDateFormatTime(Now.Date.AddDays(30))).Rows.Count > 0
    End Function

    Protected Overrides Function NewEditor(ByVal cKey As String, ByVal cMode As String) As EditTable
        Return MyBase.NewEditor(cKey, "VIEW")
    End Function

    Private Sub FrmReminder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = "Vehicles Due for Service by " & Format(Now.Date.AddDays(30), "MMM dd, yyyy")
    End Sub

    Private Sub btnVehicle_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If CurKey() = "" OrElse Not SysFunc.ScrAccess(nRight, "WV") Then Exit Sub
        Dim fMaint As New FrmMaintSch(DbGTable.CurrentRow.Cells("CUST_ID").Value.ToString.Trim, CLng(DbGTable.CurrentRow.Cells("TRUCKID").Value))
        fMaint.ShowDialog(Me)
        fMaint.Dispose()
        OpenDatabases()
    End Sub
End Class
