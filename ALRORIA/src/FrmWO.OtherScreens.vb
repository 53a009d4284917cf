Partial Public Class FrmWO
    Inherits System.Windows.Forms.Form

    ' Work-order menu items that open dialogs of the customer, parts, hours, appointment and
    ' reminder screens.

    Private Sub mnuWOEditCustomer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWOEditCustomer.Click
        If lblCust_Id.Text.ToString.Trim.Length = 0 OrElse Not SysFunc.ScrAccess(SysVar.CUSTOMER_MAINTENANCE, "W") Then Exit Sub
        ShowWODialog(New CustEdit(lblCust_Id.Text.ToString.Trim, False, "EDIT"), "WV")
    End Sub

    Private Sub mnuWOViewCustomerInformation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWOViewCustomerInformation.Click
        If lblCust_Id.Text.ToString.Trim.Length = 0 OrElse Not SysFunc.ScrAccess(SysVar.CUSTOMER_MAINTENANCE, "WV") Then Exit Sub
        ShowWODialog(New CustEdit(lblCust_Id.Text.ToString.Trim, False, "VIEW"), "WV")
    End Sub

    Private Sub mnuWOPartPO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWOPartPO.Click
        If Not SysFunc.ScrAccess(SysVar.PARTS_MAINTENANCE, "W") Then Exit Sub
        Dim PO As New FrmPO
        PO.ShowDialog(Me)
        PO.Dispose()
    End Sub

    Private Sub mnuWOHours_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWOHours.Click
        ShowWODialog(New DocHours(nOrderNum, "WO"), "W")
    End Sub

    Private Sub mnuWOAppointment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWOAppointment.Click
        If Not SysFunc.ScrAccess(SysVar.WORKORDER_MAINTENANCE, "W") Then Exit Sub
        Dim Sched As New FrmSched(lblCust_Id.Text.ToString.Trim, lblUnitNo.Text.ToString.Trim)
        Sched.ShowDialog(Me)
        Sched.Dispose()
    End Sub

    Private Sub mnuWODeductibleInsured_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWODeductibleInsured.Click
        ShowWODialog(New FrmDedWO(nOrderNum, "EDIT"), "W")
    End Sub

    Private Sub mnuWOReminder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWOReminder.Click
        Dim cCust As String = lblCust_Id.Text.ToString.Trim
        If cCust.Length = 0 OrElse Not SysFunc.ScrAccess(SysVar.WORKORDER_MAINTENANCE, "WV") Then Exit Sub
        Dim TruckId As Long = 0
        If SysVar.TWOrderTable.Find("ORDERNUM:" & nOrderNum, "WORDER_ORDERNUM", False, False) Then TruckId = DBFOpen.GetInt64Data(SysVar.TWOrderTable, "TruckId")
        If TruckId > 0 Then
            Dim form As New FrmMaintSch(cCust, TruckId)
            form.ShowDialog(Me)
            form.Dispose()
        Else
            MsgBox("No Vehicle Information to link service reminder to!", MsgBoxStyle.Critical, "Service Reminder")
        End If
    End Sub

    Private Sub mnuWOSMSText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWOSMSText.Click
        Dim cCust As String = lblCust_Id.Text.ToString.Trim
        If cCust.Length = 0 Then
            MsgBox("No Customer to send a text message to!", MsgBoxStyle.Critical, "SMS Text")
            Exit Sub
        End If
        If Not SysFunc.ScrAccess(SysVar.WORKORDER_MAINTENANCE, "WV") Then Exit Sub
        Dim form As New FrmText(cCust)
        form.ShowDialog(Me)
        form.Dispose()
    End Sub
End Class
