Imports C1.C1Schedule

''' <summary>
''' The appointment book: appointments from the chosen date on, each edited in SDetail (Subject
''' holds the customer code, Location the unit, Body the description). They are kept beside the
''' data file in "&lt;data file&gt;.APPT.XML". cCust and cUnit fill a new appointment.
''' </summary>
Public Class FrmSched
    Private cCustCode As String
    Private cUnitNo As String
    Private tAppt As DataTable

    Public Sub New(Optional ByVal cCust As String = "", Optional ByVal cUnit As String = "")
        InitializeComponent()
        cCustCode = If(cCust, "").Trim
        cUnitNo = If(cUnit, "").Trim
    End Sub

    Private Shared Function ApptFile() As String
        Return SysVar.iDataFilePath.ToString.Trim & SysVar.iDataFileName.ToString.Trim & ".APPT.XML"
    End Function

    ''' <summary>All appointments on file (an empty book when there is no file yet).</summary>
    Private Shared Function ReadAppt() As DataTable
        Dim t As New DataTable("APPOINTMENT")
        t.Columns.Add("APPTID", GetType(Long))
        t.Columns.Add("START", GetType(Date))
        t.Columns.Add("END", GetType(Date))
        t.Columns.Add("CUST_ID", GetType(String))
        t.Columns.Add("UNITNO", GetType(String))
        t.Columns.Add("DESCRIPTION", GetType(String))
        If System.IO.File.Exists(ApptFile()) Then t.ReadXml(ApptFile())
        Return t
    End Function

    Private Shared Sub SaveAppt(ByVal t As DataTable)
        t.WriteXml(ApptFile(), XmlWriteMode.WriteSchema)
    End Sub

    ''' <summary>Remove Appointments: deletes the appointments that ended before a date asked for.</summary>
    Public Shared Sub RemoveAppointments()
        Dim cWhen As String = InputBox("Remove Appointments ending before:", "Remove Appointments", Format(Now.Date.AddMonths(-1), "yyyy-MM-dd"))
        If cWhen.Trim.Length = 0 Then Exit Sub
        If Not IsDate(cWhen) Then
            MsgBox("Error in Date!", MsgBoxStyle.Critical, "Remove Appointments")
            Exit Sub
        End If
        If MsgBox("Remove all Appointments ending before " & Format(CDate(cWhen), "MMM dd, yyyy") & "?", MsgBoxStyle.YesNo, "Remove Appointments") <> MsgBoxResult.Yes Then Exit Sub
        Dim t As DataTable = ReadAppt()
        Dim aOld() As DataRow = t.Select("END < #" & Format(CDate(cWhen).Date, "MM/dd/yyyy") & "#")
        For Each r As DataRow In aOld
            r.Delete()
        Next
        t.AcceptChanges()
        SaveAppt(t)
        MsgBox(aOld.Length & " Appointment(s) Removed.", MsgBoxStyle.Information, "Remove Appointments")
    End Sub

    Private Sub ShowAppt()
        tAppt = ReadAppt()
        Dim v As New DataView(tAppt, "END >= #" & Format(dpFrom.Value.Date, "MM/dd/yyyy") & "#", "START", DataViewRowState.CurrentRows)
        DgvAppt.DataSource = v
        DgvAppt.Columns("APPTID").Visible = False
        DgvAppt.Columns("START").DefaultCellStyle.Format = "ddd MMM dd, yyyy  HH:mm"
        DgvAppt.Columns("END").DefaultCellStyle.Format = "ddd MMM dd, yyyy  HH:mm"
        DgvAppt.Columns("DESCRIPTION").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    Private Sub FrmSched_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(dpFrom, "Show the Appointments from this Date on")
        ToolTip.SetToolTip(btnNew, "Book a New Appointment on the Date shown")
        ToolTip.SetToolTip(btnEdit, "Change or Remove the Appointment Highlighted")
        ToolTip.SetToolTip(btnExit, "Close and Exit Appointments Screen")
        Text = "Appointments" & If(cCustCode.Length > 0, " - " & cCustCode & "  " & SysFunc.GetCustomerName(cCustCode), "")
        dpFrom.Value = Now.Date
        ShowAppt()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub FrmSched_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        '/*all enter key stroke will produce a tab key instead - move to next field*/
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub dpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dpFrom.ValueChanged
        If tAppt IsNot Nothing Then ShowAppt()
    End Sub

    ''' <summary>Edits row r (Nothing for a new appointment) in SDetail, then saves or deletes it.</summary>
    Private Sub EditAppt(ByVal r As DataRow)
        Dim aAppt As New Appointment
        If r Is Nothing Then
            aAppt.Start = dpFrom.Value.Date.AddHours(Math.Max(8, Now.Hour + 1))
            aAppt.End = aAppt.Start.Add(sSched.CalendarInfo.TimeScale)
        Else
            aAppt.Start = CDate(r("START")) : aAppt.End = CDate(r("END"))
            aAppt.Subject = r("CUST_ID").ToString : aAppt.Location = r("UNITNO").ToString : aAppt.Body = r("DESCRIPTION").ToString
        End If
        Dim fDet As New SDetail(sSched, aAppt, cCustCode, cUnitNo)
        If fDet.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            tAppt = ReadAppt()
            Dim nId As Long = If(r Is Nothing, 0, CLng(r("APPTID")))
            Dim rSave As DataRow = tAppt.Rows.Cast(Of DataRow).FirstOrDefault(Function(x) CLng(x("APPTID")) = nId)
            If Convert.ToString(aAppt.Tag) = "DELETE" Then
                If rSave IsNot Nothing Then rSave.Delete()
            Else
                If rSave Is Nothing Then
                    rSave = tAppt.NewRow()
                    rSave("APPTID") = If(tAppt.Rows.Count = 0, 1, CLng(tAppt.Compute("MAX(APPTID)", "")) + 1)
                    tAppt.Rows.Add(rSave)
                End If
                rSave("START") = aAppt.Start : rSave("END") = aAppt.End
                rSave("CUST_ID") = aAppt.Subject.ToUpper : rSave("UNITNO") = aAppt.Location : rSave("DESCRIPTION") = aAppt.Body
            End If
            tAppt.AcceptChanges()
            SaveAppt(tAppt)
            ShowAppt()
        End If
        fDet.Dispose()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        EditAppt(Nothing)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If DgvAppt.CurrentRow IsNot Nothing Then EditAppt(CType(DgvAppt.CurrentRow.DataBoundItem, DataRowView).Row)
    End Sub

    Private Sub DgvAppt_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvAppt.CellDoubleClick
        If e.RowIndex >= 0 Then btnEdit_Click(sender, e)
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
