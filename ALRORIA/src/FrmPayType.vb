''' <summary>
''' Lists payment types in a grid and lets the user add, edit, browse and delete them. OpenDatabases
''' reloads the grid from the PAYTYPE table. It runs on load, after a dialog confirms an add or
''' edit, and after a delete succeeds. Adds and edits go through the EditPayType dialog, and
''' HighlightRec then moves to the code returned in SysVar.iRetVal. A delete is refused while the
''' code is still referenced by receipts, payables payments or customer credit card records. BtnSet
''' disables the buttons while a dialog or confirmation is open, and lDClick passes the MouseUp
''' result on to DoubleClick.
''' </summary>
Public Class FrmPayType
    ''' <summary>
    ''' Set by MouseUp only when the pointer is inside a cell; DoubleClick reads it and then clears
    ''' it, so a double-click on a header or empty area does not open the editor.
    ''' </summary>
    Private lDClick As Boolean

    Private Sub OpenDatabases()
        Dim lRetry As Boolean = True
        ' A new DataSet is built on each call, so every reload rebinds the grid to fresh rows
        ' rather than adding to the old set.
        Dim TSet As New DataSet
        Dim dataadapter1 As VistaDB.Provider.VistaDBDataAdapter
        ' Loops until the query and grid binding both succeed; each failure shows the error and
        ' tries again unless the user cancels, which leaves the grid as it was.
        While lRetry
            Try
                dataadapter1 = New VistaDB.Provider.VistaDBDataAdapter()
                dataadapter1.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT * FROM PAYTYPE ORDER BY PAYTYPE", SysVar.TConn)
                dataadapter1.Fill(TSet, "PAYTYPE")
                DbGPType.SetDataBinding(TSet, "PAYTYPE", True)
                lRetry = False
            Catch ex As Exception

                If MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Payment Type Database Connection - SQL Error") = MsgBoxResult.Cancel Then lRetry = False
            Finally
                ' Runs after every attempt, success or failure, so each pass disposes its own
                ' adapter and command before the loop builds new ones.
                If dataadapter1 IsNot Nothing Then
                    If dataadapter1.SelectCommand IsNot Nothing Then dataadapter1.SelectCommand.Dispose()
                    dataadapter1.Dispose()
                    dataadapter1 = Nothing
                End If
            End Try
        End While
        lRetry = False

    End Sub

    ''' <summary>
    ''' One switch for all five buttons, so a second action or an exit cannot start while a dialog
    ''' or confirmation is still open.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnBrowse.Enabled = lSet
        btnEdit.Enabled = lSet
        BtnExit.Enabled = lSet
    End Sub

    Private Sub FrmPayType_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        lDClick = False
        GC.Collect()
    End Sub

    Private Sub FrmPayType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(btnAdd, "Add New Payment Type Record")
        ToolTip.SetToolTip(btnDel, "Delete Payment Type Record Highlighted")
        ToolTip.SetToolTip(btnEdit, "Edit Payment type description on Record Highlighted")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Payment Type Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Payment Type Records")
        lDClick = False

        OpenDatabases()
        DbGPType.FilterBar = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub FrmPayType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        '/*all enter key stroke will produce a tab key instead - move to next field*/
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Adding needs write access to table maintenance; without it the click does nothing.
        If SysFunc.ScrAccess(SysVar.TABLEDATA_MAINTENANCE, "W") Then
            ' Passes a blank code with True here, where edit passes the padded code with False.
            Dim cNewPay As New EditPayType(" ", True)
            BtnSet(False)
            If cNewPay.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The grid is reloaded before HighlightRec so a newly added code is among the rows
                ' being searched.
                OpenDatabases()
                HighlightRec(SysVar.iRetVal.ToString)
            End If
            cNewPay.Dispose()
            BtnSet(True)
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim lOpen As Boolean = False
        ' A negative Bookmark means no row is current, so there is nothing to delete.
        If DbGPType.Bookmark < 0 Then Exit Sub
        ' Deleting is checked against the invoice supervisor right, not the table maintenance
        ' right that add and edit use.
        If SysFunc.ScrAccess(SysVar.INVOICE_SUPERVISOR, "W") Then
            BtnSet(False)
            If MsgBox("Delete Payment Type Record Selected?", MsgBoxStyle.YesNo, "Delete Payment Type Record") = MsgBoxResult.Yes Then
                ' Column 0 holds the code. It is trimmed, upper-cased and brought to 20
                ' characters, so "visa" becomes "VISA" extended to length 20; a code of 20 or more
                ' characters is left as it is.
                Dim lPayCode As String = DbGPType(DbGPType.Bookmark, 0).ToString.Trim.ToUpper
                If lPayCode.ToString.Length < 20 Then lPayCode = SysFunc.FillInSpace(lPayCode.ToString, 20)
                ' The three links are checked in turn: receipts, payables payments, credit card
                ' numbers. The first one found stops the delete with a message and re-enables the
                ' buttons.
                If SysVar.TCashTable.Find("PAYTYPE:" + SysFunc.PrepareStr(lPayCode.ToString), "CASH_PAYTYPE", False, False) Then
                    MsgBox("Payment Type Record Linked to Receipts Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Payment Type Record")
                    BtnSet(True)
                    Exit Sub
                End If
                If SysVar.TPayCashTable.Find("PAYTYPE:" + SysFunc.PrepareStr(lPayCode.ToString), "PAYCASH_PAYTYPE", False, False) Then
                    MsgBox("Payment Type Record Linked to Payables Payment Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Payment Type Record")
                    BtnSet(True)
                    Exit Sub
                End If
                If SysVar.TCCNumTable.Find("PAYTYPE:" + SysFunc.PrepareStr(lPayCode.ToString), "CCNUM_PAYTYPE", False, False) Then
                    MsgBox("Payment Type Record Linked to Customer Credit Card Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Payment Type Record")
                    BtnSet(True)
                    Exit Sub
                End If
                ' If the code is not found here, nothing is deleted, no message appears and lOpen
                ' stays False, so the grid is not reloaded.
                If SysVar.TPayTypeTable.Find("PAYTYPE:" + SysFunc.PrepareStr(lPayCode.ToString), "PAYTYPE_PAYTYPE", False, False) Then
                    ' The record must be locked before Delete and Post; the lock is released by
                    ' the row id afterwards, and a failed lock leaves the record untouched.
                    If DBFOpen.LockRecord(SysVar.TPayTypeTable, "Payment Type Table") Then
                        SysVar.TPayTypeTable.Delete()
                        SysVar.TPayTypeTable.Post()
                        SysVar.TPayTypeTable.Unlock(SysVar.TPayTypeTable.CurrentRow.RowId)
                        lOpen = True
                        MsgBox("Payment Type Record Deleted!", MsgBoxStyle.Critical, "Delete Payment Type Record")
                    Else
                        MsgBox("Payment Type Record Locked by Another User. Cannot Delete!", MsgBoxStyle.Critical, "Delete Payment Type Record")
                    End If
                End If
                lPayCode = Nothing
            End If
            BtnSet(True)
            ' Reloads only after an actual delete, once the buttons are enabled again.
            If lOpen = True Then OpenDatabases()
        End If
        lOpen = False
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub HighlightRec(ByVal cCode As String)
        Dim iNumRows As Integer = DbGPType.Splits(0).Rows.Count
        ' The grid may hold no row (a load cancelled after an error).
        If iNumRows = 0 Then Exit Sub
        Dim iCurRow As Integer = DbGPType.Row
        ' Starts one row past the current row and wraps with Mod. With 5 rows and current row 3,
        ' rows 4, 0, 1 and 2 are tested before the loop is back at 3. If nothing matches, the grid
        ' stays on the current row.
        Dim iRow As Integer = (iCurRow + 1) Mod iNumRows

        While iRow <> iCurRow
            ' Both sides are trimmed, so the padding added for edit does not block a match, but
            ' the comparison is case-sensitive.
            If DbGPType(iRow, 0).ToString.Trim = cCode.ToString.Trim Then
                Exit While
            End If
            iRow = (iRow + 1) Mod iNumRows
        End While
        DbGPType.Row = iRow
        iNumRows = Nothing
        iCurRow = Nothing
        iRow = Nothing
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If DbGPType.Bookmark < 0 Then Exit Sub
        If SysFunc.ScrAccess(SysVar.TABLEDATA_MAINTENANCE, "W") Then
            Dim lPayCode As String = ""
            lPayCode = DbGPType(DbGPType.Bookmark, 0).ToString.Trim.ToUpper
            ' The same padding as delete, so the editor receives the code in the same 20-character
            ' form.
            If lPayCode.ToString.Length < 20 Then lPayCode = SysFunc.FillInSpace(lPayCode.ToString, 20)
            Dim cEditPay As New EditPayType(lPayCode.ToString, False)
            BtnSet(False)
            If cEditPay.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                OpenDatabases()
                HighlightRec(SysVar.iRetVal.ToString)
            End If
            cEditPay.Dispose()
            BtnSet(True)
            lPayCode = Nothing
        End If
    End Sub

    Private Sub DbGPType_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGPType.DoubleClick
        ' Opens the editor only when the MouseUp just before was inside a cell; the flag is
        ' cleared either way.
        If lDClick Then btnEdit_Click(sender, e)
        lDClick = False
    End Sub

    Private Sub DbGPType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGPType.KeyDown
        ' Enter in the grid opens the editor for the current row, the same as the Edit button.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub DbGPType_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGPType.MouseUp
        If DbGPType.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.InCell Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

End Class
