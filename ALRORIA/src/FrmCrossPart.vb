' Edits the list of parts cross-referenced to one part number. On load it builds an in-memory
' CRPART table keyed on the cross part number, fills it from stored cross records whose part still
' exists in the parts table, and binds it to the cross-reference grid; the parts grid shows the
' caller's PARTS table. Add copies the highlighted part's fields into a new CRPART row with
' CROSSID 0, and Remove drops a row by its key. Save reconciles the stored records with the list:
' it deletes stored records whose CrossId is no longer listed and inserts every row still marked 0
' under a new id. CreateCrossRefTable must run before any add, remove or save, because it creates
' dsTSend.
Imports C1.Win.C1TrueDBGrid
Imports Microsoft.VisualBasic
Imports Microsoft
Imports System

Public Class FrmCrossPart
    ''' <summary>
    ''' Part number being cross-referenced: trimmed and upper-cased in the constructor, then padded
    ''' to 20 characters in Load after the initial list is built.
    ''' </summary>
    Private cPartNo As String
    ''' <summary>
    ''' Working copy of the cross-reference list; created in CreateCrossRefTable, bound to
    ''' DBGCrossRef and disposed when the form closes.
    ''' </summary>
    Private dsTSend As DataSet
    ''' <summary>
    ''' Set by DbGPart_MouseUp only when the button is released over a data cell, and cleared after
    ''' each double-click, so only double-clicks on data rows add a part.
    ''' </summary>
    Private lDClick As Boolean
    ''' <summary>
    ''' True only while DbGPart_MouseDown toggles rows, which lets DbGPart_SelChange accept that
    ''' change.
    ''' </summary>
    Private lChangingSelection As Boolean
    ''' <summary>
    ''' Same role as lChangingSelection, but for the cross-reference grid and its SelChange handler.
    ''' </summary>
    Private lChangingList As Boolean
    ''' <summary>
    ''' Caller's dataset holding the PARTS table shown in DbGPart; this form binds it but does not
    ''' dispose it.
    ''' </summary>
    Private dsCPart As DataSet

    Public Sub New(ByVal cPNo As String, ByVal dsPart As DataSet)

        InitializeComponent()
        ' cPNo must not be Nothing, because ToString is called on it.
        cPartNo = cPNo.ToString.Trim.ToUpper
        dsCPart = dsPart

    End Sub

    '-----------------------------------------------
    ' create table for cross reference parts list
    '-----------------------------------------------
    Private Sub CreateCrossRefTable()

        ' CPARTNO is both unique and the primary key, so Rows.Contains and Rows.Find in
        ' RemoveRowByIndex look rows up by it, and adding a part that is already listed throws a
        ' ConstraintException.
        Dim dt As New DataTable("CRPART")
        Dim col As DataColumn
        Dim pk(1) As DataColumn

        '-------- Create Column CPARTNO
        col = New DataColumn()
        col.DataType = Type.GetType("System.String")
        col.ColumnName = "CPARTNO"
        col.ReadOnly = False
        col.Unique = True
        col.MaxLength = 20
        dt.Columns.Add(col)
        pk(0) = col

        '-------- Create Column DESCRIPT
        col = New DataColumn()
        col.DataType = Type.GetType("System.String")
        col.ColumnName = "DESCRIPT"
        col.ReadOnly = False
        col.Unique = False
        col.MaxLength = 200
        dt.Columns.Add(col)

        '-------- Create Column VENDOR
        col = New DataColumn()
        col.DataType = Type.GetType("System.String")
        col.ColumnName = "VENDOR"
        col.ReadOnly = False
        col.Unique = False
        col.MaxLength = 20
        dt.Columns.Add(col)

        '-------- Create Column QTY
        col = New DataColumn()
        col.DataType = Type.GetType("System.Int64")
        col.ColumnName = "QTY"
        col.ReadOnly = False
        col.Unique = False
        dt.Columns.Add(col)

        '-------- Create Column PRICE
        col = New DataColumn()
        col.DataType = Type.GetType("System.Double")
        col.ColumnName = "PRICE"
        col.ReadOnly = False
        col.Unique = False
        dt.Columns.Add(col)

        '-------- Create Column CROSSID
        col = New DataColumn()
        ' CROSSID 0 marks a row added during this session and not yet stored; a nonzero value is
        ' the CrossId of the stored record that the row came from.
        col.DataType = Type.GetType("System.Int64")
        col.ColumnName = "CROSSID"
        col.ReadOnly = False
        col.Unique = False
        dt.Columns.Add(col)

        dt.PrimaryKey = pk
        dsTSend = New System.Data.DataSet()
        dsTSend.Tables.Add(dt)
        col = Nothing
        pk = Nothing
        ' The initial load is chained here so the table exists before any row is added to it.
        Call LoadInitialCrossList()

    End Sub

    '-----------------------------------------------
    ' cross referencing list of part codes
    '-----------------------------------------------
    Private Sub LoadInitialCrossList()
        Dim cCrossPartNo As String = ""
        ' Loading Initial List OF Cross Codes
        SysVar.TCrossPartTable.ActiveIndex = "CROSSPART_PARTNO"
        SysVar.TCrossPartTable.First()

        ' When this runs from Load, cPartNo is still the unpadded form from the constructor, since
        ' Load pads it only after CreateCrossRefTable returns. Find places the cursor on the first
        ' record for the part on the CROSSPART_PARTNO index, and the loop walks forward while
        ' PartNo still matches.
        If SysVar.TCrossPartTable.Find("PARTNO:" & SysFunc.PrepareStr(cPartNo.ToString), "CROSSPART_PARTNO", False, False) Then
            Do While DBFOpen.GetStrData(SysVar.TCrossPartTable, "PartNo").ToString.Trim = cPartNo.ToString.Trim And Not SysVar.TCrossPartTable.EndOfTable
                cCrossPartNo = DBFOpen.GetStrData(SysVar.TCrossPartTable, "CPartNo").ToString.Trim
                cCrossPartNo = SysFunc.FillInSpace(cCrossPartNo.ToString, 20)
                ' A stored cross record whose cross part is no longer in the parts table is not
                ' listed, so btnSave_Click deletes it later because its CrossId is absent from the
                ' list.
                If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(cCrossPartNo.ToString), "PARTS_PARTNO", False, False) Then
                    Call LoadCrossRefData(DBFOpen.GetInt64Data(SysVar.TCrossPartTable, "CrossId"))
                End If
                SysVar.TCrossPartTable.Next()
            Loop
            cCrossPartNo = Nothing
        End If
        ' Rebinding after the rows are added makes the grid show the filled table.
        DBGCrossRef.SetDataBinding(dsTSend, "CRPART", True)
        DBGCrossRef.Refresh()
    End Sub

    '-----------------------------------------------
    ' load cross reference parts
    '-----------------------------------------------
    Private Sub LoadCrossRefData(ByVal nId As Long)
        Dim dr As System.Data.DataRow

        ' Values are read from the parts table's current record, so each caller first positions it
        ' with a successful Find on the cross part number; Rows.Add throws if that CPARTNO is
        ' already in the list.
        dr = dsTSend.Tables.Item("CRPART").NewRow

        dr.Item("CROSSID") = nId
        dr.Item("CPARTNO") = DBFOpen.GetStrData(SysVar.TPartsTable, "PartNo").ToString
        dr.Item("DESCRIPT") = DBFOpen.GetStrData(SysVar.TPartsTable, "Descript").ToString.Trim
        dr.Item("VENDOR") = DBFOpen.GetStrData(SysVar.TPartsTable, "Vendor").ToString
        dr.Item("QTY") = DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty")
        dr.Item("PRICE") = DBFOpen.GetDoubleData(SysVar.TPartsTable, "PRICE")

        dsTSend.Tables.Item("CRPART").Rows.Add(dr)

        dr = Nothing

    End Sub

    '-----------------------------------------------
    '  open parts database
    '-----------------------------------------------
    Private Sub OpenPartDatabases()

        ' btnAdd_Click reads column 0 of this grid as the part number, so that column of the PARTS
        ' table must hold it.
        DbGPart.SetDataBinding(dsCPart, "PARTS", True)

    End Sub

    '-----------------------------------------------
    ' dispose upon exit
    '-----------------------------------------------
    Private Sub FrmCrossPart_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only the form's own dataset is disposed; dsCPart stays with the caller.
        dsTSend.Dispose()
        cPartNo = Nothing
        lDClick = False
        lChangingSelection = False
        lChangingList = False
        GC.Collect()
    End Sub

    Private Sub FrmCrossPart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter (key code 13) is swallowed and replaced with a Tab keystroke, so Enter moves focus
        ' to the next control.
        If e.KeyCode = 13 Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    '-----------------------------------------------
    ' load files for cross referencing
    '-----------------------------------------------
    Private Sub FrmCrossPart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(DbGPart, "Parts list to select Inventory Item to add to Cross Reference")
        ToolTip.SetToolTip(DBGCrossRef, "Cross Reference List to Part Code")
        ToolTip.SetToolTip(btnAdd, "Add highlighted Part Code from Part Code list to Cross Reference List")
        ToolTip.SetToolTip(btnRemove, "Remove Highlighted Part Code from Cross Reference List")
        ToolTip.SetToolTip(btnSave, "Save Cross Reference List")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Parts Cross Reference Screen")

        lChangingSelection = False
        lChangingList = False

        ' The list is built before cPartNo is padded below.
        Call CreateCrossRefTable()
        lDClick = False
        lblPart.ResetText()
        ' Padding to 20 characters makes the Find key match the fixed-width PARTNO index, and
        ' btnSave_Click later searches with this padded value.
        cPartNo = SysFunc.FillInSpace(cPartNo.ToString, 20)
        ' The label is filled only when the part is found; otherwise it stays blank after
        ' ResetText.
        If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(cPartNo.ToString), "PARTS_PARTNO", False, False) Then
            lblPart.Text = "Add Cross Reference to Part Code: " & Me.cPartNo.ToString.Trim & "   VENDOR: " & DBFOpen.GetStrData(SysVar.TPartsTable, "Vendor").ToString.Trim & "   " & DBFOpen.GetStrData(SysVar.TPartsTable, "Descript").ToString.Trim
        End If
        Call OpenPartDatabases()
        DbGPart.FilterBar = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    '-----------------------------------------------
    ' add selected part to list to cross reference
    '-----------------------------------------------
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        ' A negative Bookmark means no row is current, so nothing is added.
        If DbGPart.Bookmark >= 0 Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' Every control is disabled during the add, so a second add or remove cannot start
            ' before this one ends.
            btnAdd.Enabled = False
            btnRemove.Enabled = False
            BtnExit.Enabled = False
            btnSave.Enabled = False
            DBGCrossRef.Enabled = False
            DbGPart.Enabled = False

            Dim cCrossPartNo As String = ""
            ' Column 0 of the current row holds the part number.
            cCrossPartNo = DbGPart(DbGPart.Bookmark, 0).ToString.Trim

            cCrossPartNo = SysFunc.FillInSpace(cCrossPartNo.ToString, 20)
            ' Padding turns an empty code into 20 spaces, so only the trimmed length shows whether
            ' a code was present.
            If cCrossPartNo.ToString.Trim.Length > 0 Then
                If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(cCrossPartNo.ToString), "PARTS_PARTNO", False, False) Then
                    ' True means the part is not already listed, which also keeps Rows.Add from
                    ' violating the CPARTNO key.
                    If Me.CheckForCrossDuplicates(cCrossPartNo.ToString) = True Then
                        ' CROSSID 0 tells btnSave_Click to insert this row under a new id.
                        Call LoadCrossRefData(0)
                        DBGCrossRef.SetDataBinding(dsTSend, "CRPART", True)
                        DBGCrossRef.Refresh()
                    End If
                End If
            End If
            cCrossPartNo = Nothing

            btnAdd.Enabled = True
            btnRemove.Enabled = True
            btnSave.Enabled = True
            BtnExit.Enabled = True
            DbGPart.Enabled = True
            DBGCrossRef.Enabled = True

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If


    End Sub

    '------------------------------------------
    ' check duplicates in list
    '------------------------------------------
    Private Function CheckForCrossDuplicates(ByVal cId As String) As Boolean
        Dim nRows As Integer = DBGCrossRef.Splits(0).Rows.Count
        Dim nCntr As Integer
        Dim bRet As Boolean = True

        ' Rows are compared by grid position against the trimmed text of column 0. For example,
        ' three rows give indexes 0 to 2. An empty grid gives -1, so the loop is skipped and True
        ' is returned. The first match returns False.
        nRows = nRows - 1
        If nRows >= 0 Then
            nCntr = 0
            For nCntr = 0 To nRows
                If cId.ToString.Trim = DBGCrossRef(nCntr, 0).ToString.Trim Then
                    bRet = False
                    Exit For
                End If
            Next nCntr
            nCntr = 0
        End If
        nRows = 0

        CheckForCrossDuplicates = bRet

        bRet = False
    End Function

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Closes the dialog without saving and sets the same result that btnSave_Click sets.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    '-----------------------------------------------
    ' remove selected part from cross reference list
    '-----------------------------------------------
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click

        If DBGCrossRef.Bookmark >= 0 Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            btnAdd.Enabled = False
            btnRemove.Enabled = False
            BtnExit.Enabled = False
            btnSave.Enabled = False
            DBGCrossRef.Enabled = False
            DbGPart.Enabled = False

            Dim cCrossPartNo As String = ""
            ' The trimmed part number from column 0 of the current cross-reference row is the key
            ' passed to RemoveRowByIndex.
            cCrossPartNo = DBGCrossRef(DBGCrossRef.Bookmark, 0).ToString.Trim

            If cCrossPartNo.ToString.Trim.Length > 0 Then
                Call RemoveRowByIndex(cCrossPartNo.ToString)
            End If
            cCrossPartNo = Nothing

            btnAdd.Enabled = True
            btnRemove.Enabled = True
            btnSave.Enabled = True
            BtnExit.Enabled = True
            DbGPart.Enabled = True
            DBGCrossRef.Enabled = True

            DBGCrossRef.Refresh()

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If

    End Sub

    Private Sub RemoveRowByIndex(ByVal cId As String)
        Dim tb As DataRowCollection = dsTSend.Tables("CRPART").Rows
        Dim drow As DataRow
        ' Contains and Find search by the CPARTNO primary key; if no row matches, the list is left
        ' unchanged.
        If tb.Contains(cId.ToString) Then
            drow = tb.Find(cId.ToString.Trim)
            tb.Remove(drow)
            ' Commits the table so no row is left in a pending state before a later save walks
            ' Rows.
            dsTSend.Tables("CRPART").AcceptChanges()
            drow = Nothing
        End If
        tb = Nothing
    End Sub

    '-----------------------------------------------
    ' save cross reference parts list
    '-----------------------------------------------
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim drPart As DataRow
        Dim nCntr As Integer
        Dim nId As Long = 0
        Dim lCanSave As Boolean

        ' Counts the rows in the list; the count decides between reconciling the stored records
        ' and clearing them all.
        nCntr = 0
        For Each drPart In dsTSend.Tables.Item("CRPART").Rows
            nCntr = nCntr + 1
        Next

        ' create recs with setnextid
        If nCntr >= 1 Then
            ' The confirmation is asked only for a non-empty list; the Else branch clears the
            ' stored records without asking.
            If MsgBox("Save Cross Reference List?", MsgBoxStyle.YesNo, "Save Cross Reference List") = MsgBoxResult.Yes Then

                nId = 0
                SysVar.TCrossPartTable.ActiveIndex = "CROSSPART_PARTNO"
                If SysVar.TCrossPartTable.Find("PARTNO:" & SysFunc.PrepareStr(cPartNo.ToString), "CROSSPART_PARTNO", False, False) Then
                    lCanSave = False
                    ' Stored cross records for this part are walked in index order. Any record
                    ' whose CrossId no longer appears in the list was removed by the user and is
                    ' deleted here. Delete moves the cursor, so Next is called only when a record
                    ' is kept or cannot be locked.
                    Do While DBFOpen.GetStrData(SysVar.TCrossPartTable, "PartNo").ToString.Trim = Me.cPartNo.ToString.Trim And Not SysVar.TCrossPartTable.EndOfTable
                        nId = DBFOpen.GetInt64Data(SysVar.TCrossPartTable, "CrossId")
                        ' A stored record is marked for deletion unless some listed row carries
                        ' its CrossId. For example, with stored ids 5 and 7 and a list holding id
                        ' 5 plus a new row with 0, record 7 is deleted, 5 is kept, and the new row
                        ' is inserted below. New rows hold 0, so they never match a stored id.
                        lCanSave = True
                        For Each drPart In dsTSend.Tables.Item("CRPART").Rows
                            If drPart.Item("CROSSID") = nId Then
                                lCanSave = False
                                Exit For
                            End If

                        Next
                        If lCanSave = True Then
                            ' The record is deleted only after it is locked; Post commits the
                            ' delete and Unlock releases the lock on the current row.
                            If DBFOpen.LockRecord(SysVar.TCrossPartTable, "Parts Cross Reference Record") = True Then
                                SysVar.TCrossPartTable.Delete()
                                SysVar.TCrossPartTable.Post()
                                SysVar.TCrossPartTable.Unlock(SysVar.TCrossPartTable.CurrentRow.RowId)
                            Else
                                ' A record that cannot be locked is kept, and the walk moves past
                                ' it.
                                SysVar.TCrossPartTable.Next()
                            End If
                        Else
                            SysVar.TCrossPartTable.Next()
                        End If
                    Loop
                    lCanSave = False
                End If

                ' The second pass inserts only rows added in this session, each under a fresh id
                ' from SysFunc.ReturnNextCrossId.
                For Each drPart In dsTSend.Tables.Item("CRPART").Rows

                    If drPart.Item("CROSSID") = 0 Then
                        nId = SysFunc.ReturnNextCrossId()
                        SysVar.TCrossPartTable.Insert()
                        SysVar.TCrossPartTable.PutString("PartNo", cPartNo.ToString.Trim)
                        SysVar.TCrossPartTable.PutString("CPartNo", drPart.Item("CPARTNO").ToString.Trim)
                        SysVar.TCrossPartTable.PutInt64("CrossId", nId)
                        ' Each new record is stamped with the current user id and the current
                        ' time.
                        SysVar.TCrossPartTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
                        SysVar.TCrossPartTable.PutDateTime("ChgDate", Now)
                        SysVar.TCrossPartTable.Post()
                        SysVar.TCrossPartTable.Unlock(SysVar.TCrossPartTable.CurrentRow.RowId)
                    End If
                Next
                nId = 0
            End If
        Else
            ' An empty list clears every cross record for the part. Find is repeated from the
            ' start each pass, and the loop ends when no record for the part remains or a record
            ' cannot be locked.
            lCanSave = True
            Do While lCanSave = True
                If SysVar.TCrossPartTable.Find("PARTNO:" & SysFunc.PrepareStr(cPartNo.ToString), "CROSSPART_PARTNO", False, False) = True Then
                    ' A failed lock ends the loop and leaves that record and any later ones for
                    ' the part in place.
                    If DBFOpen.LockRecord(SysVar.TCrossPartTable, "Parts Cross Reference Record") = True Then
                        SysVar.TCrossPartTable.Delete()
                        SysVar.TCrossPartTable.Post()
                        SysVar.TCrossPartTable.Unlock(SysVar.TCrossPartTable.CurrentRow.RowId)
                    Else
                        lCanSave = False
                        Exit Do
                    End If
                Else
                    lCanSave = False
                    Exit Do
                End If
            Loop
            lCanSave = False
        End If
        drPart = Nothing
        nCntr = 0
        ' Set on every path, including a No answer, so the form closes whether or not anything was
        ' saved.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    '-----------------------------------------------
    ' double click on part
    '-----------------------------------------------
    Private Sub DbGPart_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGPart.DoubleClick
        ' Adds only when the last mouse release was over a data cell, so double-clicks on headers
        ' or the filter bar do nothing.
        If Me.lDClick = True Then
            btnAdd_Click(sender, e)
        End If
        lDClick = False
    End Sub

    Private Sub DbGPart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGPart.KeyDown
        ' Enter in the parts grid adds the highlighted part instead of moving focus.
        If e.KeyCode = 13 Then
            e.Handled = True
            btnAdd_Click(sender, e)
        End If
    End Sub

    ' track mouse for selection in parts list
    Private Sub DbGPart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim nRow As Integer
        Dim nFoundIndex As Integer

        ' The flag lets the SelChange handler accept the toggle below; it is cleared before the
        ' method returns.
        Me.lChangingSelection = True

        ' get the row at the y location of the mouse
        nRow = DbGPart.RowContaining(e.Y)

        ' RowContaining returns -1 when the pointer is not over a row, and then the selection is
        ' left as it was.
        If nRow <> -1 Then
            ' if the row is already selected, override the default processing
            ' and deselect the row
            ' otherwise, select the row
            nFoundIndex = DbGPart.SelectedRows.IndexOf(nRow)

            If nFoundIndex <> -1 Then
                DbGPart.SelectedRows.RemoveAt(nFoundIndex)
            Else
                DbGPart.SelectedRows.Add(nRow)
            End If
            nFoundIndex = 0
        End If
        Me.lChangingSelection = False
        nRow = 0
    End Sub

    Private Sub DbGPart_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGPart.MouseUp
        ' PointAt tells whether the release point lies in the data area, as opposed to headers,
        ' the filter bar or empty space.
        If Me.DbGPart.PointAt(e.X, e.Y) = PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

    Private Sub DbGPart_SelChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.CancelEventArgs)
        ' if the selection is changing using SelectRow or DeselectRow
        ' the program should not override the changes
        If Not Me.lChangingSelection Then
            ' Any selection change made while no toggle is running is cancelled, so selected rows
            ' change only through the mouse-down toggle.
            e.Cancel = True
        End If
    End Sub

    ' track mouse for selection in cross reference list
    Private Sub DbGCrossRef_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Shift with Up or Down toggles the selection of the row that DBGCrossRef.Row reports as
        ' current, while lChangingList lets the SelChange handler accept it.
        If e.Shift AndAlso (e.KeyCode = System.Windows.Forms.Keys.Up Or e.KeyCode = System.Windows.Forms.Keys.Down) Then
            lChangingList = True

            Dim nRow As Integer = Me.DBGCrossRef.Row
            Dim nFoundIndex As Integer
            If nRow <> -1 Then
                nFoundIndex = DBGCrossRef.SelectedRows.IndexOf(nRow)

                If nFoundIndex <> -1 Then
                    DBGCrossRef.SelectedRows.RemoveAt(nFoundIndex)
                Else
                    DBGCrossRef.SelectedRows.Add(nRow)
                End If
                nFoundIndex = 0
            End If
            Me.lChangingList = False
            nRow = 0
        End If
    End Sub

    Private Sub DbGCrossRef_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim nRow As Integer
        Dim nFoundIndex As Integer

        ' Same toggle as the parts grid, using lChangingList so DbGCrossRef_SelChange accepts the
        ' change.
        Me.lChangingList = True

        ' get the row at the y location of the mouse
        nRow = DBGCrossRef.RowContaining(e.Y)

        If nRow <> -1 Then
            ' if the row is already selected, override the default processing
            ' and deselect the row
            ' otherwise, select the row
            nFoundIndex = DBGCrossRef.SelectedRows.IndexOf(nRow)

            If nFoundIndex <> -1 Then
                DBGCrossRef.SelectedRows.RemoveAt(nFoundIndex)
            Else
                DBGCrossRef.SelectedRows.Add(nRow)
            End If
            nFoundIndex = 0
        End If
        Me.lChangingList = False
        nRow = 0
    End Sub

    Private Sub DbGCrossRef_SelChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.CancelEventArgs)
        ' Cancels any selection change made while no toggle is running in this grid.
        If Not Me.lChangingList Then
            e.Cancel = True
        End If
    End Sub
    
End Class
