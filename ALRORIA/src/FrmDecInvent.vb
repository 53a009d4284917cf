''' <summary>
''' Shows decal inventory records from the DECINV table in a grid and lets the user list, search,
''' add, edit and delete them. Every list change goes through OpenDatabases, which rebuilds the
''' query from the search text, the search mode and the unused-only check box, then rebinds the
''' grid. The customer code, phone and name boxes each find a customer in the shared
''' SysVar.TCustomerTable. On a match, PostCust copies that customer into all three boxes and the
''' grid is filtered to the customer's id. Add and Edit open EditDecal modally, then reload the list
''' and move to the decal held in SysVar.iRetVal. Two flags link grid events: a MouseUp over data
''' enables the next double-click, and column moves or resizes cause a layout-save prompt on close.
''' </summary>
Public Class FrmDecInvent
    ''' <summary>
    ''' Set by DbGDecals_MouseUp only when the mouse is released over data cells, then read and
    ''' cleared by DbGDecals_DoubleClick. This keeps double-clicks on headers or empty space from
    ''' opening the editor.
    ''' </summary>
    Dim lDClick As Boolean
    ''' <summary>
    ''' Set when a grid column is moved or resized. FormClosing offers to save the layout only when
    ''' it is set.
    ''' </summary>
    Dim lColChg As Boolean

    ''' <summary>
    ''' Opens the customer lookup in CUSTID mode, seeded with the current code. On OK it reads the
    ''' pick back from the shared SysVar.iStrData. The grid is not reloaded here; that waits for the
    ''' box's Validating handler.
    ''' </summary>
    Private Sub LookCustomer()
        SysVar.iStrData = (" ")
        Dim GetSearch As New LookCust(txtSchCustCode.Text.ToString(), "CUSTID")
        If GetSearch.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            txtSchCustCode.Text = SysVar.iStrData.ToString.Trim
        End If
        GetSearch.Dispose()
    End Sub

    ''' <summary>
    ''' Same lookup pattern as LookCustomer, in PHONE mode, seeded from and written back to the
    ''' masked phone control.
    ''' </summary>
    Private Sub LookCustPhone()
        SysVar.iStrData = (" ")
        Dim GetSearch As New LookCust(tdbPhone.Value.ToString(), "PHONE")
        If GetSearch.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            tdbPhone.Value = SysVar.iStrData.ToString.Trim
        End If
        GetSearch.Dispose()

    End Sub

    ''' <summary>
    ''' Same lookup pattern as LookCustomer, in NAME mode, for the company name box.
    ''' </summary>
    Private Sub LookCustName()
        SysVar.iStrData = (" ")
        Dim GetSearch As New LookCust(txtCustName.Text.ToString(), "NAME")
        If GetSearch.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            txtCustName.Text = SysVar.iStrData.ToString.Trim
        End If
        GetSearch.Dispose()
    End Sub

    ''' <summary>
    ''' Rebinds the grid to a fresh DataSet. A blank or all-space cSearch lists every decal, or only
    ''' unused ones when ChkUnUsed is checked. Otherwise the trimmed, uppercased text becomes a
    ''' prefix: " ab1 " turns into "AB1%". That prefix is matched against DECAL for cWhich "DECAL",
    ''' or against CUST_ID for "CODE".
    ''' </summary>
    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        Dim lTablesOpen As Boolean = True
        Dim CmdSql As String = ""
        Dim lViewFields As String = ""
        ' Column order matters: DECAL is index 1, which btnDel, btnEdit and HighlightRec read as
        ' DbGDecals(row, 1).
        lViewFields = "CUST_ID, DECAL, INSDATE, MVDATE, UNITNO, PLATENO, VEH_ID, MODEL, INVOICE, CONFIRMATION"
        ' Here CmdSql only decides whether any search text was given.
        CmdSql = cSearch.ToString().Trim.ToUpper
        Dim GetDecal As VistaDB.Provider.VistaDBDataAdapter
        Dim ds As New System.Data.DataSet
        ' Repeats the query after each error message on Retry. It leaves once both the fill and the
        ' grid binding succeed, or on Cancel.
        While lTablesOpen = True
            Try
                GetDecal = New VistaDB.Provider.VistaDBDataAdapter
                If CmdSql.ToString.Trim.Length > 0 Then
                    ' The trailing "%" makes LIKE a prefix match. The text is passed as a
                    ' parameter, not written into the SQL string.
                    CmdSql = cSearch.ToString.Trim.ToUpper + "%"
                    If ChkUnUsed.Checked Then
                        If cWhich = "DECAL" Then
                            ' A decal counts as unused when CUST_ID is NULL or a single space.
                            GetDecal.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & lViewFields.ToString & " FROM DECINV Where DECAL Like @cSearch AND (CUST_ID IS NULL OR CUST_ID = ' ') ORDER BY DECAL", SysVar.TConn)
                            GetDecal.SelectCommand.Parameters.AddWithValue("@cSearch", CmdSql.ToString)
                        Else
                            ' With the unused filter on, a CODE search ignores the search text and
                            ' lists every unused decal, because an unused decal has no customer to
                            ' match.
                            GetDecal.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & lViewFields.ToString & " FROM DECINV Where CUST_ID IS NULL OR CUST_ID = ' ' ORDER BY DECAL", SysVar.TConn)
                        End If
                    Else
                        ' A customer search is sorted by CUST_ID, while every other query is
                        ' sorted by DECAL.
                        If cWhich = "CODE" Then
                            GetDecal.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & lViewFields.ToString & " FROM DECINV Where CUST_ID Like @cSearch ORDER BY CUST_ID", SysVar.TConn)
                            GetDecal.SelectCommand.Parameters.AddWithValue("@cSearch", CmdSql.ToString)
                        End If
                        If cWhich = "DECAL" Then
                            GetDecal.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & lViewFields.ToString & " FROM DECINV Where DECAL Like @cSearch ORDER BY DECAL", SysVar.TConn)
                            GetDecal.SelectCommand.Parameters.AddWithValue("@cSearch", CmdSql.ToString)
                        End If
                    End If
                Else
                    If ChkUnUsed.Checked Then
                        GetDecal.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & lViewFields.ToString & " FROM DECINV WHERE CUST_ID IS NULL OR CUST_ID = ' ' ORDER BY DECAL", SysVar.TConn)
                    Else
                        GetDecal.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & lViewFields.ToString & " FROM DECINV ORDER BY DECAL", SysVar.TConn)
                    End If
                End If
                GetDecal.Fill(ds, "DECINV")
                DbGDecals.SetDataBinding(ds, "DECINV", True)
                ' The loop ends only after both the fill and the binding have succeeded.
                lTablesOpen = False
            Catch oExcept As Exception
                ' Retry runs the same query again. Cancel leaves the grid bound to whatever it
                ' showed before.
                If MsgBox(oExcept.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Decal Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    lTablesOpen = False
                End If
            Finally
                ' Runs on every pass, including failed ones, so each retry builds a new adapter
                ' and command.
                If GetDecal IsNot Nothing Then
                    If GetDecal.SelectCommand IsNot Nothing Then GetDecal.SelectCommand.Dispose()
                    GetDecal.Dispose()
                    GetDecal = Nothing
                End If
            End Try
        End While
        CmdSql = Nothing
        lViewFields = Nothing
        lTablesOpen = False
    End Sub

    ''' <summary>
    ''' Turns all five action buttons on or off together. Callers disable them while a dialog or a
    ''' delete is in progress and re-enable them afterwards on every path.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnEdit.Enabled = lSet
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnBrowse.Enabled = lSet
        BtnExit.Enabled = lSet
    End Sub

    ''' <summary>
    ''' Saves the layout to DECINV.txt in the user data path only when a column changed and the user
    ''' answers Yes. FrmDecInvent_Load reloads that file when ExistGridLayout("DECINV") reports it.
    ''' The grid is disposed whatever the answer.
    ''' </summary>
    Private Sub FrmDecInvent_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If lColChg Then
            If MsgBox("Grid Layout changed. Save Changes?", MsgBoxStyle.YesNo, "Save Changes To Grid Layout") = vbYes Then
                DbGDecals.SaveLayout(SysFunc.ReturnUserDataPath.ToString & "DECINV.txt")
                SysFunc.SaveGridLayOut("DECINV")
            End If
        End If
        DbGDecals.Dispose()
        lDClick = False
        lColChg = False
        GC.Collect()
    End Sub

    Private Sub FrmDecInvent_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter acts as Tab and moves focus to the next control. The grid overrides this with its
        ' own Enter handler.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub FrmDecInvent_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(txtCustName, "Enter Customer Name you want to search Decals by")
        ToolTip.SetToolTip(txtSchCustCode, "Enter Customer Code you want to search Decals by")
        ToolTip.SetToolTip(tdbPhone, "Enter Customer Telephone # you want to search Decals by")
        ToolTip.SetToolTip(txtSchDecal, "Enter Decal Number You are looking for")
        ToolTip.SetToolTip(btnAdd, "Add New Decal Record")
        ToolTip.SetToolTip(btnEdit, "Edit Decal Record Selected")
        ToolTip.SetToolTip(btnDel, "Delete Decal Record Highlighted")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Decal Maintenance Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Decal Records")
        lDClick = False
        ' Codes and decals are typed in upper case to match the uppercased values that the
        ' searches compare against.
        txtSchCustCode.CharacterCasing = CharacterCasing.Upper
        txtSchDecal.CharacterCasing = CharacterCasing.Upper
        ' The first listing is built before the saved layout is applied.
        OpenDatabases(" ", "DECAL")
        ' The mask "(999) 999-9999" is 14 characters, which matches MaxLength and the width that
        ' tdbPhone_Validating pads to.
        tdbPhone.MaxLength = 14
        tdbPhone.EditMask = "(999) 999-9999"
        tdbPhone.MaskInfo.SaveLiterals = False
        tdbPhone.Value = SysFunc.RetClientDefault("PHONE")
        lColChg = False
        If SysFunc.ExistGridLayout("DECINV") Then
            DbGDecals.LoadLayout(SysFunc.ReturnUserDataPath.ToString & "DECINV.txt")
        End If
        DbGDecals.FilterBar = True
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub


    ''' <summary>
    ''' Needs write access to DECAL_MAINTENANCE. On OK the full list is reloaded, which drops any
    ''' search filter, and the row whose decal equals SysVar.iRetVal is selected.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If SysFunc.ScrAccess(SysVar.DECAL_MAINTENANCE, "W") = True Then
            Dim EditDialog As New EditDecal(" ", "ADD")
            BtnSet(False)
            If EditDialog.ShowDialog(Me) = DialogResult.OK Then
                OpenDatabases(" ", "DECAL")
                HighlightRec(SysVar.iRetVal.ToString)
            End If
            BtnSet(True)
            EditDialog.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Clears any search filter, but the unused-only check box still applies.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases(" ", "DECAL")
    End Sub

    ''' <summary>
    ''' Needs write access to INVOICE_SUPERVISOR rather than DECAL_MAINTENANCE. A negative Bookmark
    ''' means no row is selected, so nothing happens.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim lChanged As Boolean = False
        Dim cDecal As String = ""
        If DbGDecals.Bookmark >= 0 Then
            If SysFunc.ScrAccess(SysVar.INVOICE_SUPERVISOR, "W") = True Then
                BtnSet(False)
                If MsgBox("Delete Decal Selected?", MsgBoxStyle.YesNo, "Delete Decal Record") = vbYes Then
                    ' Takes the decal from column 1 and pads it with FillInSpace to width 15 so it
                    ' fits the keyed Find on the decal indexes.
                    cDecal = DbGDecals(DbGDecals.Bookmark, 1).ToString.Trim.ToUpper
                    If cDecal.ToString.Length < 20 Then
                        cDecal = SysFunc.FillInSpace(cDecal.ToString, 15)
                    End If
                    ' A decal referenced by a payable invoice is refused before the inventory
                    ' table is touched. The buttons are restored before the early exit.
                    If SysVar.TPayableTable.Find("DECAL:" & SysFunc.PrepareStr(cDecal.ToString), "PAYABLE_DECAL", False, False) Then
                        MsgBox("Decal linked Payable Invoice. Remove Payable Invoice then you can remove the decal record", MsgBoxStyle.Critical, "Remove Decal record")
                        BtnSet(True)
                        Exit Sub
                    End If
                    If SysVar.TDecInvTable.Find("DECAL:" & SysFunc.PrepareStr(cDecal.ToString), "DECINV_DECAL", False, False) Then
                        ' The row is deleted only under the lock from DBFOpen.LockRecord, and it
                        ' is unlocked after Post. If the decal is not found, nothing is deleted
                        ' and no message is shown.
                        If DBFOpen.LockRecord(SysVar.TDecInvTable, "Decal Record") Then
                            SysVar.TDecInvTable.Delete()
                            SysVar.TDecInvTable.Post()
                            lChanged = True
                            SysVar.TDecInvTable.Unlock(SysVar.TDecInvTable.CurrentRow.RowId)
                            MsgBox("Decal Record Deleted!", MsgBoxStyle.Critical, "Delete Decal Record")
                        Else
                            MsgBox("Decal Record Locked by Another User. CANNOT DELETE!", MsgBoxStyle.Critical, "Delete Decal Record")
                        End If
                    End If
                    cDecal = Nothing
                End If
                ' The grid is reloaded only when a row was actually deleted.
                If lChanged Then
                    OpenDatabases(" ", "DECAL")
                End If
                BtnSet(True)
            End If
        End If
        lChanged = False
    End Sub

    ''' <summary>
    ''' Hands EditDecal the raw decal text from column 1, without trimming or padding. After OK it
    ''' reloads and reselects the same way as btnAdd_Click.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim cDecal As String = ""
        If DbGDecals.Bookmark >= 0 Then
            cDecal = DbGDecals(DbGDecals.Bookmark, 1).ToString
            If SysFunc.ScrAccess(SysVar.DECAL_MAINTENANCE, "W") = True Then
                Dim EditDialog As New EditDecal(cDecal.ToString, "EDIT")
                BtnSet(False)
                If EditDialog.ShowDialog(Me) = DialogResult.OK Then
                    OpenDatabases(" ", "DECAL")
                    HighlightRec(SysVar.iRetVal.ToString)
                End If
                EditDialog.Dispose()
                BtnSet(True)
            End If
        End If
        cDecal = Nothing
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Any column move marks the layout as changed.
    ''' </summary>
    Private Sub DbGDecals_ColMove(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.ColMoveEventArgs) Handles DbGDecals.ColMove
        lColChg = True
    End Sub

    ''' <summary>
    ''' Any column resize marks the layout as changed.
    ''' </summary>
    Private Sub DbGDecals_ColResize(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles DbGDecals.ColResize
        lColChg = True
    End Sub

    ''' <summary>
    ''' Opens the editor only when the MouseUp before this double-click was over data cells. The
    ''' flag is cleared either way.
    ''' </summary>
    Private Sub DbGDecals_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGDecals.DoubleClick
        If lDClick = True Then
            btnEdit_Click(sender, e)
        End If
        lDClick = False
    End Sub

    Private Sub DbGDecals_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGDecals.KeyDown
        ' In the grid, Enter edits the current row instead of moving focus.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub DbGDecals_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGDecals.MouseUp
        ' Only a release over data cells arms the double-click.
        If DbGDecals.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

    ''' <summary>
    ''' Reloads with no search text, so toggling the box drops any decal or customer filter.
    ''' </summary>
    Private Sub ChkUnUsed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkUnUsed.CheckedChanged
        OpenDatabases(" ", "DECAL")
    End Sub

    ''' <summary>
    ''' Double-click opens the company name lookup.
    ''' </summary>
    Private Sub txtCustName_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustName.DoubleClick
        LookCustName()
    End Sub

    Private Sub txtCustName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustName.KeyDown
        ' F5 opens the company name lookup.
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustName()
        End If
    End Sub

    ''' <summary>
    ''' Pads the uppercased name to 50 characters, e.g. "ABC" plus filler to width 50, before a
    ''' keyed Find on CUSTOMER_COMPANY. If the current customer row already has that company,
    ''' nothing is searched or reloaded. An unmatched name clears the box, and an empty one is
    ''' ignored.
    ''' </summary>
    Private Sub txtCustName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCustName.Validating
        Dim cCompany As String = txtCustName.Text.ToString.ToUpper.Trim
        If cCompany.ToString.Length > 0 Then
            If cCompany.ToString.Length < 50 Then
                cCompany = SysFunc.FillInSpace(cCompany.ToString, 50)
            End If
            If DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.ToUpper <> cCompany.ToString Then
                If SysVar.TCustomerTable.Find("COMPANY:" & SysFunc.PrepareStr(cCompany.ToString), "CUSTOMER_COMPANY", False, False) Then
                    PostCust()
                    ' OpenDatabases trims the stored Cust_Id, so a padded id still works as a
                    ' prefix.
                    OpenDatabases(DBFOpen.GetStrData(SysVar.TCustomerTable, "Cust_Id").ToString, "CODE")
                Else
                    txtCustName.Clear()
                End If
            End If
        End If
        cCompany = Nothing
    End Sub

    ''' <summary>
    ''' Double-click opens the phone lookup.
    ''' </summary>
    Private Sub tdbPhone_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tdbPhone.DoubleClick
        LookCustPhone()
    End Sub

    Private Sub tdbPhone_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tdbPhone.GotFocus
        ' When the value holds exactly three characters, the caret is placed after them instead of
        ' at the start, so typing continues from there.
        If tdbPhone.Value.ToString.Trim.Length = 3 Then
            tdbPhone.SelectionStart = tdbPhone.Value.ToString.Trim.Length + 1
        End If
    End Sub

    Private Sub tdbPhone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tdbPhone.KeyDown
        ' F5 opens the phone lookup.
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustPhone()
        End If
    End Sub

    ''' <summary>
    ''' Searches only when more than three characters are present, so a bare three-character value
    ''' never triggers a lookup. The phone is padded to 14 and compared with the current customer's
    ''' phone before a Find on CUSTOMER_PHONE. An unmatched phone clears the control.
    ''' </summary>
    Private Sub tdbPhone_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tdbPhone.Validating
        Dim cPhone As String = tdbPhone.Value.ToString.Trim
        If cPhone.ToString.Length > 3 Then
            If cPhone.ToString.Length < 14 Then
                cPhone = SysFunc.FillInSpace(cPhone.ToString, 14)
            End If
            If DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString.ToUpper <> cPhone.ToString Then
                If SysVar.TCustomerTable.Find("PHONE:" & SysFunc.PrepareStr(cPhone.ToString), "CUSTOMER_PHONE", True, True) Then
                    PostCust()
                    OpenDatabases(DBFOpen.GetStrData(SysVar.TCustomerTable, "Cust_Id").ToString, "CODE")
                Else
                    tdbPhone.Clear()
                End If
            End If
        End If
        cPhone = Nothing
    End Sub

    ''' <summary>
    ''' Double-click opens the customer code lookup.
    ''' </summary>
    Private Sub txtSchCustCode_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchCustCode.DoubleClick
        LookCustomer()
    End Sub

    Private Sub txtSchCustCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSchCustCode.KeyDown
        ' F5 opens the customer code lookup.
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    ''' <summary>
    ''' Pads the code to 20 and always runs the Find, unlike the name and phone handlers. A blank
    ''' code only shows a message: e.Cancel is not set, so focus still leaves.
    ''' </summary>
    Private Sub txtSchCustCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchCustCode.Validating
        Dim cCode As String = txtSchCustCode.Text.ToString.ToUpper.Trim
        If cCode.ToString.Length > 0 Then
            If cCode.ToString.Length < 20 Then
                cCode = SysFunc.FillInSpace(cCode.ToString, 20)
            End If
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCode.ToString), "CUSTOMER_CUSTID", False, False) Then
                PostCust()
                OpenDatabases(DBFOpen.GetStrData(SysVar.TCustomerTable, "Cust_Id").ToString, "CODE")
            Else
                txtSchCustCode.Clear()
            End If
        Else
            MsgBox("Blank Customer Code.", MsgBoxStyle.Critical, "Customer Code Validation")
        End If
        cCode = Nothing
    End Sub

    ''' <summary>
    ''' Copies the current SysVar.TCustomerTable row into all three search boxes, so code, phone and
    ''' name always show the same customer after a match.
    ''' </summary>
    Private Sub PostCust()
        txtSchCustCode.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Cust_Id").ToString.Trim
        tdbPhone.Value = DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString.Trim
        txtCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
    End Sub

    Private Sub HighlightRec(ByVal cCode As String)
        ' Matches cCode against the grid's decal column (index 1), starting after the current row and
        ' wrapping around.
        Dim n As Integer = DbGDecals.Splits(0).Rows.Count
        ' The grid may hold no row (an assigned decal while only unused ones are listed).
        If n = 0 Then Exit Sub
        Dim Row2, Row As Integer
        Row2 = DbGDecals.Row
        ' If no row matches, the walk ends back at Row2 and the current row is left unchanged. For
        ' example, with n = 5 and Row2 = 3, rows 4, 0, 1 and 2 are tested. Row2 itself is never
        ' tested, but it stays selected when the loop ends.
        Row = (Row2 + 1) Mod n
        Do While Row <> Row2
            If DbGDecals(Row, 1).ToString.Trim = cCode.ToString.Trim Then
                Exit Do
            End If
            Row = (Row + 1) Mod n
        Loop
        DbGDecals.Row = Row
        n = Nothing
        Row2 = Nothing
        Row = Nothing
    End Sub

    ''' <summary>
    ''' A non-empty entry lists decals starting with that text. An empty one leaves the current list
    ''' as it is.
    ''' </summary>
    Private Sub txtSchDecal_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchDecal.Validating
        Dim cWhat As String
        cWhat = txtSchDecal.Text.ToString.Trim
        If cWhat.ToString.Length > 0 Then
            OpenDatabases(cWhat.ToString, "DECAL")
        End If
        cWhat = Nothing
    End Sub
End Class
