' A dialog form that edits one C1Schedule appointment in place. On load it begins an edit on the
' appointment and fills the date pickers, time pickers and text boxes from it. When the
' appointment has no subject, the customer code and unit passed to the constructor are used
' instead. Save rejects an end earlier than the start, writes the fields back and ends the edit.
' Delete only tags the appointment "DELETE" and returns OK, so the form does not remove the
' appointment itself. The customer box is checked against the customer table and can open a lookup
' dialog with F5 or a double click.
Imports C1.Win.C1Schedule
Imports C1.C1Schedule
Imports C1.C1Schedule.Exchange

Public Class SDetail
    Dim sSched As C1.Win.C1Schedule.C1Schedule
    Dim aAppoint As C1.C1Schedule.Appointment
    Dim cUnitNo As String
    Dim cCustCode As String

    ''' <summary>
    ''' The schedule is kept for its time scale when the end time is shifted. The cust and unit
    ''' values are defaults, used only when the appointment's subject is empty.
    ''' </summary>
    Public Sub New(ByVal sSh As C1.Win.C1Schedule.C1Schedule, ByVal aAppt As C1.C1Schedule.Appointment, ByVal cCust As String, ByVal cUnit As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        sSched = sSh
        aAppoint = aAppt
        cCustCode = cCust.ToString
        cUnitNo = cUnit.ToString
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' SysVar.iStrData is cleared before the lookup opens because the lookup returns its selection
    ''' through that same shared field; on any result other than OK the text box keeps its old
    ''' value.
    ''' </summary>
    Sub LookCustomer()
        SysVar.iStrData = " "
        Dim LK As New LookCust(txtCustId.Text.ToString, "CUSTID")
        If LK.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtCustId.Text = SysVar.iStrData.ToString
        End If
        LK.Dispose()
    End Sub
    Sub LoadAppt()
        'Initialise the MinDate to the earliest time
        dpStart.Value = aAppoint.Start.Date
        dpEnd.Value = aAppoint.End.Date
        ' Each MinDate is set before the matching Value is assigned, since a picker throws when
        ' given a value below its MinDate.
        tpStart.MinDate = aAppoint.Start.Date
        tpEnd.MinDate = aAppoint.Start

        tpEnd.Value = aAppoint.End
        dpEnd.MinDate = aAppoint.Start

        tpStart.Value = aAppoint.Start
        tpEnd.Value = aAppoint.End

        'Get the Unit details
        txtCustId.Text = aAppoint.Subject.ToString.Trim
        txtDescription.Text = aAppoint.Body.ToString.Trim
        txtUnitNo.Text = aAppoint.Location.ToString.Trim

        Dim c As String = txtCustId.Text.ToString.Trim
        'Show Customer Company Information.
        lblCustName.ResetText()
        ' An empty subject takes the constructor defaults, and in that case the customer name
        ' label stays blank.
        If c.ToString.Length > 0 Then
            lblCustName.Text = SysFunc.GetCustomerName(c.ToString)
        Else
            txtCustId.Text = cCustCode.ToString.Trim
            txtUnitNo.Text = cUnitNo.ToString.Trim
        End If
        c = Nothing
    End Sub
    Private Sub SDetail_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GC.Collect()
    End Sub

    Private Sub SDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set Tip
        ToolTip.SetToolTip(dpStart, "Appointment Starting on Date.")
        ToolTip.SetToolTip(dpEnd, "Appointment Ending on Date")
        ToolTip.SetToolTip(tpStart, "Appointment Starting Time")
        ToolTip.SetToolTip(tpEnd, "Appointment Ending Time")
        ToolTip.SetToolTip(txtDescription, "Appointment description")
        ToolTip.SetToolTip(txtCustId, "Enter Customer this Appointment booking for. Enter Customer Code or Press F5 or Double Click to Select Customer From Customer List.")
        ToolTip.SetToolTip(txtUnitNo, "Appointment for Customer Uniot Number")
        ToolTip.SetToolTip(btnSave, "Save Appointment")
        ToolTip.SetToolTip(btnDelete, "Remove/Delete Appointment")
        ToolTip.SetToolTip(btnExit, "Close without saving")

        ' The matching EndEdit is called only in btnSave_Click; Delete and Exit close the form
        ' without calling it.
        aAppoint.BeginEdit()
        LoadAppt()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        ' Save and Delete both return OK, so this tag is what tells them apart.
        aAppoint.Tag = "DELETE"
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not CheckTimes() Then Exit Sub
        Try
            aAppoint.Subject = txtCustId.Text.ToString.Trim
            aAppoint.Body = txtDescription.Text.ToString.Trim
            aAppoint.Location = txtUnitNo.Text.ToString.Trim
            ' The day comes from the date picker and the time of day from the time picker, so a
            ' picked day at 00:00 plus 14:30 gives that day at 14:30.
            aAppoint.Start = dpStart.Value.Date.Add(tpStart.Value.TimeOfDay)
            aAppoint.End = dpEnd.Value.Date.Add(tpEnd.Value.TimeOfDay)
            aAppoint.ReminderSet = False
        Finally
            aAppoint.EndEdit()
        End Try
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' An equal start and end pass; only an end strictly earlier than the start fails, after a
    ''' message is shown.
    ''' </summary>
    Private Function CheckTimes() As Boolean
        Dim sP As DateTime = dpStart.Value.Date.Add(tpStart.Value.TimeOfDay)
        Dim eP As DateTime = dpEnd.Value.Date.Add(tpEnd.Value.TimeOfDay)
        CheckTimes = True
        If eP < sP Then
            MsgBox("The end date you entered occurs before the start date.", MsgBoxStyle.Exclamation, "Date Validation")
            CheckTimes = False
        End If

        sP = DateTime.MinValue
    End Function

    ''' <summary>
    ''' The start keeps its time of day while moving to the new day. If the end now falls before the
    ''' start, the end becomes the start plus the calendar time scale (start 10:00 with a 30-minute
    ''' scale gives 10:30). Otherwise the end minimums are raised to the new start.
    ''' </summary>
    Private Sub dpStart_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dpStart.ValueChanged
        Dim tOD As TimeSpan = tpStart.Value.TimeOfDay
        tpStart.MinDate = dpStart.Value.Date
        tpStart.Value = dpStart.Value.Date.Add(tOD)
        Dim sP As DateTime = dpStart.Value.Date.Add(tpStart.Value.TimeOfDay)
        Dim eP As DateTime = dpEnd.Value.Date.Add(tpEnd.Value.TimeOfDay)

        If eP < sP Then
            eP = sP.Add(sSched.CalendarInfo.TimeScale)
            dpEnd.Value = eP
            tpEnd.Value = eP
        Else
            tpEnd.MinDate = sP
            dpEnd.MinDate = sP
        End If
    End Sub


    Private Sub txtCustID_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustId.DoubleClick
        LookCustomer()
    End Sub

    Private Sub txtCustId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustId.KeyDown
        If e.KeyCode = Keys.F5 Then
            ' Setting Handled keeps the F5 key from reaching the text box.
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    ''' <summary>
    ''' The code is uppercased and passed through SysFunc.FillInSpace at width 20 before the
    ''' CUSTOMER_CUSTID search, and empty input skips the check. An unknown code clears the box and
    ''' cancels validation, which keeps focus in it.
    ''' </summary>
    Private Sub txtCustID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCustId.Validating
        Dim C As String = txtCustId.Text.ToString.ToUpper.Trim
        lblCustName.ResetText()
        'Validate Customer Code.
        If C.ToString.Length > 0 Then
            If C.ToString.Length < 20 Then
                C = SysFunc.FillInSpace(C.ToString, 20)
            End If
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(C.ToString), "CUSTOMER_CUSTID", False, False) Then
                lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCustId.Clear()
                e.Cancel = True
            End If
        End If
        C = Nothing
    End Sub
End Class
