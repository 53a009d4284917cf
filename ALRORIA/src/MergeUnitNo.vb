' Merges one customer vehicle into another: the user picks a customer code, then a FROM and a TO
' unit number, and each lookup stores the chosen truck id in that text box's Tag. btnMerge_Click
' checks that both Tags hold different nonzero ids for trucks of the entered customer, then asks
' for confirmation before calling MergeUnitNumbers. MergeUnitNumbers repoints TRUCKID from the
' FROM id to the TO id in nine tables over one VistaDB connection. Only if every update succeeds
' does it delete the FROM truck row. Lookup dialogs return their pick through SysVar.iStrData, and
' each Find moves SysVar.TTruckTable's current row.
Imports VistaDB
Imports VistaDB.Provider
Public Class MergeUnitNo
#Region "Look Up Customer File"
    ''' <summary>
    ''' Opens the customer browse dialog seeded with the typed code and copies its result into
    ''' txtCustCode only when the user confirms with OK.
    ''' </summary>
    Private Sub LookCustomer()
        ' Resets the shared result first so an earlier lookup's value cannot leak into this one.
        SysVar.iStrData = " "
        Dim iCustLook As New LookCust(txtCustCode.Text.ToString, "CUSTID")
        If iCustLook.ShowDialog() = Windows.Forms.DialogResult.OK Then txtCustCode.Text = SysVar.iStrData.ToString
        iCustLook.Dispose()
    End Sub
#End Region
#Region "Look Truck File"
    ''' <summary>
    ''' Runs when txtFromUnitNo loses focus: it opens the truck browse for the typed unit number and
    ''' the current customer, then hands the chosen TRUCKID to UpdateTruckInfo.
    ''' </summary>
    Private Sub LookFromTruck()
        Dim ioCust As String = ""
        Dim ioUnit As String = ""
        Dim ioTruckId As Long = 0
        ioUnit = txtFromUnitNo.Text.ToString
        ioCust = txtCustCode.Text.ToString.Trim
        SysVar.iStrData = " " 'Reset Result
        Dim iTruckLook As New LookTruck(ioCust.ToString, "UNITNO", ioUnit.ToString, "TRUCKID")
        If iTruckLook.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Val turns the returned text into the id; a cancelled dialog leaves ioTruckId at 0,
            ' and Val(" ") is also 0.
            ioTruckId = Val(SysVar.iStrData.ToString)
        End If
        iTruckLook.Dispose()
        ' Only a positive id updates the box, so cancelling leaves the Tag empty as set by
        ' GotFocus, and the merge will be refused.
        If ioTruckId > 0 Then UpdateTruckInfo(ioTruckId, "FROM")
        ioTruckId = 0
        ioCust = Nothing
        ioUnit = Nothing
    End Sub
    ''' <summary>
    ''' Same steps as LookFromTruck but for the TO box, passing "TO" so UpdateTruckInfo fills
    ''' txtToUnitNo.
    ''' </summary>
    Private Sub LookToTruck()
        Dim ioCust As String = ""
        Dim ioUnit As String = ""
        Dim ioTruckId As Long = 0
        ioUnit = txtToUnitNo.Text.ToString
        ioCust = txtCustCode.Text.ToString.Trim
        SysVar.iStrData = " " 'Reset Result
        Dim iTruckLook As New LookTruck(ioCust.ToString, "UNITNO", ioUnit.ToString, "TRUCKID")
        If iTruckLook.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ioTruckId = Val(SysVar.iStrData.ToString)
        End If
        iTruckLook.Dispose()
        If ioTruckId > 0 Then UpdateTruckInfo(ioTruckId, "TO")
        ioTruckId = 0
        ioCust = Nothing
        ioUnit = Nothing
    End Sub
    ''' <summary>
    ''' Looks up the truck by id and, only when its Cust_Id matches the entered customer code (both
    ''' trimmed), writes the truck's UnitNo into the box chosen by cW and the id into that box's
    ''' Tag; a truck of another customer leaves the box untouched.
    ''' </summary>
    Private Sub UpdateTruckInfo(ByVal nId As Long, ByVal cW As String)
        Dim nCust As String = ""   'Customer Code
        If SysVar.TTruckTable.Find("TRUCKID:" & nId, "TRUCK_TRUCKID", False, False) = True Then
            nCust = DBFOpen.GetStrData(SysVar.TTruckTable, "Cust_Id").ToString
            If (txtCustCode.Text.ToString.Trim = nCust.ToString.Trim) Then
                If (cW = "FROM") Then
                    txtFromUnitNo.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "UnitNo").ToString.Trim
                    ' Str adds a leading space for positive numbers, e.g. 42 becomes " 42"; Val
                    ' later reads it back as 42.
                    txtFromUnitNo.Tag = Str(nId)
                End If
                If (cW = "TO") Then
                    txtToUnitNo.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "UnitNo").ToString.Trim
                    txtToUnitNo.Tag = Str(nId)
                End If
            End If
        End If
        nCust = Nothing
    End Sub
#End Region
    Private Sub MergeUnitNo_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GC.Collect()
    End Sub
    Private Sub MergeUnitNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is consumed and replaced by Tab, so it moves focus, which also fires the
        ' Validating handlers of the box being left.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub MergeUnitNo_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Merge Customer Vehicle Unit Numbers")
        ToolTip.SetToolTip(btnMerge, "Merge FROM Customer Vehicle Unit Number to Merge TO Vehcile Unit Number")
        ToolTip.SetToolTip(txtCustCode, "Vehicle Owner - Customer Code. Press F5 or Double Click to Browse Customer File")
        ToolTip.SetToolTip(txtFromUnitNo, "Enter Customer Vehicle Unit Number that you want to move over to Merge to Unit Number")
        ToolTip.SetToolTip(txtToUnitNo, "Enter Customer Vehicle Unit Number that all the records will be merged to")
        ' Upper casing keeps typed codes in the same case as the customer lookup in
        ' txtCustCode_Validating, which upper-cases before searching.
        txtCustCode.CharacterCasing = CharacterCasing.Upper
        txtToUnitNo.CharacterCasing = CharacterCasing.Upper
        txtFromUnitNo.CharacterCasing = CharacterCasing.Upper
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMerge.Click
        ' Precondition: a customer code and both unit Tags must be non-empty, which happens only
        ' after successful lookups in this focus visit.
        If (txtCustCode.Text.ToString.Trim.Length > 0) And (txtFromUnitNo.Tag.ToString.Trim.Length > 0) And (txtToUnitNo.Tag.ToString.Length > 0) Then
            Dim nId As Long = 0
            Dim iFlag As Boolean = False
            'First check Truck Info FROM
            nId = Val(txtFromUnitNo.Tag.ToString)
            ' An id of 0 means the Tag did not hold a number; once iFlag is set the remaining
            ' table checks are skipped.
            If nId = 0 Then iFlag = True
            If (iFlag = False) Then
                ' Rechecks ownership against the table at click time, because the customer code
                ' can be edited after the unit lookups stored their ids.
                If SysVar.TTruckTable.Find("TRUCKID:" & nId, "TRUCK_TRUCKID", False, False) = True Then
                    If txtCustCode.Text.ToString.Trim <> DBFOpen.GetStrData(SysVar.TTruckTable, "Cust_Id").ToString.Trim Then
                        iFlag = True
                    End If
                End If
            End If
            'Then check Truck Info TO
            nId = Val(txtToUnitNo.Tag.ToString)
            If nId = 0 Then iFlag = True
            If (iFlag = False) Then
                If SysVar.TTruckTable.Find("TRUCKID:" & nId, "TRUCK_TRUCKID", False, False) = True Then
                    If txtCustCode.Text.ToString.Trim <> DBFOpen.GetStrData(SysVar.TTruckTable, "Cust_Id").ToString.Trim Then
                        iFlag = True
                    End If
                End If
            End If
            'Both units must be different vehicles
            If Val(txtFromUnitNo.Tag.ToString) = Val(txtToUnitNo.Tag.ToString) Then iFlag = True
            ' iFlag is also set when both Tags name the same truck, e.g. " 17" and " 17", since
            ' merging a vehicle into itself would delete it.
            If (iFlag = True) Then
                MsgBox("Error in Vehicle and Owner (Customer) Selection", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Customer and Vehicle Validation")
            Else
                ' First of two Yes/No prompts; MergeUnitNumbers asks "Are You Sure?" again and
                ' stops on No.
                If MsgBox("Cannot Reverse this procedure.  Please Backup Data before proceeding. Merge Customer Vehicle Unit Numbers Selected?", MsgBoxStyle.YesNo, "Merge Customer Vehicle Unit Numbers") = MsgBoxResult.Yes Then
                    MergeUnitNumbers()
                End If
            End If
            nId = 0
            iFlag = False
        Else
            MsgBox("Error in Vehicle and Owner (Customer) Selection", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Customer and Vehicle Validation")
        End If
    End Sub

    Private Sub txtCustCode_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustCode.DoubleClick
        LookCustomer()
    End Sub
    Private Sub txtCustCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustCode.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub
    ''' <summary>
    ''' Customer codes are compared as fixed 20-character keys, so short input is padded through
    ''' SysFunc.FillInSpace before the index search; an unknown code clears the box and the name
    ''' label.
    ''' </summary>
    Private Sub txtCustCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCustCode.Validating
        Dim nStr As String = txtCustCode.Text.ToString.ToUpper.Trim
        lblCustName.ResetText()
        If nStr.ToString.Length > 0 Then
            If nStr.ToString.Length < 20 Then nStr = SysFunc.FillInSpace(nStr.ToString, 20)
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(nStr.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("From Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                ' Focus is not held here, so the user can move on with an empty code, which
                ' btnMerge_Click then rejects.
                txtCustCode.Clear()
            End If
        End If
        nStr = Nothing
    End Sub

    ''' <summary>
    ''' Entering the box clears its stored id, so any edit needs a fresh lookup before a merge is
    ''' allowed.
    ''' </summary>
    Private Sub txtFromUnitNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFromUnitNo.GotFocus
        txtFromUnitNo.Tag = ""
    End Sub
    Private Sub txtFromUnitNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFromUnitNo.Validating
        LookFromTruck()
    End Sub
    Private Sub txtToUnitNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtToUnitNo.GotFocus
        txtToUnitNo.Tag = ""
    End Sub
    Private Sub txtToUnitNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtToUnitNo.Validating
        LookToTruck()
    End Sub

    ''' <summary>
    ''' Reads the ids back from the Tags, locks the form while working, runs the UPDATE statements
    ''' in fixed order, then removes the FROM truck and restores the controls.
    ''' </summary>
    Private Sub MergeUnitNumbers()
        'First Ask if he is Sure he wants to merge or not
        If MsgBox("Are You Sure?", MsgBoxStyle.YesNo, "Merge Customer Vehicle Unit Numbers") = MsgBoxResult.No Then Exit Sub
        'Merge order now
        Dim nCust As String = txtCustCode.Text.ToString.Trim        'Customer Code
        Dim ioUnitFrom As Long = 0
        Dim ioUnitTo As Long = 0
        If nCust.ToString.Length < 20 Then nCust = SysFunc.FillInSpace(nCust.ToString, 20)
        ioUnitFrom = Val(txtFromUnitNo.Tag.ToString)
        ioUnitTo = Val(txtToUnitNo.Tag.ToString)
        ' The label is refreshed at once because the updates below run on the UI thread and block
        ' repainting until they finish.
        lblMsg.Visible = True
        lblMsg.Text = "Processing Customer Vehicle Records...."
        lblMsg.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Disabling every input stops a second merge or a change of selection while the statements
        ' run.
        btnMerge.Enabled = False
        btnExit.Enabled = False
        txtCustCode.Enabled = False
        txtToUnitNo.Enabled = False
        txtFromUnitNo.Enabled = False

        'Move all records of the FROM unit (TRUCKID = ioUnitFrom) over to the TO unit (TRUCKID = ioUnitTo)
        Dim VistaDBCon As VistaDBConnection = Nothing
        Dim iMerged As Boolean = False
        ' The statements run one by one with no transaction, so if one throws, the tables already
        ' updated keep the TO id and iMerged stays False.
        Try
            VistaDBCon = New VistaDBConnection()
            VistaDBCon.ConnectionString = DBFOpen.ConStr("W")
            VistaDBCon.Open()

            Dim oCmdVistaDB As VistaDBCommand
            Dim oVistaDBAdapter As VistaDBDataAdapter

            'Rename Fix - UPDATE DECAL TABLE
            oVistaDBAdapter = New VistaDBDataAdapter()
            ' The ids are Long values built from Val, so only digits are concatenated into the
            ' SQL; each adapter only holds the command, which is executed directly.
            oCmdVistaDB = New VistaDBCommand("UPDATE DECAL SET TRUCKID = " & ioUnitTo & " WHERE TRUCKID = " & ioUnitFrom, VistaDBCon)
            oVistaDBAdapter.UpdateCommand = oCmdVistaDB
            oVistaDBAdapter.UpdateCommand.ExecuteNonQuery()

            'Rename Fix - UPDATE DECINV TABLE
            oVistaDBAdapter = New VistaDBDataAdapter()
            oCmdVistaDB = New VistaDBCommand("UPDATE DECINV SET TRUCKID = " & ioUnitTo & " WHERE TRUCKID = " & ioUnitFrom, VistaDBCon)
            oVistaDBAdapter.UpdateCommand = oCmdVistaDB
            oVistaDBAdapter.UpdateCommand.ExecuteNonQuery()


            'Rename Fix - UPDATE ESTIMATE TABLE
            oVistaDBAdapter = New VistaDBDataAdapter()
            oCmdVistaDB = New VistaDBCommand("UPDATE ESTIMATE SET TRUCKID = " & ioUnitTo & " WHERE TRUCKID = " & ioUnitFrom, VistaDBCon)
            oVistaDBAdapter.UpdateCommand = oCmdVistaDB
            oVistaDBAdapter.UpdateCommand.ExecuteNonQuery()

            'Rename Fix - UPDATE INSPECT TABLE
            oVistaDBAdapter = New VistaDBDataAdapter()
            oCmdVistaDB = New VistaDBCommand("UPDATE INSPECT SET TRUCKID = " & ioUnitTo & " WHERE TRUCKID = " & ioUnitFrom, VistaDBCon)
            oVistaDBAdapter.UpdateCommand = oCmdVistaDB
            oVistaDBAdapter.UpdateCommand.ExecuteNonQuery()

            'Rename Fix - UPDATE INVOICE TABLE
            oVistaDBAdapter = New VistaDBDataAdapter()
            oCmdVistaDB = New VistaDBCommand("UPDATE INVOICE SET TRUCKID = " & ioUnitTo & " WHERE TRUCKID = " & ioUnitFrom, VistaDBCon)
            oVistaDBAdapter.UpdateCommand = oCmdVistaDB
            oVistaDBAdapter.UpdateCommand.ExecuteNonQuery()

            'Rename Fix - UPDATE MAINTSCH TABLE
            oVistaDBAdapter = New VistaDBDataAdapter()
            oCmdVistaDB = New VistaDBCommand("UPDATE MAINTSCH SET TRUCKID = " & ioUnitTo & " WHERE TRUCKID = " & ioUnitFrom, VistaDBCon)
            oVistaDBAdapter.UpdateCommand = oCmdVistaDB
            oVistaDBAdapter.UpdateCommand.ExecuteNonQuery()

            'Rename Fix - UPDATE TROWN TABLE
            oVistaDBAdapter = New VistaDBDataAdapter()
            oCmdVistaDB = New VistaDBCommand("UPDATE TROWN SET TRUCKID = " & ioUnitTo & " WHERE TRUCKID = " & ioUnitFrom, VistaDBCon)
            oVistaDBAdapter.UpdateCommand = oCmdVistaDB
            oVistaDBAdapter.UpdateCommand.ExecuteNonQuery()

            'Rename Fix - UPDATE WORDER TABLE
            oVistaDBAdapter = New VistaDBDataAdapter()
            oCmdVistaDB = New VistaDBCommand("UPDATE WORDER SET TRUCKID = " & ioUnitTo & " WHERE TRUCKID = " & ioUnitFrom, VistaDBCon)
            oVistaDBAdapter.UpdateCommand = oCmdVistaDB
            oVistaDBAdapter.UpdateCommand.ExecuteNonQuery()

            ' TRDOC is updated with named parameters instead of concatenated values, with the same
            ' effect of moving FROM rows to the TO id.
            oCmdVistaDB = New VistaDBCommand("UPDATE TRDOC SET TRUCKID = @ToId WHERE TRUCKID = @FromId", VistaDBCon)
            oCmdVistaDB.Parameters.AddWithValue("@ToId", ioUnitTo)
            oCmdVistaDB.Parameters.AddWithValue("@FromId", ioUnitFrom)
            oCmdVistaDB.ExecuteNonQuery()

            'Close VistaDB
            VistaDBCon.Close()
            oVistaDBAdapter.Dispose()
            VistaDBCon.Dispose()
            ' Set only after all nine updates and the close succeed; it gates both the FROM truck
            ' deletion and the completion message.
            iMerged = True
        Catch ex As Exception
            ' On failure the connection is disposed here because the normal close and dispose
            ' steps above were skipped.
            If VistaDBCon IsNot Nothing Then VistaDBCon.Dispose()
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Customer Vehicle Database Connection - SQL Error")
        End Try
        VistaDBCon = Nothing

        ' The FROM vehicle is removed only after its rows in all nine tables have been moved to
        ' the TO vehicle.
        If iMerged AndAlso SysVar.TTruckTable.Find("TRUCKID:" & ioUnitFrom, "TRUCK_TRUCKID", False, False) = True Then
            ' The FROM truck row is deleted only if the record lock succeeds; the delete is posted
            ' and the lock released by the current row id.
            If DBFOpen.LockRecord(SysVar.TTruckTable, "Customer Vehicle Record") = True Then
                SysVar.TTruckTable.Delete()
                SysVar.TTruckTable.Post()
                SysVar.TTruckTable.Unlock(SysVar.TTruckTable.CurrentRow.RowId)
            End If
        End If

        nCust = Nothing
        ioUnitTo = 0
        ioUnitFrom = 0
        ' No success message after a failure; the controls and cursor are restored on both paths.
        If iMerged Then MsgBox("Customer Vehicle Unit Number Merge Complete.", MsgBoxStyle.OkOnly, "Merge Customer Vehicle Unit Number")
        btnMerge.Enabled = True
        btnExit.Enabled = True
        txtCustCode.Enabled = True
        txtToUnitNo.Enabled = True
        txtFromUnitNo.Enabled = True
        lblMsg.Visible = False
        GC.Collect()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub


End Class
