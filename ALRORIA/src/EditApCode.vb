Public Class EditApCode
    Private cApCode As String
    Private lNewApCode As Boolean
    Private lAddErr As Boolean

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' cCode must not be Nothing, even for a new record, because ToString is called on it. lNew
    ''' True opens blank fields for a new code.
    ''' </summary>
    Friend Sub New(ByVal cCode As String, ByVal lNew As Boolean)
        Me.New()

        ' Pass the selected Payable Type Code and New Code Check Flag

        cApCode = cCode.ToString
        lNewApCode = lNew
    End Sub

    Private Sub LoadApTypeRec()
        Dim cSeekStr As String

        lAddErr = False                                     ' Reset Error on Load

        If lNewApCode Then                                  ' Check on New Payable Type Code Request
            txtApCode.Clear()
            txtDescript.Clear()
            txtApCode.Focus()                                 ' Set focus on new record Enter First Code
        Else                                                ' Editing Existing Payable Type
            ' APCODE index keys are space-padded to 20 characters, the code box's MaxLength, so a
            ' seek must use that width. For example, "FREIGHT" (7) gets 13 trailing spaces.
            cApCode = cApCode.ToString.Trim.ToUpper
            If cApCode.ToString.Length < 20 Then
                cApCode = cApCode.ToString & Space(20 - cApCode.ToString.Length)
            End If

            cSeekStr = "APCODE:" & SysFunc.PrepareStr(cApCode.ToString)
            If SysVar.TAPTypeTable.Find(cSeekStr, "APTYPE_APCODE", False, False) Then
                txtApCode.Text = DBFOpen.GetStrData(SysVar.TAPTypeTable, "ApCode").ToString.Trim
                txtDescript.Text = DBFOpen.GetStrData(SysVar.TAPTypeTable, "Descript").ToString.Trim
                ' The code is the record key, so it stays fixed while editing and Save seeks the
                ' same record that was loaded here.
                txtApCode.Enabled = False                      ' Block Modification of Code
                txtDescript.Focus()                             ' Set Focus on Payable Type Description for Changes
            End If
        End If
    End Sub

    Private Sub EditApCode_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Reset Flags and Memvars when Closing

        cApCode = Nothing
        lNewApCode = False                              ' Set to Default of False for next use
        lAddErr = False
        GC.Collect()
    End Sub

    Private Sub EditApCode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load Screen Tool Tip MSGS
        ToolTip.SetToolTip(txtApCode, "Enter a Unique Payable Type for type of Payables")
        ToolTip.SetToolTip(txtDescript, "Enter Payable Type description")

        ToolTip.SetToolTip(btnSave, "Save Payable Type Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Payable Type Edit Screen")

        txtApCode.CharacterCasing = CharacterCasing.Upper     ' Convert Code to Upper Case
        LoadApTypeRec()
    End Sub

    Private Sub EditApCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Force Tab on Enter press
        If e.KeyChar = ChrW(13) Then
            ' KeyPreview is set, so the form sees Enter before the focused control. Marking it
            ' handled drops the key so that only the Tab moves on.
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' User Requested Cancel of Edit Screen (No Save of Data)
        SysVar.iRetVal = ""                                               ' Clear New Payable Type Code if Any for No Keep
        DialogResult = System.Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' User Requested Save Payable Type Data (Add of Modify Update)
        Dim cSeekStr As String

        ' Only txtApCode_Validating sets this, for a blank or duplicate code. Load and each new
        ' validation clear it.
        If lAddErr Then                             ' New Payable Type is not unique 
            MsgBox("Error in Payable Type Code Entered.  Please Re-Enter Payable Type", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Add Payable Type Record")
            Exit Sub
        End If

        ' A new record is inserted blank and filled below. An existing record must be found again
        ' to position the table on it, then locked, before any field is written.
        If lNewApCode Then                                      ' New Payable Type Code
            SysVar.TAPTypeTable.Insert()                        ' Add Blank Record for New Payable Type Data
        Else                                                    ' Editing Existing Payable Type
            cApCode = cApCode.ToString.Trim.ToUpper
            If cApCode.ToString.Length < 20 Then                   ' Pad With Spaces Code for Key Lookup
                cApCode = cApCode.ToString & Space(20 - cApCode.ToString.Length)
            End If

            cSeekStr = "APCODE:" & SysFunc.PrepareStr(cApCode.ToString)
            If Not SysVar.TAPTypeTable.Find(cSeekStr, "APTYPE_APCODE", False, False) Then
                MsgBox("Payable Type Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Payable Type Record")
                Exit Sub
            Else
                If Not DBFOpen.LockRecord(SysVar.TAPTypeTable, "Payable Type Record") Then
                    MsgBox("Payable Type Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Payable Type Record")
                    Exit Sub
                End If
            End If
        End If

        SysVar.TAPTypeTable.PutString("ApCode", txtApCode.Text.ToString.Trim.ToUpper)
        ' The code is stored trimmed and upper case, but the description is stored as typed.
        SysVar.TAPTypeTable.PutString("Descript", txtDescript.Text.ToString)

        SysVar.TAPTypeTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
        SysVar.TAPTypeTable.PutDateTime("ChgDate", Now)

        SysVar.TAPTypeTable.Post()                              ' Save New or Updated Payable Type Record
        SysVar.TAPTypeTable.Unlock(SysVar.TAPTypeTable.CurrentRow.RowId)      ' Release Lock on record

        ' The caller reads iRetVal for the saved code. Cancel sets it to an empty string.
        SysVar.iRetVal = txtApCode.Text.ToString             ' Return New Payable Type Code 
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub txtApCode_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtApCode.Validating
        ' Check for valid and unique Payable Type Code
        Dim cSeekStr As String
        Dim cTmpApCode As String

        cTmpApCode = txtApCode.Text.ToString.Trim.ToUpper
        lAddErr = False
        ' A blank code sets the error flag without cancelling, so focus may leave the box, but
        ' Save stays refused until a valid code is validated.
        If cTmpApCode.ToString.Trim.Length > 0 Then
            If cTmpApCode.ToString.Length < 20 Then                   ' Pad With Spaces Code for Key Lookup
                cTmpApCode = SysFunc.FillInSpace(cTmpApCode.ToString, 20)
            End If

            cSeekStr = "APCODE:" & SysFunc.PrepareStr(cTmpApCode.ToString)
            ' A match means the code is already on file, so the box is cleared and focus is held
            ' there by cancelling.
            If SysVar.TAPTypeTable.Find(cSeekStr, "APTYPE_APCODE", False, False) Then
                lAddErr = True
                MsgBox("Payable Type Code Already on File. Please Enter a Unique Payable Type Code!", MsgBoxStyle.Critical, "Payable Type Validation")
                txtApCode.Clear()
                e.Cancel = True
            End If
        Else
            MsgBox("Blank Payable Type Code. Please Enter a Unique Payable Type!", MsgBoxStyle.Critical, "Payable Type Code Validation")
            lAddErr = True
        End If
        cTmpApCode = Nothing
    End Sub
End Class
