' Maintains employee (STAFF) records through a grid that OpenDatabases fills from a parameterised
' VistaDB query, either all rows or a prefix search on ID or last name. Add, edit, notes, hours
' and print actions open modal dialogs for the selected grid row, with BtnSet disabling the
' controls around each dialog and re-enabling them afterwards. After an add or edit the list is
' reloaded and HighlightRec moves the cursor to the returned ID. Delete refuses while the padded
' ID is found in the note, hours or decal tables. Column moves and resizes set a flag that prompts
' for a layout save on close.
Imports VistaDB.Provider
Public Class FrmEmployee
    ''' <summary>
    ''' Set by MouseUp only when the release lands in the data area; the first click's MouseUp sets
    ''' it before DoubleClick fires, so double-clicking a header or scrollbar does not open the
    ''' editor.
    ''' </summary>
    Dim lDClick As Boolean
    ''' <summary>
    ''' Raised by column move or resize and checked on close, so the save prompt appears only after
    ''' a layout change.
    ''' </summary>
    Dim lColChg As Boolean
    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        Dim lAns As Boolean = True
        Dim cSql As String
        Dim cOrder As String
        Dim Adapter As VistaDBDataAdapter
        Dim ds As System.Data.DataSet = New System.Data.DataSet
        Dim cCodeSearch As String

        ' The column list is shared by all three queries, so ID stays in column 0, which every
        ' handler reads through DbGEmp.Item(Bookmark, 0).
        cOrder = "ID, LASTNAME, FIRSTNAME, ADDR1, CITY, PHONE, CELLNO, EMAIL"
        ' A blank or all-space cSearch trims to empty, so cWhich is ignored and every row is
        ' listed by last name; the load handler relies on this when it passes "LASTNAME".
        cCodeSearch = cSearch.ToString.Trim.ToUpper
        ' The query repeats after each error message until a fill succeeds or the user cancels.
        Do While lAns
            Try
                Adapter = New VistaDBDataAdapter()
                If cCodeSearch.ToString.Trim.Length > 0 Then
                    ' Rebuilt from cSearch rather than extended from cCodeSearch, so a retry does
                    ' not stack a second "%"; for example " ab " becomes "AB%", matching IDs or
                    ' last names that start with AB.
                    cCodeSearch = cSearch.ToString.Trim.ToUpper + "%"
                    If cWhich = "CODE" Then
                        cSql = "SELECT " + cOrder.ToString + " FROM STAFF Where ID Like @cSearch ORDER BY ID"
                        Adapter.SelectCommand = New VistaDBCommand(cSql, TConn)
                        Adapter.SelectCommand.Parameters.AddWithValue("@cSearch", cCodeSearch.ToString)
                    End If
                    If cWhich = "NAME" Then
                        ' The search text is already upper-cased, so wrapping LASTNAME in Upper
                        ' makes the match case-insensitive.
                        cSql = "SELECT " + cOrder.ToString + " FROM STAFF Where Upper(LASTNAME) Like @cSearch ORDER BY LASTNAME"
                        Adapter.SelectCommand = New VistaDBCommand(cSql, TConn)
                        Adapter.SelectCommand.Parameters.AddWithValue("@cSearch", cCodeSearch.ToString)
                    End If
                Else
                    cSql = "SELECT " + cOrder.ToString + " FROM STAFF ORDER BY LASTNAME"
                    Adapter.SelectCommand = New VistaDBCommand(cSql, TConn)
                End If
                ' The same DataSet is kept across retries and is bound to the grid afterwards, so
                ' it is not disposed here.
                Adapter.Fill(ds, "STAFF")
                DbGEmp.SetDataBinding(ds, "STAFF", True)
                lAns = False

            Catch oExcept As Exception
                If MsgBox(oExcept.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Employee Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    lAns = False
                End If
            Finally
                ' Adapter is Nothing when its constructor throws on the first pass; otherwise the
                ' command and adapter are disposed each pass and a retry builds new ones.
                If Adapter IsNot Nothing Then
                    If Adapter.SelectCommand IsNot Nothing Then Adapter.SelectCommand.Dispose()
                    Adapter.Dispose()
                    Adapter = Nothing
                End If
            End Try
        Loop
        cCodeSearch = Nothing
        cOrder = Nothing
        lAns = False
    End Sub
    ''' <summary>
    ''' Toggles the buttons, menu items and toolbar as one group so no second dialog or delete can
    ''' start while a modal dialog is open; each caller pairs BtnSet(False) with BtnSet(True).
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        Me.btnEdit.Enabled = lSet
        Me.btnAdd.Enabled = lSet
        Me.btnDel.Enabled = lSet
        Me.btnBrowse.Enabled = lSet
        Me.BtnExit.Enabled = lSet
        Me.btnNotes.Enabled = lSet
        Me.mnuEmpExit.Enabled = lSet
        Me.mnuEmpPrintNotes.Enabled = lSet
        Me.mnuEmpNotes.Enabled = lSet
        Me.mnuEmpHours.Enabled = lSet
        Me.TBarSEmp.Enabled = lSet
    End Sub
    ''' <summary>
    ''' Writes the layout only when lColChg is set and the user answers Yes, both to the
    ''' EMPLOYEE.txt file under the user data path and through SaveGridLayOut.
    ''' </summary>
    Private Sub FrmEmployee_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If lColChg Then
            If MsgBox("Grid Layout changed. Save Changes?", MsgBoxStyle.YesNo, "Save Changes To Grid Layout") = MsgBoxResult.Yes Then
                DbGEmp.SaveLayout(ReturnUserDataPath.ToString + "EMPLOYEE.txt")
                SaveGridLayOut("EMPLOYEE")
            End If
        End If
        lColChg = False
        lDClick = False
        GC.Collect()
    End Sub

    Private Sub FrmEmployee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ToolTip.SetToolTip(Me.txtSchName, "Enter Employee Last Name you are looking for")
        Me.ToolTip.SetToolTip(Me.txtSchCode, "Enter Employee ID you are looking for")
        Me.ToolTip.SetToolTip(Me.btnNotes, "Enter Employee Notes for Employee Selected")
        ToolTip.SetToolTip(Me.btnAdd, "Add New Employee Record")
        ToolTip.SetToolTip(Me.btnEdit, "Edit Employee Record Selected")
        ToolTip.SetToolTip(Me.btnDel, "Delete Employee Record Highlighted")
        ToolTip.SetToolTip(Me.BtnExit, "Close and Exit Employee Maintenance Screen")
        ToolTip.SetToolTip(Me.btnBrowse, "View All Employee Records")
        lDClick = False
        Me.txtSchCode.Clear()
        Me.txtSchName.Clear()
        Me.txtSchCode.CharacterCasing = CharacterCasing.Upper
        lColChg = False

        ' The saved layout is applied before OpenDatabases binds the data, and the filter bar is
        ' switched on only after binding.
        If ExistGridLayout("EMPLOYEE") Then
            DbGEmp.LoadLayout(ReturnUserDataPath.ToString + "EMPLOYEE.txt")
        End If
        OpenDatabases(" ", "LASTNAME")
        DbGEmp.FilterBar = True
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub FrmEmployee_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is turned into a Tab so it moves to the next control instead of acting on the
        ' focused one.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Adding needs write access to table-data maintenance; EmpEdit receives a blank ID and
        ' True for a new record.
        If ScrAccess(SysVar.TABLEDATA_MAINTENANCE, "W") Then
            Dim FrEEdit As New EmpEdit(" ", True)
            BtnSet(False)
            If FrEEdit.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The reload clears any search filter; iRetVal is read after the dialog closes and
                ' matched against column 0 to place the cursor.
                OpenDatabases(" ", "CODE")
                HighlightRec(iRetVal.ToString())
            End If
            BtnSet(True)
            FrEEdit.Dispose()
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases(" ", "CODE")
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim lDel As Boolean = False
        ' A negative Bookmark means no current row, so nothing happens.
        If DbGEmp.Bookmark < 0 Then
            lDel = False
        Else
            ' Deleting checks the invoice-supervisor right, not the table-data maintenance right
            ' that the other actions use.
            If ScrAccess(SysVar.INVOICE_SUPERVISOR, "W") Then
                Dim cCode As String
                BtnSet(False)
                If MsgBox("Delete Employee Record Selected?", MsgBoxStyle.YesNo, "Delete Employee Record") = MsgBoxResult.Yes Then
                    cCode = DbGEmp.Item(DbGEmp.Bookmark, 0).ToString.Trim.ToUpper
                    ' The ID is right-padded to 20 characters before the lookups; for example
                    ' "AB1" gets 17 trailing characters so it matches the fixed-width key.
                    If cCode.ToString.Length < 20 Then
                        cCode = FillInSpace(cCode.ToString, 20)
                    End If
                    ' Each linked-table check that finds a match shows its message, re-enables the
                    ' buttons itself and exits, because the BtnSet(True) further down is not
                    ' reached.
                    If TEmpNoteTable.Find("STAFFID:" + PrepareStr(cCode.ToString), "EMPNOTE_STAFFID", True, False) Then
                        MsgBox("Employee Code Linked to Employee Notes Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Employee Record")
                        BtnSet(True)
                        Exit Sub
                    End If
                    If TEmpHoursTable.Find("EMPID:" + PrepareStr(cCode.ToString), "EMPHOURS_EMPID", True, False) Then
                        MsgBox("Employee Code Linked to Invoice Labour Hours Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Employee Record")
                        BtnSet(True)
                        Exit Sub
                    End If
                    If TDecInvTable.Find("EMP_ID:" + PrepareStr(cCode.ToString), "DECINV_EMPID", False, False) Then
                        MsgBox("Employee Code Linked to Decal Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Employee Record")
                        BtnSet(True)
                        Exit Sub
                    End If
                    ' When the staff row cannot be found nothing is deleted and no message
                    ' appears; lDel stays False and the grid is not reloaded.
                    If TStaffTable.Find("ID:" + PrepareStr(cCode.ToString), "STAFF_ID", False, False) Then
                        ' The row is deleted and posted only when LockRecord succeeds, then
                        ' unlocked by its RowId; otherwise the user is told another user holds it.
                        If LockRecord(TStaffTable, "Employee Record") Then
                            TStaffTable.Delete()
                            TStaffTable.Post()
                            lDel = True
                            TStaffTable.Unlock(TStaffTable.CurrentRow.RowId)
                            MsgBox("Employee Record Deleted!", MsgBoxStyle.Critical, "Delete Employee Record")
                        Else
                            MsgBox("Employee Record Locked by Another User. CANNOT DELETE!", MsgBoxStyle.Critical, "Delete Employee Record")
                        End If
                    End If
                    cCode = Nothing
                End If
                If lDel Then
                    OpenDatabases(" ", "CODE")

                End If
                ' Re-enables the buttons for the No answer, not-found, locked and deleted paths
                ' alike.
                BtnSet(True)
            End If
        End If
        lDel = False
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim cCode As String = ""
        If DbGEmp.Bookmark < 0 Then
        Else
            cCode = DbGEmp.Item(DbGEmp.Bookmark, 0).ToString
            If ScrAccess(SysVar.TABLEDATA_MAINTENANCE, "W") Then
                ' False marks an existing record; the ID from column 0 is passed without padding
                ' or trimming.
                Dim FrEEdit2 As New EmpEdit(cCode.ToString, False)
                BtnSet(False)
                If FrEEdit2.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    OpenDatabases(" ", "CODE")
                    HighlightRec(iRetVal.ToString())
                End If
                FrEEdit2.Dispose()
                BtnSet(True)
            End If
        End If
        cCode = Nothing
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub btnNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotes.Click, mnuEmpNotes.Click
        Dim cCode As String = ""
        If DbGEmp.Bookmark < 0 Then
        Else
            cCode = DbGEmp.Item(DbGEmp.Bookmark, 0).ToString
            If ScrAccess(SysVar.TABLEDATA_MAINTENANCE, "W") Then
                Dim FrEmpNote As New EmpNote(cCode.ToString)
                BtnSet(False)
                FrEmpNote.ShowDialog(Me)
                FrEmpNote.Dispose()
                BtnSet(True)
            End If
        End If
        cCode = Nothing

    End Sub
    Private Sub mnuEmpExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEmpExit.Click
        BtnExit_Click(sender, e)
    End Sub

    Private Sub mnuEmpPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEmpPrintNotes.Click
        Dim cCode As String = ""
        If DbGEmp.Bookmark < 0 Then
        Else
            cCode = DbGEmp.Item(DbGEmp.Bookmark, 0).ToString
            If ScrAccess(SysVar.TABLEDATA_MAINTENANCE, "W") Then
                Dim FrprEmpNotes As New PrEmpNotes(cCode.ToString)
                BtnSet(False)
                FrprEmpNotes.ShowDialog(Me)
                FrprEmpNotes.Dispose()
                BtnSet(True)
            End If
        End If
        cCode = Nothing
    End Sub

    Private Sub DbGEmp_ColMove(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColMoveEventArgs) Handles DbGEmp.ColMove
        lColChg = True
    End Sub

    Private Sub DbGEmp_ColResize(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles DbGEmp.ColResize
        lColChg = True
    End Sub

    Private Sub DbGEmp_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGEmp.DoubleClick
        ' The flag is cleared after every double-click, so the next double-click must again start
        ' with a release in the data area.
        If lDClick Then btnEdit_Click(sender, e)
        lDClick = False
    End Sub

    Private Sub DbGEmp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGEmp.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter in the grid opens the selected record, the same as the Edit button.
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub txtSchCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchCode.Validating
        Dim cCode As String = ""
        cCode = Me.txtSchCode.Text.ToString.Trim()
        ' A non-blank ID search clears the name box so only one filter is shown; a blank box
        ' leaves the grid as it is.
        If cCode.ToString.Length > 0 Then
            txtSchName.Clear()
            OpenDatabases(cCode.ToString(), "CODE")
        End If
        cCode = Nothing
    End Sub

    Private Sub txtSchName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchName.Validating
        Dim cName As String = ""
        cName = Me.txtSchName.Text.ToString.Trim()
        ' Mirrors the ID search: the name search clears the ID box and filters on last name.
        If cName.ToString.Length > 0 Then
            txtSchCode.Clear()
            OpenDatabases(cName.ToString(), "NAME")
        End If
        cName = Nothing
    End Sub
    ''' <summary>
    ''' Scans the rows circularly, starting after the current one and wrapping with Mod, and stops
    ''' on the first row whose column 0 equals cCode after trimming.
    ''' </summary>
    Private Sub HighlightRec(ByVal cCode As String)
        Dim totalRows As Integer
        Dim startRow As Integer
        Dim multiplier As Integer

        totalRows = DbGEmp.Splits(0).Rows.Count
        ' The grid may hold no row (a load cancelled after an error).
        If totalRows = 0 Then Exit Sub
        startRow = DbGEmp.Row
        ' For 5 rows with the cursor on row 3 the scan checks 4, 0, 1, 2 and stops back at 3; with
        ' a single row, 1 Mod 1 = 0 equals the start, so the loop does not run.
        multiplier = (startRow + 1) Mod totalRows
        Do Until multiplier = startRow
            If DbGEmp.Item(multiplier, 0).ToString.Trim = cCode.ToString.Trim Then Exit Do
            multiplier = (multiplier + 1) Mod totalRows
        Loop
        ' When no other row matches, multiplier has returned to startRow, so the cursor stays
        ' where it was, which is also correct when the current row is the match.
        DbGEmp.Row = multiplier

        totalRows = 0
        startRow = 0
        multiplier = 0
    End Sub

    Private Sub DbGEmp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGEmp.MouseUp
        If DbGEmp.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

    Private Sub TBarSEmp_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TBarSEmp.ItemClicked
        ' Items are matched by their trimmed, upper-cased Name; an item with any other name does
        ' nothing.
        Select Case e.ClickedItem.Name.ToString.Trim.ToUpper
            Case "TBEXIT"
                BtnExit_Click(sender, e)
            Case "TBPRINTNOTES"
                mnuEmpPrintNotes_Click(sender, e)
            Case "TBNOTES"
                btnNotes_Click(sender, e)
            Case "TBHOURS"
                mnuEmpHours_Click(sender, e)
        End Select

    End Sub

    Private Sub mnuEmpHours_Click(sender As System.Object, e As System.EventArgs) Handles mnuEmpHours.Click
        Dim cCode As String = ""
        If DbGEmp.Bookmark < 0 Then
        Else
            cCode = DbGEmp.Item(DbGEmp.Bookmark, 0).ToString
            If ScrAccess(SysVar.TABLEDATA_MAINTENANCE, "W") Then
                ' Same pattern as the other row actions: a selected row and write access are
                ' required, and the dialog receives the raw ID from column 0.
                Dim FrvEmpHour As New VEmpHours(cCode.ToString)
                BtnSet(False)
                FrvEmpHour.ShowDialog(Me)
                FrvEmpHour.Dispose()
                BtnSet(True)
            End If
        End If
        cCode = Nothing
    End Sub

    Private Sub mnuEmpTime_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEmpTime.Click
        Dim cCode As String = ""
        If DbGEmp.Bookmark < 0 Then
        Else
            cCode = DbGEmp.Item(DbGEmp.Bookmark, 0).ToString
            If ScrAccess(SysVar.TABLEDATA_MAINTENANCE, "W") Then
                ' Opens EmpNH for the selected ID with the same access check and button toggling
                ' as the hours view.
                Dim FrvEmpTime As New EmpNH(cCode.ToString)
                BtnSet(False)
                FrvEmpTime.ShowDialog(Me)
                FrvEmpTime.Dispose()
                BtnSet(True)
            End If
        End If
        cCode = Nothing
    End Sub
End Class
