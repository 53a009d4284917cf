' Shows decal purchase records in a grid and lets the user narrow them by an order-number or
' from-decal prefix, then add, edit, delete or print the selected record. OpenDatabases is the
' single path that reloads the grid from the DECPURCH table; after a dialog returns OK it is
' called again, and HighlightRec moves to the row whose first column equals SysVar.iRetVal. BtnSet
' disables the buttons around each modal dialog and re-enables them afterwards. Two form-level
' flags carry state between grid events: a mouse-up over the data area allows the next
' double-click to open the editor, and any column move or resize makes closing the form offer to
' save the layout.
Imports VistaDB
Imports VistaDB.Provider
Public Class FrmDecPurch
    ''' <summary>
    ''' lDClick is set by DbGPurch_MouseUp and consumed and cleared by DbGPurch_DoubleClick; lColChg
    ''' is cleared on load and set by ColMove or ColResize.
    ''' </summary>
    Dim lDClick, lColChg As Boolean
    '-- Open Database
    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        ' lFound here means "keep trying", not "record found"; it stays True until a load succeeds
        ' or the user cancels.
        Dim lFound As Boolean = True
        Dim cOrdNum As String = ""
        Dim oAdapter As VistaDB.Provider.VistaDBDataAdapter
        Dim dTables As New DataSet

        ' Callers pass " " to mean "no filter": it trims to an empty string, so the Else branch
        ' loads every row ordered by ORDERNUM.
        cOrdNum = cSearch.ToString.Trim.ToUpper

        ' The loop repeats after each error message on Retry and ends once Fill and SetDataBinding
        ' have both succeeded, or on Cancel.
        While lFound = True
            Try
                'create data adapter
                oAdapter = New VistaDB.Provider.VistaDBDataAdapter

                If cOrdNum.ToString.Trim.Length > 0 Then
                    ' A trailing % makes LIKE a prefix match, so a search of "AB1" becomes "AB1%"
                    ' and matches AB100 and AB1X but not XAB1.
                    cOrdNum = cSearch.ToString.Trim.ToUpper & "%"
                    If cWhich = "ORDER" Then
                        oAdapter.SelectCommand =
                            New VistaDBCommand("SELECT * FROM DECPURCH Where ORDERNUM Like @cOrdNum ORDER BY ORDERNUM", SysVar.TConn)
                        oAdapter.SelectCommand.Parameters.Add(New VistaDBParameter("@cOrdNum", cOrdNum.ToString))
                    End If
                    If cWhich = "FROM" Then
                        oAdapter.SelectCommand =
                    New VistaDBCommand("SELECT * FROM DECPURCH Where FROMDECAL Like @cOrdNum ORDER BY FROMDECAL", SysVar.TConn)
                        oAdapter.SelectCommand.Parameters.Add(New VistaDBParameter("@cOrdNum", cOrdNum.ToString))
                    End If
                Else
                    oAdapter.SelectCommand =
                        New VistaDBCommand("SELECT * FROM DECPURCH ORDER BY ORDERNUM", SysVar.TConn)
                End If
                ' Fill runs against the shared SysVar.TConn connection, so any SQL or connection
                ' error lands in the Catch below before the grid is rebound.
                oAdapter.Fill(dTables, "DECPURCH")

                ' Passing True as the third argument keeps the grid's existing column layout when
                ' the new table is bound, so a loaded or user-adjusted layout survives each
                ' search.
                DbGPurch.SetDataBinding(dTables, "DECPURCH", True)

                lFound = False

            Catch ex As Exception
                ' Retry leaves lFound True and the loop builds a fresh adapter; Cancel ends the
                ' loop with the grid still bound to whatever it showed before.
                If MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Decal Purchase Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    lFound = False
                End If
            Finally
                ' Runs on every pass, success or error, so each retry starts with a newly created
                ' adapter and command.
                If oAdapter IsNot Nothing Then
                    If oAdapter.SelectCommand IsNot Nothing Then oAdapter.SelectCommand.Dispose()
                    oAdapter.Dispose()
                    oAdapter = Nothing
                End If
            End Try
        End While

        cOrdNum = Nothing
        lFound = False
    End Sub
    ''' <summary>
    ''' Calls are paired False then True around each modal dialog or delete prompt, so a path that
    ''' returns between the two would leave the buttons disabled.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnEdit.Enabled = lSet
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnBrowse.Enabled = lSet
        btnPrint.Enabled = lSet
        BtnExit.Enabled = lSet
    End Sub
    Private Sub FrmDecPurch_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only after a column was moved or resized during this session, not for
        ' other grid changes.
        If lColChg Then
            If MsgBox("Grid Layout changed. Save Changes?", MsgBoxStyle.YesNo, "Save Changes To Grid Layout") = MsgBoxResult.Yes Then
                ' The file name matches the one FrmDecPurch_Load looks for through
                ' ExistGridLayout("DECPURCH"), so a saved layout is reapplied on the next open.
                DbGPurch.SaveLayout(SysFunc.ReturnUserDataPath.ToString & "DECPURCH.txt")
                SysFunc.SaveGridLayOut("DECPURCH")
            End If
        End If
        DbGPurch.Dispose()
        lDClick = False
        lColChg = False
        GC.Collect()
    End Sub
    Private Sub FrmDecPurch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is turned into Tab so users move between the search boxes with Enter, which also
        ' fires their Validating searches.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub FrmDecPurch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-- Set ToolTips
        ToolTip.SetToolTip(txtSchOrderNum, "Enter Decal Purchase Order Number you are looking for")
        ToolTip.SetToolTip(txtSchFromDecal, "Enter From Decal Number Purcahsed you are looking for")
        ToolTip.SetToolTip(btnAdd, "Add New Decal Purchase Record")
        ToolTip.SetToolTip(btnEdit, "Edit Decal Purcahse Record Selected")
        ToolTip.SetToolTip(btnPrint, "Print Decals by Order Number")
        ToolTip.SetToolTip(btnDel, "Delete Decal Purchase Record Record Highlighted")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Decal Purchase Maintenance Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Decal Purchase Records")
        lDClick = False
        '-- all string uppercase
        txtSchOrderNum.CharacterCasing = CharacterCasing.Upper
        txtSchFromDecal.CharacterCasing = CharacterCasing.Upper
        '-- Open Files
        OpenDatabases(" ", "ORDER")
        ' Cleared after the first load so that binding the grid does not count as a user layout
        ' change.
        lColChg = False

        ' The saved layout is applied after the data is bound so it affects the columns the grid
        ' already holds.
        If SysFunc.ExistGridLayout("DECPURCH") Then
            DbGPurch.LoadLayout(SysFunc.ReturnUserDataPath.ToString & "DECPURCH.txt")
        End If
        DbGPurch.FilterBar = True

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    '-- Add Button
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Adding and editing require write access to decal maintenance; without it the click does
        ' nothing and shows no message.
        If SysFunc.ScrAccess(SysVar.DECAL_MAINTENANCE, "W") Then
            Dim EditOrder As New EditOrder(" ", True, "ADD")
            BtnSet(False)
            If EditOrder.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                OpenDatabases(" ", "ORDER")
                ' Reloading clears any active search so the new record is in the list and
                ' HighlightRec can find it.
                HighlightRec(SysVar.iRetVal.ToString)
            End If
            BtnSet(True)
            EditOrder.Dispose()
        End If
    End Sub
    '-- Browse Button
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases(" ", "ORDER")
    End Sub
    '-- Delete Button
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim lFound As Boolean = False
        Dim cKey, cOrder As String
        ' A negative Bookmark means no row is selected, so nothing is deleted.
        If DbGPurch.Bookmark >= 0 Then
            ' Deleting needs the invoice supervisor write right, a stricter check than the one Add
            ' and Edit use.
            If SysFunc.ScrAccess(SysVar.INVOICE_SUPERVISOR, "W") Then
                BtnSet(False)
                If MsgBox("Delete Decal Purchase Record Selected?", MsgBoxStyle.YesNo, "Delete Decal Purchase Record") = MsgBoxResult.Yes Then
                    cOrder = DbGPurch(DbGPurch.Bookmark, 0).ToString.Trim.ToUpper
                    ' The order number is padded to 20 characters by FillInSpace so the Find key
                    ' matches the fixed-width ORDERNUM index values.
                    If cOrder.ToString.Length < 20 Then
                        cOrder = SysFunc.FillInSpace(cOrder.ToString, 20)
                    End If
                    '-- Remove Inventory from Decal Maintenance linked to Order (For Accounting Purposes)
                    Dim lInv As Boolean = True
                    ' Each pass finds one inventory row still linked to the order and blanks its
                    ' Ordernum, which removes it from the next Find; the loop ends only when Find
                    ' matches no row.
                    While lInv = True
                        If SysVar.TDecInvTable.Find("ORDERNUM:" + SysFunc.PrepareStr(cOrder.ToString), "DECINV_ORDERNUM", False, False) = True Then
                            If DBFOpen.LockRecord(SysVar.TDecInvTable, "Decal Record") = True Then
                                SysVar.TDecInvTable.PutString("Ordernum", " ")
                                SysVar.TDecInvTable.Post()
                                SysVar.TDecInvTable.Unlock(SysVar.TDecInvTable.CurrentRow.RowId)
                            End If
                        Else
                            lInv = False
                            Exit While
                        End If
                    End While
                    '-- Remove Order Header
                    cKey = "ORDERNUM:" + SysFunc.PrepareStr(cOrder.ToString)
                    ' The header is deleted only when found and locked, and lFound is set only
                    ' then, so the grid reloads only after a real deletion.
                    If SysVar.TDecPurchTable.Find(cKey, "DECPURCH_ORDERNUM", False, False) = True Then
                        If DBFOpen.LockRecord(SysVar.TDecPurchTable, "Decal Purchase Record") = True Then
                            SysVar.TDecPurchTable.Delete()
                            SysVar.TDecPurchTable.Post()
                            lFound = True
                            SysVar.TDecPurchTable.Unlock(SysVar.TDecPurchTable.CurrentRow.RowId)
                            MsgBox("Decal Purchase Record Deleted!", MsgBoxStyle.Critical, "Delete Decal Purchase Record")
                        Else
                            MsgBox("Decal Purchase Record Locked by Another User. CANNOT DELETE!", MsgBoxStyle.Critical, "Delete Decal Purchase Record")
                        End If
                    End If
                    cOrder = Nothing
                    lInv = False

                End If
                If lFound = True Then
                    OpenDatabases(" ", "ORDER")
                End If
                BtnSet(True)
            End If
        End If
        lFound = False
    End Sub
    '--Edit Button
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim cOrdNo As String = ""
        If DbGPurch.Bookmark >= 0 Then
            ' Column 0 holds the order number that is passed to EditOrder.
            cOrdNo = DbGPurch(DbGPurch.Bookmark, 0).ToString
            If SysFunc.ScrAccess(SysVar.DECAL_MAINTENANCE, "W") Then
                Dim EditOrder As New EditOrder(cOrdNo.ToString, False, "EDIT")
                BtnSet(False)
                If EditOrder.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                    OpenDatabases(" ", "ORDER")
                    HighlightRec(SysVar.iRetVal.ToString)
                End If
                EditOrder.Dispose()
                BtnSet(True)
            End If
        End If
        cOrdNo = Nothing
    End Sub
    '-- Exit Button
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    '--Search 
    Private Sub txtSchFromDecal_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchFromDecal.Validating
        Dim cSearch As String = txtSchFromDecal.Text.ToString.Trim
        ' An empty box leaves the grid unchanged; a non-empty one clears the other search box so
        ' only one filter is shown at a time.
        If cSearch.ToString.Length > 0 Then
            txtSchOrderNum.Clear()
            OpenDatabases(cSearch.ToString, "FROM")
        End If
        cSearch = Nothing
    End Sub
    Private Sub txtSchOrderNum_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchOrderNum.Validating
        Dim cSearch As String = txtSchOrderNum.Text.ToString.Trim
        ' Same rule as the from-decal search: filtering by order number clears the from-decal box.
        If cSearch.ToString.Length > 0 Then
            txtSchFromDecal.Clear()
            OpenDatabases(cSearch.ToString, "ORDER")
        End If
        cSearch = Nothing
    End Sub
    '-- Grid Controls
    Private Sub DbGPurch_ColMove(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColMoveEventArgs) Handles DbGPurch.ColMove
        lColChg = True
    End Sub
    Private Sub DbGPurch_ColResize(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles DbGPurch.ColResize
        lColChg = True
    End Sub
    Private Sub DbGPurch_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGPurch.DoubleClick
        ' Opens the editor only when the preceding mouse-up landed on a data cell, so
        ' double-clicking headers or scroll bars does nothing; the flag is cleared every time.
        If lDClick = True Then
            btnEdit_Click(sender, e)
        End If
        lDClick = False
    End Sub
    Private Sub DbGPurch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGPurch.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter inside the grid is marked handled and opens the editor for the selected row,
            ' the same as clicking Edit.
            btnEdit_Click(sender, e)
        End If
    End Sub
    Private Sub DbGPurch_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGPurch.MouseUp
        If DbGPurch.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub
    Private Sub HighlightRec(ByVal cCode As String)
        Dim nCount As Integer = DbGPurch.Splits(0).Rows.Count
        ' The grid may hold no row (a load cancelled after an error).
        If nCount = 0 Then Exit Sub
        Dim nCurrent As Integer = DbGPurch.Row
        ' The scan starts after the current row and wraps with Mod; with 5 rows and current row 3
        ' it checks 4, 0, 1 and 2, then stops at 3.
        Dim nNext As Integer = (nCurrent + 1) Mod nCount
        While nNext <> nCurrent
            If DbGPurch(nNext, 0).ToString.Trim = cCode.ToString.Trim Then
                Exit While
            End If
            nNext = (nNext + 1) Mod nCount
        End While
        ' If no row matched, nNext has come back to nCurrent, so the selection stays where it was.
        DbGPurch.Row = nNext
        nCount = Nothing
        nCurrent = Nothing
        nNext = Nothing
    End Sub

    '-- Print Button
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim cOrdNo As String = ""
        If DbGPurch.Bookmark >= 0 Then
            cOrdNo = DbGPurch(DbGPurch.Bookmark, 0).ToString
            ' Printing needs no access check here; PrDecOrd receives the order number taken from
            ' column 0 of the selected row.
            Dim PrintOrd As New PrDecOrd(cOrdNo.ToString)
            BtnSet(False)
            PrintOrd.ShowDialog(Me)
            PrintOrd.Dispose()
            BtnSet(True)
        End If
        cOrdNo = Nothing
    End Sub
End Class
