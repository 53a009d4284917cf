' Shows parts inventory records in one grid and, beside it, the cross-reference rows of whichever
' part is current. OpenDatabases builds a parameterized SELECT on PARTS from the active checkbox,
' the category combo and one search box, binds the result to DbGPart, and then calls
' OpenCrossPList with the current part number to fill DBGCrossPart. Deletes, adjustments and
' lookups go through record-level tables held in SysVar, while edits and history open modal child
' forms; after a dialog returns OK the grid is queried again and HighlightRec moves back to the
' affected part. The flags lFirst, lDClick and lColChg coordinate combo reloads, double-click
' editing and saving the grid layout, and the toolbar and menu items reuse the button handlers.
Imports C1.Win.C1TrueDBGrid
Imports VistaDB.Provider

Public Class FrmParts

    ''' <summary>
    ''' Set by DbGPart_MouseUp only when the release lands on the data area. DoubleClick opens the
    ''' editor only while it is set and then clears it, so double-clicks on headers or the filter
    ''' bar do nothing.
    ''' </summary>
    Private lDClick As Boolean
    ''' <summary>
    ''' Set whenever a DbGPart column is moved or resized; FormClosing then offers to save the
    ''' layout.
    ''' </summary>
    Private lColChg As Boolean
    ''' <summary>
    ''' While True, the next TextChanged of the category combo skips its reload and clears the flag.
    ''' It is set before code changes the combo selection, so a programmatic selection does not run
    ''' a second query on top of the caller's own OpenDatabases.
    ''' </summary>
    Private lFirst As Boolean
    ''' <summary>
    ''' Holds the PARTS table bound to DbGPart. Each successful OpenDatabases call replaces it, and
    ''' btnCrossRef passes it to FrmCrossPart.
    ''' </summary>
    Private dsPart As DataSet

    ''' <summary>
    ''' cWhich chooses the search column ("PARTNO", "FACTPARTNO" or "BARCODE"); any other value adds
    ''' no search condition and keeps ORDER BY PARTNO. Callers pass " " to list everything, because
    ''' the trimmed search is then empty and only the active and category conditions apply.
    ''' </summary>
    Private Sub OpenDatabases(cSearch As String, cWhich As String)
        Dim lTryAgain As Boolean = True
        Dim cSrch As String
        Dim cFields As String
        Dim cSQL As String = ""
        Dim cCat As String = C1CPartCat.Text.ToString.Trim
        Dim cOrder As String = " ORDER BY PARTNO"
        Dim lWhere As Boolean = False
        Cursor.Current = Cursors.WaitCursor
        cFields = "PARTNO, DESCRIPT, FACTPARTNO, QTY, PRICE, CATCODE, MAKE, BARCODE, " _
                & "UNIT, LOCATION, VENDOR, QTYOUT, ACTIVE"
        cSrch = cSearch.ToString.Trim.ToUpper
        ' Filter bar text is cleared first, so a leftover grid filter cannot hide rows of the new
        ' result.
        SysFunc.ClearFilterBarText(DbGPart)
        SysFunc.ClearFilterBarText(DBGCrossPart)
        cSQL = "SELECT " & cFields.ToString & " FROM PARTS"
        ' In the active-only branch the WHERE clause always exists, so the category and search
        ' conditions are always joined with AND.
        If ChkActive.Checked Then
            cSQL = cSQL.ToString & " WHERE ACTIVE = True"
            If cCat.ToString.Length > 0 Then
                ' The category is passed through FillInSpace with width 20, the same form
                ' LoadPartCategory uses when it matches stored category codes.
                cCat = SysFunc.FillInSpace(cCat.ToString, 20)
                cSQL = cSQL.ToString & " AND CATCODE = @CATCODE"
            End If
            If cSrch.ToString.Trim.Length > 0 Then
                If cWhich = "PARTNO" Then
                    ' The trailing % turns the search into a prefix match. For example, typing
                    ' "ab" binds @SEARCH = "AB%", which matches AB100 and ABX but not XAB.
                    cSrch = cSrch.ToString.Trim & "%"
                    cSQL = cSQL.ToString & " AND PARTNO LIKE @SEARCH"
                    cOrder = " ORDER BY PARTNO"
                End If
                If cWhich = "FACTPARTNO" Then
                    cSrch = cSrch.ToString.Trim & "%"
                    cSQL = cSQL.ToString & " AND FACTPARTNO LIKE @SEARCH"
                    cOrder = " ORDER BY FACTPARTNO"
                End If
                If cWhich = "BARCODE" Then
                    cSrch = cSrch.ToString.Trim & "%"
                    cSQL = cSQL.ToString & " AND BARCODE LIKE @SEARCH"
                    cOrder = " ORDER BY BARCODE"
                End If
            End If
        Else
            ' lWhere records whether a WHERE clause has been written yet, so the search condition
            ' starts with WHERE when no category was chosen and with AND otherwise.
            lWhere = False
            If cCat.ToString.Length > 0 Then
                cCat = SysFunc.FillInSpace(cCat.ToString, 20)
                lWhere = True
                cSQL = cSQL.ToString & " WHERE CATCODE = @CATCODE"
            End If
            If cSrch.ToString.Trim.Length > 0 Then
                If cWhich = "PARTNO" Then
                    cSrch = cSrch.ToString.Trim & "%"
                    If lWhere Then
                        cSQL = cSQL.ToString & " AND PARTNO LIKE @SEARCH"
                    Else
                        cSQL = cSQL.ToString & " WHERE PARTNO LIKE @SEARCH"
                        lWhere = True
                    End If
                    cOrder = " ORDER BY PARTNO"
                End If
                If cWhich = "FACTPARTNO" Then
                    cSrch = cSrch.ToString.Trim & "%"
                    If lWhere Then
                        cSQL = cSQL.ToString & " AND FACTPARTNO LIKE @SEARCH"
                    Else
                        cSQL = cSQL.ToString & " WHERE FACTPARTNO LIKE @SEARCH"
                        lWhere = True
                    End If
                    cOrder = " ORDER BY FACTPARTNO"
                End If
                If cWhich = "BARCODE" Then
                    cSrch = cSrch.ToString.Trim & "%"
                    If lWhere Then
                        cSQL = cSQL.ToString & " AND BARCODE LIKE @SEARCH"
                    Else
                        cSQL = cSQL.ToString & " WHERE BARCODE LIKE @SEARCH"
                        lWhere = True
                    End If
                    cOrder = " ORDER BY BARCODE"
                End If
            End If
        End If
        ' Worked case: with ChkActive unchecked, no category, cWhich "BARCODE" and search "12",
        ' the query becomes SELECT ... FROM PARTS WHERE BARCODE LIKE @SEARCH ORDER BY BARCODE,
        ' with @SEARCH = "12%".
        cSQL = cSQL.ToString & cOrder.ToString
        ' The loop repeats until a fill succeeds. Each failure shows the error and, on Retry, runs
        ' the same query again; Cancel leaves an empty PARTS table and the grid as it was.
        While lTryAgain
            Dim da As New VistaDBDataAdapter()
            Dim cmd As New VistaDBCommand(cSQL.ToString, SysVar.TConn)
            Try
                ' A parameter is added only when its placeholder appears in the text, so the
                ' command carries exactly the parameters the query uses.
                If cSQL.Contains("@CATCODE") Then
                    cmd.Parameters.AddWithValue("@CATCODE", cCat.ToString)
                End If
                If cSQL.Contains("@SEARCH") Then
                    cmd.Parameters.AddWithValue("@SEARCH", cSrch.ToString)
                End If
                da.SelectCommand = cmd
                ' A new DataSet is created on each attempt, so a retry after a failed fill starts
                ' with no rows left over from the earlier attempt.
                dsPart = New DataSet
                da.Fill(dsPart, "PARTS")
                ' Column 0 of DbGPart is PARTNO because it comes first in cFields. The
                ' cross-reference grid is loaded for the current row, or with a blank part number
                ' when the query returned no rows.
                DbGPart.SetDataBinding(dsPart, "PARTS", True)
                If dsPart.Tables("PARTS").Rows.Count > 0 Then
                    OpenCrossPList(DbGPart(DbGPart.Bookmark, 0).ToString())
                Else
                    OpenCrossPList(" ")
                End If
                lTryAgain = False
            Catch Ex As Exception
                If MsgBox(Ex.Message(), MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Parts Inventory Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    lTryAgain = False
                    ' On Cancel an empty PARTS table is added, so later code that reads
                    ' dsPart.Tables("PARTS"), such as btnAdd's AcceptChanges, still finds the
                    ' table.
                    If Not dsPart.Tables.Contains("PARTS") Then dsPart.Tables.Add("PARTS")
                End If
            Finally
                cmd.Dispose()
                da.Dispose()
            End Try
        End While
        Cursor.Current = Cursors.Default
        cSrch = vbNullString
        cFields = vbNullString
        cSQL = vbNullString
        cCat = vbNullString
        cOrder = vbNullString
        lWhere = False
        lTryAgain = False
    End Sub

    Private Sub OpenCrossPList(ByVal cP As String)
        Dim lTryAgain As Boolean = True
        Dim da As VistaDBDataAdapter
        Dim cmd As VistaDBCommand
        Dim dsc As DataSet
        ' The DataSet is created once, outside the retry loop, so each retry fills the same
        ' DataSet.
        dsc = New DataSet
        cP = cP.ToString.Trim
        cP = SysFunc.FillInSpace(cP.ToString, 20)
        While lTryAgain
            Try
                da = New VistaDBDataAdapter()
                cmd = New VistaDBCommand("Select * FROM CROSSPART WHERE PARTNO = @PARTNO ORDER BY CPARTNO", SysVar.TConn)
                cmd.Parameters.AddWithValue("@PARTNO", cP.ToString)
                da.SelectCommand = cmd
                da.Fill(dsc, "CROSSPART")
                DBGCrossPart.SetDataBinding(dsc, "CROSSPART", True)
                lTryAgain = False
            Catch Ex As Exception
                ' Retry runs the same query again. Cancel ends the loop and leaves DBGCrossPart
                ' with whatever binding it had before.
                If MsgBox(Ex.Message(), MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Cross Reference Part Database Connection - SQL Error") = MsgBoxResult.Cancel Then lTryAgain = False
            Finally
                If cmd IsNot Nothing Then cmd.Dispose()
                If da IsNot Nothing Then da.Dispose()
            End Try
        End While
        lTryAgain = False
    End Sub

    ''' <summary>
    ''' Fills the category combo and then chooses its selection. For the licence value tested below
    ''' it picks the blank row. Otherwise it picks the category of the part cCatPartNo, if that part
    ''' has one, or else the first real category when any exist, and the blank row when none exist.
    ''' </summary>
    Private Sub LoadPartCategory(ByVal cCatPartNo As String)
        C1CPartCat.AddItemTitles("CATEGORY;DESCRIPTION")
        C1CPartCat.Splits(0).DisplayColumns(0).Width = 140
        C1CPartCat.Splits(0).DisplayColumns(1).Width = 170
        C1CPartCat.ClearItems()
        ' Row 0 is all spaces. Selecting it makes the combo text trim to empty, so OpenDatabases
        ' applies no category condition.
        C1CPartCat.AddItem(Space(20) & ";" & Space(40))
        'Load Category First
        Dim j As Integer = 0
        ' The category rows are read in the order of the PARTCAT_CATCODE index, from First until
        ' EndOfTable.
        SysVar.TPartCatTable.ActiveIndex = "PARTCAT_CATCODE"
        SysVar.TPartCatTable.First()
        Do While Not SysVar.TPartCatTable.EndOfTable()
            C1CPartCat.AddItem(DBFOpen.GetStrData(SysVar.TPartCatTable, "CatCode").ToString & ";" & DBFOpen.GetStrData(SysVar.TPartCatTable, "CatDesc").ToString)
            ' j counts the categories added, which decides below whether row 1 exists.
            j += 1
            SysVar.TPartCatTable.Next()
        Loop
        Dim cCatCode As String = ""
        If cCatPartNo.ToString.Trim.Length > 0 Then
            cCatPartNo = cCatPartNo.ToString.Trim
            cCatPartNo = SysFunc.FillInSpace(cCatPartNo.ToString, 20)
            ' The part is looked up by its padded number on the PARTS_PARTNO index. Only a
            ' non-blank CatCode replaces the default choice.
            If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(cCatPartNo.ToString), "PARTS_PARTNO", False, False) Then
                If DBFOpen.GetStrData(SysVar.TPartsTable, "CatCode").ToString.Trim.Length > 0 Then
                    cCatCode = DBFOpen.GetStrData(SysVar.TPartsTable, "CatCode").ToString.Trim
                End If
            End If
        End If
        If SysVar.iLicCode.ToString.Trim = "LICENSE_CODE_PLACEHOLDER" Then
            C1CPartCat.SelectedIndex = 0
        ElseIf cCatCode.ToString.Trim.Length > 0 Then
            cCatCode = SysFunc.FillInSpace(cCatCode.ToString, 20)
            ' lFirst is set before SelectedIndex changes, so the TextChanged raised by the change
            ' skips its reload.
            lFirst = True
            C1CPartCat.SelectedIndex = C1CPartCat.FindStringExact(cCatCode.ToString)
        Else
            lFirst = True
            ' Example: with three categories loaded and no part given, j is 3 and row 1, the first
            ' category in code order, is selected.
            If j > 0 Then
                C1CPartCat.SelectedIndex = 1
            Else
                C1CPartCat.SelectedIndex = 0
            End If
        End If
        cCatCode = vbNullString
        j = 0
    End Sub

    ''' <summary>
    ''' Enables or disables the form's actions together. Every dialog handler calls it with False
    ''' before ShowDialog and with True afterwards. The vendor invoice menu item is changed only
    ''' when GetPoToPayable is True; otherwise it stays hidden as Load left it.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnEdit.Enabled = lSet
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnAdj.Enabled = lSet
        btnCore.Enabled = lSet
        btnBrowse.Enabled = lSet
        BtnExit.Enabled = lSet
        btnCrossRef.Enabled = lSet
        btnEditCrossRef.Enabled = lSet
        mnuCoreAdjustment.Enabled = lSet
        mnuPurchaseHistory.Enabled = lSet
        mnuReceiveAdjust.Enabled = lSet
        mnuSalesHistory.Enabled = lSet
        If SysFunc.GetPoToPayable() Then
            mnuVendorInvoice.Enabled = lSet
        End If
        mnuExit.Enabled = lSet
    End Sub

#Region "Form Events"
    Private Sub FrmParts_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If lColChg Then
            Dim ans As MsgBoxResult = MsgBox("Grid Layout changed. Save Changes?", MsgBoxStyle.YesNo, "Save Changes To Grid Layout")
            If ans = MsgBoxResult.Yes Then
                ' The layout is written to PARTS.txt in the user data folder, the file Load reads
                ' back when ExistGridLayout("PARTS") reports a saved layout.
                DbGPart.SaveLayout(SysFunc.ReturnUserDataPath().ToString & "PARTS.txt")
                SysFunc.SaveGridLayOut("PARTS")
            End If
        End If
        lDClick = False
        lColChg = False
        lFirst = False
        ' dsPart is released here as the form closes.
        dsPart.Dispose()
        dsPart = Nothing
        GC.Collect()
    End Sub

    Private Sub FrmParts_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is swallowed and replaced by a Tab keystroke, so pressing Enter moves focus to the
        ' next control.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' The order of steps matters. lFirst is set before LoadPartCategory so its selection change
    ''' does not query. The saved layout is loaded before the first OpenDatabases binds data. Filter
    ''' bars are switched on only after that first load.
    ''' </summary>
    Private Sub FrmParts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set Tool Tips
        ToolTip.SetToolTip(txtSchFactPartNo, "Enter Manufacturer Part Number you are looking For")
        ToolTip.SetToolTip(txtSchCode, "Enter Parts Code you are looking For")
        ToolTip.SetToolTip(txtBarCode, "Enter Or Scan Barcode you are looking For")
        ToolTip.SetToolTip(ChkActive, "View Current Parts only. To View All Current And Historical Item - Remove Check")
        ToolTip.SetToolTip(C1CPartCat, "Select Parts Category to Display Parts by.")
        ToolTip.SetToolTip(btnAdd, "Add Parts Code Record")
        ToolTip.SetToolTip(btnEdit, "Edit Parts Code Record Selected")
        ToolTip.SetToolTip(btnDel, "Delete Parts Code Record Highlighted")
        ToolTip.SetToolTip(btnAdj, "Enter Parts Receipts  And Adjustments For Parts Code Record Highlighted")
        ToolTip.SetToolTip(btnCore, "Enter Parts Core Adjustments For Parts Code Record Highlighted")
        ToolTip.SetToolTip(btnCrossRef, "To Add Or Remove Cross Reference To Part Code highlighted In Part List")
        ToolTip.SetToolTip(btnEdit, "Edit Part Code Selected (Highlighted) In Cross Reference List")
        ToolTip.SetToolTip(BtnExit, "Close And Exit Parts Inventory Maintenance Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Parts  Code Records")
        lDClick = False
        lFirst = True
        LoadPartCategory("")
        txtSchCode.CharacterCasing = CharacterCasing.Upper
        txtSchFactPartNo.CharacterCasing = CharacterCasing.Upper
        txtSchCode.Clear()
        txtSchFactPartNo.Clear()
        lColChg = False
        If SysFunc.ExistGridLayout("PARTS") Then
            DbGPart.LoadLayout(SysFunc.ReturnUserDataPath().ToString & "PARTS.txt")
        End If
        ' The first load uses an empty search, so it lists every part that passes the active
        ' checkbox and the selected category.
        OpenDatabases("", "PARTNO")
        ' When GetPoToPayable is False, the vendor invoice menu item and toolbar button are hidden
        ' for the life of the form.
        If Not SysFunc.GetPoToPayable() Then
            mnuVendorInvoice.Visible = False
            TBOpenInvoices.Visible = False
        End If
        DbGPart.FilterBar = True
        DBGCrossPart.FilterBar = True
        Cursor.Current = Cursors.Default
    End Sub
#End Region
#Region "Button Events"

    ''' <summary>
    ''' Opens PartEdit with " " and True. On OK the new part number is read from SysVar.iRetVal and
    ''' used to select its category, reload the grid and highlight the new row.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As System.EventArgs) Handles btnAdd.Click
        If Not SysFunc.ScrAccess(SysVar.PARTS_MAINTENANCE, "W") Then
            Exit Sub
        End If
        Dim PartsEdit As New PartEdit(" ", True)
        BtnSet(False)
        ' Pending row changes in the bound PARTS table are accepted before the dialog opens.
        dsPart.Tables("PARTS").AcceptChanges()
        If PartsEdit.ShowDialog(Me) = DialogResult.OK Then
            lFirst = True
            LoadPartCategory(SysVar.iRetVal.ToString)
            OpenDatabases(" ", "PARTNO")
            HighlightRec(SysVar.iRetVal.ToString)
        End If
        BtnSet(True)
        PartsEdit.Dispose()
    End Sub

    ''' <summary>
    ''' After the receipt and adjustment dialog closes, the grid is reloaded and the part
    ''' highlighted, but only when the part can still be found in TPartsTable.
    ''' </summary>
    Private Sub btnAdj_Click(sender As Object, e As System.EventArgs) Handles btnAdj.Click
        If DbGPart.Bookmark < 0 Then
            Exit Sub
        End If
        If Not SysFunc.ScrAccess(SysVar.PARTS_MAINTENANCE, "W") Then
            Exit Sub
        End If
        Dim cPno As String = ""
        cPno = DbGPart(DbGPart.Bookmark, 0).ToString
        Dim PartsAdj As New FrmInAdj(cPno.ToString)
        BtnSet(False)
        PartsAdj.ShowDialog(Me)
        PartsAdj.Dispose()
        ' The number is padded for the index Find. HighlightRec trims both sides, so passing the
        ' padded value still matches the grid cell.
        cPno = SysFunc.FillInSpace(cPno.ToString, 20)
        If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(cPno.ToString), "PARTS_PARTNO", False, False) Then
            OpenDatabases(" ", "PARTNO")
            HighlightRec(cPno.ToString)
        End If
        BtnSet(True)
        cPno = vbNullString
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        SysFunc.ClearFilterBarText(DbGPart)
        SysFunc.ClearFilterBarText(DBGCrossPart)
        OpenDatabases(" ", "PARTNO")
    End Sub

    ''' <summary>
    ''' Deleting needs write access to INVOICE_SUPERVISOR rather than PARTS_MAINTENANCE. The part is
    ''' checked against cross references (as the main part and as the cross part), adjustments,
    ''' invoices, estimates, purchase orders, core adjustments, returns, work orders and labour
    ''' rates. The first link found stops the delete with a message and re-enables the buttons.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If DbGPart.Bookmark < 0 Then
            Exit Sub
        End If
        If Not SysFunc.ScrAccess(SysVar.INVOICE_SUPERVISOR, "W") Then
            Exit Sub
        End If
        BtnSet(False)
        Dim ans As MsgBoxResult = MsgBox("Delete Parts Code Record Selected?", MsgBoxStyle.YesNo, "Delete Parts Code Record")
        If ans = MsgBoxResult.Yes Then
            Dim lClosed As Boolean = False
            Dim cPno As String
            cPno = DbGPart(DbGPart.Bookmark, 0).ToString.Trim.ToUpper
            ' Numbers shorter than 20 characters are padded, because the index Finds below use the
            ' 20-character form.
            If cPno.ToString.Length < 20 Then
                cPno = SysFunc.FillInSpace(cPno.ToString, 20)
            End If
            If SysVar.TCrossPartTable.Find("PARTNO:" & SysFunc.PrepareStr(cPno.ToString), "CROSSPART_PARTNO", False, False) Then
                MsgBox("Parts Code Record Linked to Cross Reference List. Cannot Delete!", MsgBoxStyle.Critical, "Delete Parts Code Record")
                BtnSet(True)
                cPno = vbNullString
                lClosed = False
                Exit Sub
            End If
            If SysVar.TCrossPartTable.Find("CPARTNO:" & SysFunc.PrepareStr(cPno.ToString), "CROSSPART_CPARTNO", False, False) Then
                MsgBox("Parts Code Record Linked to Cross Reference List. Cannot Delete!", MsgBoxStyle.Critical, "Delete Parts Code Record")
                BtnSet(True)
                cPno = vbNullString
                lClosed = False
                Exit Sub
            End If
            If SysVar.TInAdjTable.Find("PARTNO:" & SysFunc.PrepareStr(cPno.ToString), "INADJ_PARTDV", True, False) Then
                MsgBox("Parts Code Record Linked to Inventory Adjustment and Receipts Records. Cannot Delete!", _
                        MsgBoxStyle.Critical, "Delete Parts Code Record")
                cPno = vbNullString
                lClosed = False
                BtnSet(True)
                Exit Sub
            End If
            If SysVar.TInvPartTable.Find("PARTNO:" & SysFunc.PrepareStr(cPno.ToString), "INVPART_PARTNO", True, False) Then
                MsgBox("Parts Code Record Linked to Invoice Parts Records. Cannot Delete!", _
                        MsgBoxStyle.Critical, "Delete Parts Code Record")
                cPno = vbNullString
                lClosed = False
                BtnSet(True)
                Exit Sub
            End If
            If SysVar.TEstPartTable.Find("PARTNO:" & SysFunc.PrepareStr(cPno.ToString), "ESTPART_PARTNO", False, False) Then
                MsgBox("Parts Code Record Linked to Estimates Parts Records. Cannot Delete!", _
                        MsgBoxStyle.Critical, "Delete Parts Code Record")
                cPno = vbNullString
                lClosed = False
                BtnSet(True)
                Exit Sub
            End If
            If SysVar.TPODetTable.Find("PARTNO:" & SysFunc.PrepareStr(cPno.ToString), "PODET_PARTNO", True, False) Then
                MsgBox("Parts Code Record Linked to Parts Purchase Order Records. Cannot Delete!", _
                        MsgBoxStyle.Critical, "Delete Parts Code Record")
                cPno = vbNullString
                lClosed = False
                BtnSet(True)
                Exit Sub
            End If
            If SysVar.TCoreAdjTable.Find("PARTNO:" & SysFunc.PrepareStr(cPno.ToString), "COREADJ_PARTNO", False, False) Then
                MsgBox("Parts Code Record Linked to Inventory Core Adjustment Records. Cannot Delete!", _
                        MsgBoxStyle.Critical, "Delete Parts Code Record")
                cPno = vbNullString
                lClosed = False
                BtnSet(True)
                Exit Sub
            End If
            If SysVar.TPartRDetTable.Find("PARTNO:" & SysFunc.PrepareStr(cPno.ToString), "PARTRDET_PARTNO", False, False) Then
                MsgBox("Parts Code Record Linked to Inventory Parts Returns Records. Cannot Delete!", _
                        MsgBoxStyle.Critical, "Delete Parts Code Record")
                cPno = vbNullString
                lClosed = False
                BtnSet(True)
                Exit Sub
            End If
            If SysVar.TWOPartTable.Find("PARTNO:" & SysFunc.PrepareStr(cPno.ToString), "WOPART_PARTNO", True, False) Then
                MsgBox("Parts Code Record Linked to Work Order Parts Records. Cannot Delete!", _
                        MsgBoxStyle.Critical, "Delete Parts Code Record")
                cPno = vbNullString
                lClosed = False
                BtnSet(True)
                Exit Sub
            End If
            If SysVar.TLabPartTable.Find("PARTNO:" & SysFunc.PrepareStr(cPno.ToString), "LABPART_PARTNO", False, False) Then
                ' RetIsItUS only chooses the spelling, Labor or Labour, in the message.
                If SysFunc.RetIsItUS Then
                    MsgBox("Parts Code Record Linked to Labor Rates Code Records. Cannot Delete!", _
                        MsgBoxStyle.Critical, "Delete Parts Code Record")
                Else
                    MsgBox("Parts Code Record Linked to Labour Rates Code Records. Cannot Delete!", _
                        MsgBoxStyle.Critical, "Delete Parts Code Record")
                End If
                cPno = vbNullString
                lClosed = False
                BtnSet(True)
                Exit Sub
            End If
            If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(cPno.ToString), "PARTS_PARTNO", False, False) Then
                ' When LockRecord fails, nothing is deleted and lClosed stays False, so the grid
                ' is not reloaded.
                If DBFOpen.LockRecord(SysVar.TPartsTable, "Parts Inventory Record") Then
                    SysVar.TPartsTable.Delete()
                    SysVar.TPartsTable.Post()
                    ' lClosed records that the part was deleted; only then is the grid reloaded
                    ' below.
                    lClosed = True
                    SysVar.TPartsTable.Unlock(SysVar.TPartsTable.CurrentRow.RowId)
                    ' The picture record is deleted only if it exists and can be locked. If it
                    ' cannot be locked it is left in place and no message is shown.
                    If SysVar.TPartPicTable.Find("PARTNO:" & SysFunc.PrepareStr(cPno.ToString), "PARTPIC_PARTNO", False, False) Then
                        If DBFOpen.LockRecord(SysVar.TPartPicTable, "Parts Image File") Then
                            SysVar.TPartPicTable.Delete()
                            SysVar.TPartPicTable.Post()
                            SysVar.TPartPicTable.Unlock(SysVar.TPartPicTable.CurrentRow.RowId)
                        End If
                    End If
                    MsgBox("Parts Code Record Deleted!", MsgBoxStyle.Critical, "Delete Parts Code Record")
                Else
                    MsgBox("Parts Code Record Locked by Another User. CANNOT DELETE!", MsgBoxStyle.Critical, "Delete Parts Code Record")
                End If
            End If
            cPno = vbNullString
            If lClosed Then
                OpenDatabases(" ", "PARTNO")
            End If
            lClosed = False
        End If
        BtnSet(True)
    End Sub

    ''' <summary>
    ''' Edits the part in the highlighted row. On OK the categories are reloaded with that part's
    ''' category selected, the grid is queried again, and the row is highlighted.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As System.EventArgs) Handles btnEdit.Click
        If DbGPart.Bookmark < 0 Then
            Exit Sub
        End If
        If Not SysFunc.ScrAccess(SysVar.PARTS_MAINTENANCE, "W") Then
            Exit Sub
        End If
        Dim cPno As String = ""
        cPno = DbGPart(DbGPart.Bookmark, 0).ToString
        Dim PartsEdit As New PartEdit(cPno.ToString, False)
        BtnSet(False)
        If PartsEdit.ShowDialog(Me) = DialogResult.OK Then
            lFirst = True
            LoadPartCategory(cPno.ToString)
            OpenDatabases(" ", "PARTNO")
            HighlightRec(cPno.ToString)
        End If
        PartsEdit.Dispose()
        BtnSet(True)
        cPno = vbNullString
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub DbGPart_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGPart.DoubleClick
        If lDClick Then
            btnEdit_Click(sender, e)
        End If
        lDClick = False
    End Sub
#End Region
#Region "Textbox events"
    ''' <summary>
    ''' Searches in a circle, starting at the row after the current one and wrapping with Mod, until
    ''' it finds a column 0 value that matches cCode after trimming or comes back to the start.
    ''' Example: with 5 rows and current row 3, rows 4, 0, 1 and 2 are checked; if none of them
    ''' match, the loop stops at 3 and the row does not move.
    ''' </summary>
    Private Sub HighlightRec(ByVal cCode As String)
        Dim nCount As Integer = DbGPart.Splits(0).Rows.Count
        If nCount > 0 Then
            Dim nStartPosition As Integer = DbGPart.Row
            Dim nCurrentPosition As Integer = (nStartPosition + 1) Mod nCount
            ' The starting row itself is never compared. If it holds the only match, the scan
            ' simply ends there.
            While (nCurrentPosition <> nStartPosition)
                If DbGPart(nCurrentPosition, 0).ToString.Trim = cCode.ToString.Trim Then
                    Exit While
                End If
                nCurrentPosition = (nCurrentPosition + 1) Mod nCount
            End While
            DbGPart.Row = nCurrentPosition
            nStartPosition = 0
            nCurrentPosition = 0
        End If
        nCount = 0
    End Sub

    ''' <summary>
    ''' Each search box clears the other two before searching, so only one search condition applies
    ''' at a time. An empty box leaves the grid unchanged.
    ''' </summary>
    Private Sub txtSchCode_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchCode.Validating
        Dim cSearch As String = txtSchCode.Text.ToString.Trim
        If cSearch.ToString.Length > 0 Then
            txtSchFactPartNo.Clear()
            txtBarCode.Clear()
            OpenDatabases(cSearch.ToString, "PARTNO")
        End If
        cSearch = vbNullString
    End Sub

    Private Sub txtSchFactPartNo_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchFactPartNo.Validating
        Dim cSearch As String = txtSchFactPartNo.Text.ToString.Trim
        If cSearch.ToString.Length > 0 Then
            txtSchCode.Clear()
            txtBarCode.Clear()
            OpenDatabases(cSearch.ToString, "FACTPARTNO")
        End If
        cSearch = vbNullString
    End Sub

    Private Sub txtBarCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBarCode.Validating
        Dim cSearch As String = txtBarCode.Text.ToString.Trim
        If cSearch.ToString.Length > 0 Then
            txtSchCode.Clear()
            txtSchFactPartNo.Clear()
            OpenDatabases(cSearch.ToString, "BARCODE")
        End If
        cSearch = vbNullString
    End Sub
#End Region
#Region "Grid Events"

    ''' <summary>
    ''' Bookmark is negative when the filter leaves no rows; the cross list is then loaded for a
    ''' blank part number.
    ''' </summary>
    Private Sub DbGPart_AfterFilter(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles DbGPart.AfterFilter
        If DbGPart.Bookmark < 0 Then
            OpenCrossPList(" ")
        Else
            OpenCrossPList(DbGPart(DbGPart.Bookmark, 0).ToString())
        End If
    End Sub

    ''' <summary>
    ''' Sorting can change which row is current, so the cross list is loaded again for the current
    ''' part.
    ''' </summary>
    Private Sub DbGPart_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles DbGPart.AfterSort
        If DbGPart.Bookmark < 0 Then
            OpenCrossPList(" ")
        Else
            OpenCrossPList(DbGPart(DbGPart.Bookmark, 0).ToString())
        End If
    End Sub

    ''' <summary>
    ''' Enter in the parts grid opens the editor for the current row instead of moving the cursor.
    ''' </summary>
    Private Sub DbGPart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGPart.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnEdit_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' PointAt reports the grid area under the pointer. Only a release over data cells arms
    ''' double-click editing.
    ''' </summary>
    Private Sub DbGPart_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGPart.MouseUp
        Dim MP As C1.Win.C1TrueDBGrid.PointAtEnum
        MP = DbGPart.PointAt(e.X, e.Y)
        If MP = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

    Private Sub DbGPart_ColMove(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColMoveEventArgs) Handles DbGPart.ColMove
        lColChg = True
    End Sub

    Private Sub DbGPart_ColResize(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles DbGPart.ColResize
        lColChg = True
    End Sub

    ''' <summary>
    ''' The cross list is queried again only when the row actually changed, so moving between
    ''' columns in the same row does not re-query.
    ''' </summary>
    Private Sub DbGPart_RowColChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles DbGPart.RowColChange
        Dim LR As Integer = e.LastRow
        Dim NR As Integer = DbGPart.Row
        If DbGPart.Bookmark < 0 Then
            OpenCrossPList(" ")
        Else
            If NR <> LR Then
                OpenCrossPList(DbGPart(DbGPart.Bookmark, 0).ToString())
            End If
        End If
        LR = 0
        NR = 0
    End Sub
#End Region
#Region "Remaining  Buttons"
    ''' <summary>
    ''' Opens the core adjustment dialog only for parts whose CorePart flag is set. Other parts get
    ''' an information message, and a part not found in TPartsTable gives no response at all.
    ''' </summary>
    Private Sub btnCore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCore.Click
        If DbGPart.Bookmark < 0 Then
            Exit Sub
        End If
        If Not SysFunc.ScrAccess(SysVar.PARTS_MAINTENANCE, "W") Then
            Exit Sub
        End If
        Dim cPno As String = ""
        cPno = DbGPart(DbGPart.Bookmark, 0).ToString.Trim
        cPno = SysFunc.FillInSpace(cPno.ToString, 20)
        If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(cPno.ToString), "PARTS_PARTNO", False, False) Then
            If DBFOpen.GetBooleanData(SysVar.TPartsTable, "CorePart") Then
                ' CoreAdj receives the padded part number, 0 and True. On OK the grid is reloaded
                ' and the part highlighted.
                Dim CoreAdjustment As New CoreAdj(cPno.ToString, 0, True)
                BtnSet(False)
                If CoreAdjustment.ShowDialog(Me) = DialogResult.OK Then
                    OpenDatabases(" ", "PARTNO")
                    HighlightRec(cPno.ToString)
                End If
                CoreAdjustment.Dispose()
                BtnSet(True)
            Else
                MsgBox("Part Core Inventory not allowed. Edit Part and set part to allow Core Inventory", MsgBoxStyle.Information, "Part Core Settings validation")
            End If
        End If
        cPno = vbNullString
    End Sub
#End Region
#Region "Menu Events"

    Private Sub mnuReceiveAdjust_Click(sender As System.Object, e As System.EventArgs) Handles mnuReceiveAdjust.Click
        btnAdj_Click(sender, e)
    End Sub

    Private Sub mnuCoreAdjustment_Click(sender As System.Object, e As System.EventArgs) Handles mnuCoreAdjustment.Click
        btnCore_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Purchase history asks ScrAccess for "WV" access, while the editing handlers ask for "W".
    ''' </summary>
    Private Sub mnuPurchaseHistory_Click(sender As System.Object, e As System.EventArgs) Handles mnuPurchaseHistory.Click
        If DbGPart.Bookmark < 0 Then
            Exit Sub
        End If
        If Not SysFunc.ScrAccess(SysVar.PARTS_MAINTENANCE, "WV") Then
            Exit Sub
        End If
        Dim cPno As String = ""
        cPno = DbGPart(DbGPart.Bookmark, 0).ToString
        Dim PurchHist As New PartPurchHist(cPno.ToString)
        BtnSet(False)
        PurchHist.ShowDialog(Me)
        PurchHist.Dispose()
        BtnSet(True)
        cPno = vbNullString
    End Sub

    ''' <summary>
    ''' The part number from column 0 of the current row is handed to PartSaleHist.
    ''' </summary>
    Private Sub mnuSalesHistory_Click(sender As System.Object, e As System.EventArgs) Handles mnuSalesHistory.Click
        If DbGPart.Bookmark < 0 Then
            Exit Sub
        End If
        If Not SysFunc.ScrAccess(SysVar.PARTS_MAINTENANCE, "WV") Then
            Exit Sub
        End If
        Dim cPno As String = ""
        cPno = DbGPart(DbGPart.Bookmark, 0).ToString
        Dim SalesHist As New PartSaleHist(cPno.ToString)
        BtnSet(False)
        SalesHist.ShowDialog(Me)
        SalesHist.Dispose()
        BtnSet(True)
        cPno = vbNullString
    End Sub

    ''' <summary>
    ''' The GetPoToPayable check is repeated here because the toolbar handler can reach this method
    ''' as well as the menu item.
    ''' </summary>
    Private Sub mnuVendorInvoice_Click(sender As System.Object, e As System.EventArgs) Handles mnuVendorInvoice.Click
        If Not SysFunc.ScrAccess(SysVar.PARTS_MAINTENANCE, "W") Then
            Exit Sub
        End If
        If Not SysFunc.GetPoToPayable() Then
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        Dim OpenPV As New FrmPVOpen
        BtnSet(False)
        If OpenPV.ShowDialog(Me) = DialogResult.OK Then
            OpenDatabases(" ", "PARTNO")
        End If
        BtnSet(True)
        OpenPV.Dispose()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        BtnExit_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The clicked item's name is trimmed and uppercased, then mapped to a handler. Each case
    ''' accepts one or two item names, and names not listed are ignored.
    ''' </summary>
    Private Sub TBarPart_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TBarPart.ItemClicked
        Select Case e.ClickedItem.Name.ToString.TrimEnd.ToUpper
            Case "TBEXIT"
                BtnExit_Click(sender, e)
            Case "TBRECEIVEADJUST", "TBRECIEVEPARTS"
                btnAdj_Click(sender, e)
            Case "TBCOREADJUSTMENT", "TBCOREADJUSTMENTS"
                btnCore_Click(sender, e)
            Case "TBPURCHASEHISTORY", "TDPURCHASEHISTORY"
                mnuPurchaseHistory_Click(sender, e)
            Case "TBSALESHISTORY"
                mnuSalesHistory_Click(sender, e)
            Case "TBVENDORINVOICE", "TBOPENINVOICES"
                mnuVendorInvoice_Click(sender, e)
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' Works the same circular search as HighlightRec, but on the cross-reference grid.
    ''' </summary>
    Private Sub HighlightCrossRec(ByVal cCode As String)
        Dim nCount As Integer = DBGCrossPart.Splits(0).Rows.Count
        If nCount > 0 Then
            Dim nStartPosition As Integer = DBGCrossPart.Row
            Dim nCurrentPosition As Integer = (nStartPosition + 1) Mod nCount
            While (nCurrentPosition <> nStartPosition)
                If DBGCrossPart(nCurrentPosition, 0).ToString.Trim = cCode.ToString.Trim Then
                    Exit While
                End If
                nCurrentPosition = (nCurrentPosition + 1) Mod nCount
            End While
            DBGCrossPart.Row = nCurrentPosition
            nStartPosition = 0
            nCurrentPosition = 0
        End If
        nCount = 0
    End Sub

    ''' <summary>
    ''' Passes the current part number and dsPart to FrmCrossPart. On OK both filter bars are
    ''' cleared and only the cross list is queried again; the parts grid is not reloaded.
    ''' </summary>
    Private Sub btnCrossRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCrossRef.Click
        If DbGPart.Bookmark < 0 Then
            Exit Sub
        End If
        If Not SysFunc.ScrAccess(SysVar.PARTS_MAINTENANCE, "W") Then
            Exit Sub
        End If
        Dim cPno As String = ""
        cPno = DbGPart(DbGPart.Bookmark, 0).ToString
        Dim CPart As New FrmCrossPart(cPno.ToString, dsPart)
        BtnSet(False)
        If CPart.ShowDialog(Me) = DialogResult.OK Then
            SysFunc.ClearFilterBarText(DbGPart)
            SysFunc.ClearFilterBarText(DBGCrossPart)
            OpenCrossPList(cPno.ToString)
        End If
        CPart.Dispose()
        BtnSet(True)
        cPno = vbNullString
    End Sub

    ''' <summary>
    ''' Edits the part selected in the cross-reference list, not the main part. On OK it reloads the
    ''' categories and the parts grid for the main part, highlights that part, then reloads the
    ''' cross list and highlights the edited cross part in it.
    ''' </summary>
    Private Sub btnEditCrossRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditCrossRef.Click
        If DBGCrossPart.Bookmark < 0 Then
            Exit Sub
        End If
        If Not SysFunc.ScrAccess(SysVar.PARTS_MAINTENANCE, "W") Then
            Exit Sub
        End If
        Dim cCode As String = ""
        Dim cPno As String = ""
        cCode = DBGCrossPart(DBGCrossPart.Bookmark, 0).ToString
        ' The main part number is read before the dialog opens, because the reload afterwards
        ' rebinds DbGPart.
        cPno = DbGPart(DbGPart.Bookmark, 0).ToString
        Dim PartsEdit As New PartEdit(cCode.ToString, False)
        BtnSet(False)
        If PartsEdit.ShowDialog(Me) = DialogResult.OK Then
            lFirst = True
            LoadPartCategory(cPno.ToString)
            OpenDatabases(" ", "PARTNO")
            HighlightRec(cPno.ToString)
            OpenCrossPList(cPno.ToString)
            HighlightCrossRec(cCode.ToString)
        End If
        PartsEdit.Dispose()
        BtnSet(True)
        cCode = vbNullString
        cPno = vbNullString
    End Sub

    Private Sub DBGCrossPart_FormatText(sender As Object, e As C1.Win.C1TrueDBGrid.FormatTextEventArgs) Handles DBGCrossPart.FormatText
        ' For columns 1, 2, 3, 4 and 6, the cell's own value is used as a part number and replaced
        ' by that part's Vendor, Price, Cost, Qty or Descript taken from PARTS. When no part
        ' matches, the raw value is shown unchanged.
        If e.ColIndex = 1 Or e.ColIndex = 2 Or e.ColIndex = 3 Or e.ColIndex = 4 Or e.ColIndex = 6 Then
            Dim cPno As String = e.Value.ToString.Trim
            cPno = SysFunc.FillInSpace(cPno.ToString, 20)
            If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(cPno.ToString), _
                                        "PARTS_PARTNO", False, False) Then
                If e.ColIndex = 1 Then
                    e.Value = DBFOpen.GetStrData(SysVar.TPartsTable, "Vendor").ToString
                End If
                If e.ColIndex = 2 Then
                    e.Value = CStr(DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price"))
                End If
                If e.ColIndex = 3 Then
                    e.Value = CStr(DBFOpen.GetDoubleData(SysVar.TPartsTable, "Cost"))
                End If
                If e.ColIndex = 4 Then
                    e.Value = CStr(DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty"))
                End If
                If e.ColIndex = 6 Then
                    e.Value = DBFOpen.GetStrData(SysVar.TPartsTable, "Descript").ToString
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every user change of category reloads the grid with no search text. A change made by code
    ''' while lFirst is True is skipped once, and the flag is cleared either way.
    ''' </summary>
    Private Sub C1CPartCat_TextChanged(sender As System.Object, e As System.EventArgs) Handles C1CPartCat.TextChanged
        If Not lFirst Then
            OpenDatabases(" ", "PARTNO")
        End If
        lFirst = False
    End Sub

End Class
