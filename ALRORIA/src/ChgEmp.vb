' Renames one employee ID across the staff file and its linked tables. The user enters a FROM ID,
' either typed or picked from a lookup dialog with F5 or a double-click, and a TO ID; when the
' FROM box is validated, the matching staff name is shown or the entry is rejected. The merge
' button pads both IDs to 20 characters and checks SysVar.TStaffTable: the FROM ID must exist and
' the TO ID must not. After a confirmation, ChangeEmpId asks again and then runs five UPDATE
' statements in one transaction, rolling all of them back if any one fails. The inputs and buttons
' are disabled while the updates run and are enabled again whether they succeed or fail.
Imports VistaDB.Provider
Public Class ChgEmp
#Region "  Private Sub LookFromEmpId()"
    ''' <summary>
    ''' SysVar.iStrData is the shared value read back from the LookEmp dialog. It is reset to a
    ''' single space before the dialog opens and copied into the box only on an OK result, so Cancel
    ''' leaves the typed ID untouched.
    ''' </summary>
    Private Sub LookFromEmpId()
        SysVar.iStrData = " "
        Dim objLook As LookEmp
        objLook = New LookEmp(txtFromEmpId.Text.ToString)
        If (objLook.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            txtFromEmpId.Text = SysVar.iStrData.ToString
        End If
        objLook.Dispose()
    End Sub
#End Region
#Region " Chg Emp"
    ''' <summary>
    ''' Turns Enter into Tab, so Enter moves focus through the fields instead of pressing a button.
    ''' </summary>
    Private Sub ChgEmp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub ChgEmp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Change Employee ID")
        ToolTip.SetToolTip(btnMerge, "Change FROM Employee ID to New Employee ID")
        ToolTip.SetToolTip(txtFromEmpId, "Employee ID to change From. Press F5 or Double Click to Browse Employee File")
        ToolTip.SetToolTip(txtToEmpId, "Employee ID to Change TO")
        ' Upper-casing both boxes means the IDs reach the Find calls and UPDATE parameters in
        ' upper case.
        txtFromEmpId.CharacterCasing = CharacterCasing.Upper
        txtToEmpId.CharacterCasing = CharacterCasing.Upper
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnMerge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMerge.Click
        ' Both IDs are trimmed before the length checks, so input made only of spaces counts as
        ' blank.
        Dim FromEmpId As String = txtFromEmpId.Text.ToString.Trim
        Dim ToEmpId As String = txtToEmpId.Text.ToString.Trim
        If FromEmpId.ToString.Length > 0 And ToEmpId.ToString.Length > 0 Then
            ' FillInSpace runs only when an ID is shorter than 20. For example, a 4-character ID
            ' is filled out to 20, while a 25-character ID is passed on unchanged.
            If FromEmpId.ToString.Length < 20 Then
                FromEmpId = SysFunc.FillInSpace(FromEmpId.ToString, 20)
            End If
            If ToEmpId.ToString.Length < 20 Then
                ToEmpId = SysFunc.FillInSpace(ToEmpId.ToString, 20)
            End If
            ' Each Find looks up the padded ID in STAFF_ID. The FROM ID must already exist, and
            ' the TO ID must be absent, so the rename never puts a second staff record on an
            ' existing ID.
            If SysVar.TStaffTable.Find("ID:" & SysFunc.PrepareStr(FromEmpId.ToString), "STAFF_ID", False, False) = False Then
                MsgBox("FROM Employee ID NOT on File.", vbCritical, "Employee ID Validation")
                Exit Sub
            End If
            If SysVar.TStaffTable.Find("ID:" & SysFunc.PrepareStr(ToEmpId.ToString), "STAFF_ID", False, False) = True Then
                MsgBox("To Employee ID already on file. Please Enter a Unique Employee ID that is not on file.", vbCritical, "Employee ID Validation")
                Exit Sub
            End If
            ' This is the first of two confirmations, and ChangeEmpId asks "Are You Sure?" again.
            ' Answering No at either prompt stops before any database work.
            If MsgBox("Cannot Reverse this procedure. Change Employee ID?", vbYesNo, "Change Employee ID") = vbYes Then
                ChangeEmpId()
            End If
        Else
            ' When both boxes are blank, only the FROM message is shown.
            If FromEmpId.ToString.Length = 0 Then
                MsgBox("From Employee ID Blank!", vbCritical, "Change Employee ID")
            Else
                If ToEmpId.ToString.Length = 0 Then
                    MsgBox("To Employee ID Blank!", vbCritical, "Change Employee ID")
                End If
            End If
        End If
        FromEmpId = Nothing : ToEmpId = Nothing
    End Sub

    Private Sub txtFromEmpId_DoubleClick(sender As Object, e As System.EventArgs) Handles txtFromEmpId.DoubleClick
        LookFromEmpId()
    End Sub

    Private Sub txtFromEmpId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFromEmpId.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookFromEmpId()
        End If
    End Sub

    Private Sub txtFromEmpId_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtFromEmpId.Validating
        ' Padding here matches btnMerge_Click, so the lookup succeeds exactly when the merge check
        ' would.
        Dim FromEmpId As String = txtFromEmpId.Text.ToString.ToUpper.Trim
        lblFromEmpId.ResetText()
        ' An empty box skips every check, so focus may leave and the name label stays blank.
        If FromEmpId.ToString.Length > 0 Then
            If FromEmpId.ToString.Length < 20 Then
                FromEmpId = SysFunc.FillInSpace(FromEmpId.ToString, 20)
            End If
            If SysVar.TStaffTable.Find("ID:" & SysFunc.PrepareStr(FromEmpId.ToString), "STAFF_ID", False, False) = True Then
                ' The first and last names are read from SysVar.TStaffTable right after the
                ' successful Find.
                lblFromEmpId.Text = DBFOpen.GetStrData(SysVar.TStaffTable, "FirstName").ToString.Trim & " " & DBFOpen.GetStrData(SysVar.TStaffTable, "LastName").ToString.Trim
            Else
                MsgBox("From Employee ID NOT on File.", vbCritical, "Employee ID Validation")
                txtFromEmpId.Clear()
                ' Cancelling the event keeps focus in the cleared box until a known ID is entered
                ' or the box is left empty.
                e.Cancel = True
            End If
        End If
        FromEmpId = Nothing
    End Sub

    Private Sub ChangeEmpId()
        Dim iconn As VistaDB.Provider.VistaDBConnection = Nothing
        Dim iAdapter As VistaDB.Provider.VistaDBDataAdapter = Nothing
        Dim iTrans As VistaDB.Provider.VistaDBTransaction = Nothing
        If MsgBox("Are You Sure?", vbYesNo, "Change Employee ID") = vbNo Then
            Exit Sub
        End If
        ' The IDs are re-read and re-padded from the text boxes rather than passed in. The only
        ' caller is btnMerge_Click after its checks, and the boxes cannot change in between
        ' because the prompts are modal.
        Dim FromEmpId As String = txtFromEmpId.Text.ToString.Trim
        Dim ToEmpId As String = txtToEmpId.Text.ToString.Trim
        If FromEmpId.ToString.Length < 20 Then
            FromEmpId = SysFunc.FillInSpace(FromEmpId.ToString, 20)
        End If
        If ToEmpId.ToString.Length < 20 Then
            ToEmpId = SysFunc.FillInSpace(ToEmpId.ToString, 20)
        End If
        ' Refresh paints the message right away, because the updates that follow block the UI
        ' thread until they finish.
        lblMsg.Visible = True
        lblMsg.Text = "Processing Employee ID and all Linked Records...."
        lblMsg.Refresh()
        Cursor.Current = Cursors.WaitCursor
        btnMerge.Enabled = False
        btnExit.Enabled = False
        txtFromEmpId.Enabled = False
        txtToEmpId.Enabled = False
        Try
            iconn = New VistaDB.Provider.VistaDBConnection
            iconn.ConnectionString = DBFOpen.ConStr("W")
            iconn.Open()
            ' All five commands share iTrans, so the ID changes in EMPNOTE, EMPHOURS, STAFF,
            ' INSPECT and DECINV are committed together or not at all. Each command must be given
            ' the transaction before ExecuteNonQuery.
            iTrans = iconn.BeginTransaction()
            iAdapter = New VistaDB.Provider.VistaDBDataAdapter
            iAdapter.UpdateCommand = _
                New VistaDB.Provider.VistaDBCommand("UPDATE EMPNOTE SET STAFFID = @ToEmpId " & _
                                         "WHERE STAFFID = @FromEmpId", iconn)
            iAdapter.UpdateCommand.Parameters.AddWithValue("@ToEmpId", ToEmpId.ToString)
            iAdapter.UpdateCommand.Parameters.AddWithValue("@FromEmpId", FromEmpId.ToString)
            iAdapter.UpdateCommand.Transaction = iTrans
            ' The adapter only carries the command, which is executed directly. Its row count is
            ' ignored, so a table with no rows for the FROM ID is simply left unchanged.
            iAdapter.UpdateCommand.ExecuteNonQuery()
            iAdapter.UpdateCommand.Dispose() : iAdapter.Dispose()
            iAdapter = New VistaDB.Provider.VistaDBDataAdapter
            iAdapter.UpdateCommand = New VistaDB.Provider.VistaDBCommand("UPDATE EMPHOURS SET EMPID = @ToEmpId WHERE EMPID = @FromEmpId", iconn)
            iAdapter.UpdateCommand.Parameters.AddWithValue("@ToEmpId", ToEmpId.ToString)
            iAdapter.UpdateCommand.Parameters.AddWithValue("@FromEmpId", FromEmpId.ToString)
            iAdapter.UpdateCommand.Transaction = iTrans
            iAdapter.UpdateCommand.ExecuteNonQuery()
            iAdapter.UpdateCommand.Dispose() : iAdapter.Dispose()
            iAdapter = New VistaDB.Provider.VistaDBDataAdapter
            iAdapter.UpdateCommand = New VistaDB.Provider.VistaDBCommand("UPDATE STAFF SET ID = @ToEmpId WHERE ID = @FromEmpId", iconn)
            iAdapter.UpdateCommand.Parameters.AddWithValue("@ToEmpId", ToEmpId.ToString)
            iAdapter.UpdateCommand.Parameters.AddWithValue("@FromEmpId", FromEmpId.ToString)
            iAdapter.UpdateCommand.Transaction = iTrans
            iAdapter.UpdateCommand.ExecuteNonQuery()
            iAdapter.UpdateCommand.Dispose() : iAdapter.Dispose()
            iAdapter = New VistaDB.Provider.VistaDBDataAdapter
            iAdapter.UpdateCommand = New VistaDB.Provider.VistaDBCommand("UPDATE INSPECT SET EMPID = @ToEmpId WHERE EMPID = @FromEmpId", iconn)
            iAdapter.UpdateCommand.Parameters.AddWithValue("@ToEmpId", ToEmpId.ToString)
            iAdapter.UpdateCommand.Parameters.AddWithValue("@FromEmpId", FromEmpId.ToString)
            iAdapter.UpdateCommand.Transaction = iTrans
            iAdapter.UpdateCommand.ExecuteNonQuery()
            iAdapter.UpdateCommand.Dispose() : iAdapter.Dispose()
            iAdapter = New VistaDB.Provider.VistaDBDataAdapter
            iAdapter.UpdateCommand = New VistaDB.Provider.VistaDBCommand("UPDATE DECINV SET EMP_ID = @ToEmpId WHERE EMP_ID = @FromEmpId", iconn)
            iAdapter.UpdateCommand.Parameters.AddWithValue("@ToEmpId", ToEmpId.ToString)
            iAdapter.UpdateCommand.Parameters.AddWithValue("@FromEmpId", FromEmpId.ToString)
            iAdapter.UpdateCommand.Transaction = iTrans
            iAdapter.UpdateCommand.ExecuteNonQuery()
            ' The commit comes only after all five updates have run without an exception, and the
            ' success message appears only after the commit.
            iTrans.Commit()
            iconn.Close()
            iAdapter.Dispose() : iconn.Dispose()
            MsgBox("Employee ID Change Complete", vbOKOnly, "Change Employee ID")
        Catch ex As Exception
            ' Rollback undoes whichever of the updates had already run. iTrans is still Nothing
            ' when the failure happened while opening the connection, and then there is nothing to
            ' undo.
            If iTrans IsNot Nothing Then iTrans.Rollback()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Employee Database Connection - SQL Error")
        Finally
            ' This block runs on success and on failure, and it releases whatever iAdapter, iTrans
            ' and iconn still refer to.
            If iAdapter IsNot Nothing Then
                If iAdapter.UpdateCommand IsNot Nothing Then iAdapter.UpdateCommand.Dispose()
                iAdapter.Dispose()
            End If
            If iTrans IsNot Nothing Then iTrans.Dispose()
            If iconn IsNot Nothing Then iconn.Dispose()
        End Try
        ' Controls come back in every case and keep their text. lblFromEmpId still shows the name
        ' found for the old ID.
        btnMerge.Enabled = True
        btnExit.Enabled = True
        txtFromEmpId.Enabled = True
        txtToEmpId.Enabled = True
        lblMsg.Visible = False
        FromEmpId = Nothing : ToEmpId = Nothing
        System.GC.Collect()
        Cursor.Current = Cursors.Default
    End Sub

#End Region

End Class
