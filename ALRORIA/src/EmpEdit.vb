' Shows one employee row from the shared table SysVar.TStaffTable for adding or editing, and
' writes it back. The constructor stores the employee code and the add/edit flag. The Load handler
' sets tooltips and upper-casing, then calls LoadEmpRec, which sets the input masks and either
' blanks the fields with client defaults or finds the row and copies its fields in.
' txtId_Validating sets lAddErr, which btnSave checks before it inserts, or re-finds and locks,
' and then writes every field. Results go back to the caller through SysVar.iRetVal and
' DialogResult: OK on save, No on cancel.
Imports System.ComponentModel
Public Class EmpEdit
    ''' <summary>
    ''' Employee code from the caller. It is normalized before each lookup and reset when the form
    ''' closes.
    ''' </summary>
    Private cEmpId As String
    ''' <summary>
    ''' True takes the insert path in LoadEmpRec and btnSave; false takes the find-and-edit path.
    ''' </summary>
    Private lNewEmp As Boolean
    ''' <summary>
    ''' Set by txtId_Validating when the code is blank or already on file; while true, btnSave
    ''' refuses to save.
    ''' </summary>
    Private lAddErr As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' cCode must not be Nothing, since ToString is called on it here.
    ''' </summary>
    Friend Sub New(ByVal cCode As String, ByVal lNew As Boolean)
        Me.New()
        cEmpId = cCode.ToString 'assign value to employee id
        lNewEmp = lNew 'set if new record or editing
    End Sub
    'load employee record - if not new employee
    Private Sub LoadEmpRec()
        ' Reset here so an error flag from an earlier check does not block the save.
        lAddErr = False 'set error flag to false
        TdbPhone.MaxLength = 14
        TdbPhone.EditMask = "(999) 999-9999"
        ' SaveLiterals off means the control's value excludes the mask's literal characters, so
        ' the phone is kept as its ten digits only.
        TdbPhone.MaskInfo.SaveLiterals = False
        ' The country default is trimmed and upper-cased, so "Canada " still matches. Canada gets
        ' a 3-3-3 mask and other countries get 3-2-4; both are 11 characters with dashes.
        If SysFunc.RetClientDefault("COUNTRY").ToString.Trim.ToUpper = "CANADA" Then
            tdbSinNo.MaxLength = 11
            tdbSinNo.EditMask = "999-999-999"
        Else
            tdbSinNo.MaxLength = 11
            tdbSinNo.EditMask = "999-99-9999"
        End If
        tdbSinNo.MaskInfo.SaveLiterals = False
        tdbCellNo.MaxLength = 14
        tdbCellNo.EditMask = "(999) 999-9999"
        tdbCellNo.MaskInfo.SaveLiterals = False
        If lNewEmp Then 'its new record, clear screen and make current
            txtId.Clear()
            txtLastName.Clear()
            txtFirstName.Clear()
            txtAddr1.Clear()
            txtAddr2.Clear()
            C1NHourRate.Value = 0
            C1NSalary.Value = 0
            txtCity.Clear()
            ' A new record starts with the client's default province, country and phone number
            ' rather than blanks.
            txtProvince.Text = SysFunc.RetClientDefault("PROVINCE")
            txtCountry.Text = SysFunc.RetClientDefault("COUNTRY")
            txtPostalCode.Clear()
            TdbPhone.Clear()
            TdbPhone.Value = SysFunc.RetClientDefault("PHONE")
            tdbCellNo.Clear()
            tdbCellNo.Value = SysFunc.RetClientDefault("PHONE")
            txtEMail.Clear()
            txtPosition.Clear()
            tdbSinNo.Value = ""
            ChkActive.Checked = True
            ' The start date defaults to today with no time part; the birth and end dates start
            ' empty.
            C1DStartDate.Value = Now.Date
            C1DBirthDate.Clear()
            C1DEndDate.Clear()
            txtId.Focus()
        Else 'its existing record, find record and display it
            ' Same key normalization as in btnSave and txtId_Validating: trim, upper-case, then
            ' SysFunc.FillInSpace to 20 when shorter. All three must stay identical or lookups
            ' will miss.
            cEmpId = cEmpId.ToString.Trim.ToUpper
            If cEmpId.ToString.Length < 20 Then
                cEmpId = SysFunc.FillInSpace(cEmpId.ToString, 20)
            End If
            ' Finds the row by the STAFF_ID index. If nothing is found, no message is shown, the
            ' fields keep their designer values and txtId stays enabled.
            If SysVar.TStaffTable.Find("ID:" & SysFunc.PrepareStr(cEmpId.ToString), "STAFF_ID", False, False) Then
                txtId.Text = DBFOpen.GetStrData(SysVar.TStaffTable, "Id").ToString.Trim
                txtLastName.Text = DBFOpen.GetStrData(SysVar.TStaffTable, "LastName").ToString.Trim
                txtFirstName.Text = DBFOpen.GetStrData(SysVar.TStaffTable, "FirstName").ToString.Trim
                txtAddr1.Text = DBFOpen.GetStrData(SysVar.TStaffTable, "Addr1").ToString.Trim
                txtAddr2.Text = DBFOpen.GetStrData(SysVar.TStaffTable, "Addr2").ToString.Trim
                txtCity.Text = DBFOpen.GetStrData(SysVar.TStaffTable, "City").ToString.Trim
                txtProvince.Text = DBFOpen.GetStrData(SysVar.TStaffTable, "Province").ToString.Trim
                txtPostalCode.Text = DBFOpen.GetStrData(SysVar.TStaffTable, "PostalCode").ToString.Trim
                TdbPhone.Value = DBFOpen.GetStrData(SysVar.TStaffTable, "Phone").ToString.Trim
                tdbSinNo.Value = DBFOpen.GetStrData(SysVar.TStaffTable, "SinNo").ToString.Trim
                C1NHourRate.Value = DBFOpen.GetDoubleData(SysVar.TStaffTable, "HourRate")
                C1NSalary.Value = DBFOpen.GetDoubleData(SysVar.TStaffTable, "Salary")
                tdbCellNo.Value = DBFOpen.GetStrData(SysVar.TStaffTable, "CellNo").ToString.Trim
                txtPosition.Text = DBFOpen.GetStrData(SysVar.TStaffTable, "Position").ToString.Trim
                txtEMail.Text = DBFOpen.GetStrData(SysVar.TStaffTable, "EMail").ToString.Trim
                txtCountry.Text = DBFOpen.GetStrData(SysVar.TStaffTable, "Country").ToString.Trim
                ChkActive.Checked = DBFOpen.GetBooleanData(SysVar.TStaffTable, "Active")
                ' A null date clears the control instead of assigning a value to it.
                If SysVar.TStaffTable.Get("StartDate").IsNull = True Then
                    C1DStartDate.Clear()
                Else
                    C1DStartDate.Value = SysVar.TStaffTable.Get("StartDate").Value
                End If
                If SysVar.TStaffTable.Get("BirthDate").IsNull = True Then
                    C1DBirthDate.Clear()
                Else
                    C1DBirthDate.Value = SysVar.TStaffTable.Get("BirthDate").Value
                End If
                If SysVar.TStaffTable.Get("EndDate").IsNull = True Then
                    C1DEndDate.Clear()
                Else
                    C1DEndDate.Value = SysVar.TStaffTable.Get("EndDate").Value
                End If
                ' The code cannot be changed when editing, because btnSave finds the row by cEmpId
                ' and writes txtId back as the Id.
                txtId.Enabled = False
                txtFirstName.Focus()
            End If
        End If

    End Sub
    'clear variables when form is closed
    Private Sub EmpEdit_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Resetting state here means a reused form instance starts clean. GC.Collect forces a full
        ' garbage collection.
        lAddErr = False
        cEmpId = vbNullString
        lNewEmp = False
        GC.Collect()
    End Sub
    Private Sub EmpEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtId, "Enter Unique Employee Code")
        ToolTip.SetToolTip(txtLastName, "Employee Last Name")
        ToolTip.SetToolTip(txtFirstName, "Employee First Name")
        ToolTip.SetToolTip(txtAddr1, "Mailing Address Line 1")
        ToolTip.SetToolTip(txtAddr2, "Mailing Address Line 2")
        ToolTip.SetToolTip(txtCity, "Mailing City")
        ToolTip.SetToolTip(txtProvince, "Mailing Province")
        ToolTip.SetToolTip(txtPostalCode, "Mailing Postal Code")
        ToolTip.SetToolTip(TdbPhone, "Telephone Number")
        ToolTip.SetToolTip(tdbSinNo, "Employee S.I.N / S.S.N Number")
        ToolTip.SetToolTip(txtEMail, "Employee - E-Mail Address")
        ToolTip.SetToolTip(txtPosition, "Employee Employment Position")
        ToolTip.SetToolTip(tdbCellNo, "Employee Cellular Number")
        ToolTip.SetToolTip(C1NSalary, "Employee - If Salaried Employee - Enter Salary per pay period")
        ToolTip.SetToolTip(C1NHourRate, "Employee - If paid on Hourly basis - Enter Hourly Rate")
        ToolTip.SetToolTip(C1DStartDate, "Enter First Day of Employment - Date")
        ToolTip.SetToolTip(C1DEndDate, "Enter last day of employment")
        ToolTip.SetToolTip(txtCountry, "Mailing Address - Country")
        ToolTip.SetToolTip(ChkActive, "Check for active - current employee")
        ToolTip.SetToolTip(C1DBirthDate, "Enter Employee Date of Birth")
        ToolTip.SetToolTip(btnSave, "Save Employee Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Employee Edit Screen")
        ' Upper-casing on entry means the code the user sees already matches the upper-cased key
        ' used in lookups.
        txtId.CharacterCasing = CharacterCasing.Upper
        txtProvince.CharacterCasing = CharacterCasing.Upper
        txtPostalCode.CharacterCasing = CharacterCasing.Upper
        ' Called last so the tooltips and casing are set before fields are filled and focus is
        ' set.
        LoadEmpRec() 'display record for edit/add
    End Sub

    Private Sub EmpEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter (character 13) is swallowed and turned into Tab, so Enter moves to the next field
        ' instead of acting as a button.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    'Close form
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' An empty iRetVal and a result of No tell the caller nothing was saved.
        SysVar.iRetVal = ""
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub
    'save record
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Blocks saving while the last code check failed, for example a duplicate code such as one
        ' already on file.
        If lAddErr Then
            MsgBox("Error in Code.  Please Re-Enter Code", MsgBoxStyle.Critical, "Add Employee Record")
            Exit Sub
        End If
        If lNewEmp Then 'is it new file - insert new record
            ' Insert adds a new row, and the field writes below fill it before Post.
            SysVar.TStaffTable.Insert()
        Else 'its existing record, check for record lock before saving
            ' TStaffTable is shared, so the row is found again to make sure the current row is
            ' this employee before writing.
            cEmpId = cEmpId.ToString.Trim.ToUpper
            If cEmpId.ToString.Length < 20 Then
                cEmpId = SysFunc.FillInSpace(cEmpId.ToString, 20)
            End If
            ' Both a failed find and a failed lock show the same "locked" message and leave the
            ' record unchanged.
            If Not SysVar.TStaffTable.Find("ID:" & SysFunc.PrepareStr(cEmpId.ToString), "STAFF_ID", False, False) Then
                MsgBox("Employee Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Employee Record")
                Exit Sub
            End If
            If Not DBFOpen.LockRecord(SysVar.TStaffTable, "Employee Record") Then
                MsgBox("Employee Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Employee Record")
                Exit Sub
            End If
        End If
        ' Only the Id is trimmed and upper-cased; the other text fields are stored exactly as
        ' typed.
        SysVar.TStaffTable.PutString("Id", txtId.Text.ToString.Trim.ToUpper)
        SysVar.TStaffTable.PutString("LastName", txtLastName.Text.ToString)
        SysVar.TStaffTable.PutString("FirstName", txtFirstName.Text.ToString)
        SysVar.TStaffTable.PutString("Addr1", txtAddr1.Text.ToString)
        SysVar.TStaffTable.PutString("Addr2", txtAddr2.Text.ToString)
        SysVar.TStaffTable.PutString("City", txtCity.Text.ToString)
        SysVar.TStaffTable.PutString("PostalCode", txtPostalCode.Text.ToString)
        SysVar.TStaffTable.PutString("Province", txtProvince.Text.ToString)
        SysVar.TStaffTable.PutString("Phone", TdbPhone.Value.ToString)
        SysVar.TStaffTable.PutString("Sinno", tdbSinNo.Value.ToString)
        SysVar.TStaffTable.PutString("Position", txtPosition.Text.ToString)
        SysVar.TStaffTable.PutString("EMail", txtEMail.Text.ToString)
        SysVar.TStaffTable.PutString("Country", txtCountry.Text.ToString)
        SysVar.TStaffTable.PutString("CellNo", tdbCellNo.Value.ToString)
        SysVar.TStaffTable.PutBoolean("Active", ChkActive.Checked)
        SysVar.TStaffTable.PutDouble("HourRate", C1NHourRate.Value)
        SysVar.TStaffTable.PutDouble("Salary", C1NSalary.Value)
        ' ValueIsDbNull means the user cleared the date, so the field is nulled rather than left
        ' holding its old value.
        If Not C1DStartDate.ValueIsDbNull Then
            SysVar.TStaffTable.PutDateTime("StartDate", C1DStartDate.Value)
        Else 'clear date field on record
            SysVar.TStaffTable.PutNull("StartDate")
        End If
        If Not C1DBirthDate.ValueIsDbNull Then
            SysVar.TStaffTable.PutDateTime("BirthDate", C1DBirthDate.Value)
        Else 'clear date field on record
            SysVar.TStaffTable.PutNull("BirthDate")
        End If
        If Not C1DEndDate.ValueIsDbNull Then
            SysVar.TStaffTable.PutDateTime("EndDate", C1DEndDate.Value)
        Else 'clear date field on record
            SysVar.TStaffTable.PutNull("EndDate")
        End If
        ' Stamps the record with the current user and the time of this save.
        SysVar.TStaffTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
        SysVar.TStaffTable.PutDateTime("ChgDate", Now)
        ' Post commits the row. Unlock then releases the current row, which on the insert path is
        ' the newly added one.
        SysVar.TStaffTable.Post() 'save changes to record
        SysVar.TStaffTable.Unlock(SysVar.TStaffTable.CurrentRow.RowId) 'release lock on current record
        ' Gives the caller the code as typed in the box, without the 20-character padding.
        SysVar.iRetVal = txtId.Text.ToString()
        Me.DialogResult = Windows.Forms.DialogResult.OK 'close form with OK result
    End Sub
    'validate primary key unique when adding new record
    Private Sub txtId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtId.Validating
        ' Checks, when adding, that the code is not blank and is not already on file.
        Dim cCode As String
        cCode = txtId.Text.ToString.Trim.ToUpper
        lAddErr = False 'set error flag to false
        If cCode.ToString.Length > 0 Then
            ' Padded like the stored key. For example, "AB1" gets the same 20-character form that
            ' LoadEmpRec and btnSave search with.
            cCode = SysFunc.FillInSpace(cCode.ToString, 20)
            ' Finding a match means the code is taken: the box is cleared, lAddErr is set, and
            ' e.Cancel keeps focus in the box.
            If SysVar.TStaffTable.Find("ID:" & SysFunc.PrepareStr(cCode.ToString), "STAFF_ID", False, False) Then
                lAddErr = True
                MsgBox("Employee Code Already on File. Please Enter a Unique Employee Code!", MsgBoxStyle.Critical, "Employee ID Validation")
                txtId.Clear() 'erase display
                e.Cancel = True
            End If
        Else 'empty code
            ' A blank code sets lAddErr but does not cancel, so focus can leave; btnSave still
            ' refuses until a valid code is entered.
            MsgBox("Blank Employee ID. Please Enter a Unique Employee ID!", MsgBoxStyle.Critical, "Employee ID Validation")
            lAddErr = True
        End If
        cCode = vbNullString
    End Sub
End Class
