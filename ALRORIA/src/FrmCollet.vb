''' <summary>
''' Maintains one customer's collection-letter records. A grid is bound to a DataSet filled from
''' COLLET for that customer, and date and amount editors show the record the grid points at. Grid
''' events copy the selected row's COLLNUM (column 4) into nCollNum and call LoadCollLetterRec,
''' which reads that record through the shared SysVar.TColletTable or shows defaults when lNewRec is
''' set. Add and Edit switch to edit mode with BtnSet(True); Save writes through TColletTable,
''' rebuilds the grid with OpenDatabases and reselects the saved record with HighlightRec. Cancel
''' and Delete return to browse mode, and the letter buttons open FrmCEFile with the record number
''' and a letter index of 1, 2 or 3.
''' </summary>
Public Class FrmCollet
    ''' <summary>
    ''' Set by DbGColl_MouseUp only when the mouse was released over the data area, then read and
    ''' cleared by DbGColl_DoubleClick, so double clicks on headers or empty space do not start an
    ''' edit.
    ''' </summary>
    Private lDClick As Boolean
    ''' <summary>
    ''' Customer id; Load pads it to 20 characters, and that padded form is used for the query, the
    ''' name lookup and the balance lookup, while display and save use the trimmed form.
    ''' </summary>
    Private cCust As String
    Private dsColl As DataSet
    ''' <summary>
    ''' COLLNUM of the record shown in the editors; set to 0 whenever the grid has no current row.
    ''' </summary>
    Private nCollNum As Long
    ''' <summary>
    ''' Chooses defaults over a table lookup in LoadCollLetterRec, and Insert over Find plus lock in
    ''' btnSave_Click, so it must be set before either is called.
    ''' </summary>
    Private lNewRec As Boolean

    ''' <summary>
    ''' Only trims the id here; padding to 20 characters happens in FrmCollet_Load.
    ''' </summary>
    Public Sub New(ByVal cC As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cCust = CStr(cC.ToString.Trim)

    End Sub

    ''' <summary>
    ''' Rebuilds dsColl from a fresh query and rebinds the grid; called at load, after a delete and
    ''' after a save, so the grid's current row may change after every call.
    ''' </summary>
    Private Sub OpenDatabases()
        Dim lDBOpened As Boolean = True
        Dim cSqlStr As String
        Dim cdx As VistaDB.Provider.VistaDBDataAdapter

        ' COLLNUM is the fifth column in this list, which is why every DbGColl(row, 4) read in
        ' this form yields the record number; reordering these columns breaks those reads.
        cSqlStr = "CUST_ID, " & _
                  "FIRSTLETTERDATE, " & _
                  "SECONDLETTERDATE, " & _
                  "THIRDLETTERDATE, " & _
                  "COLLNUM, " & _
                  "OUTSTANDING"

        ' lDBOpened is cleared once the fill and the binding succeed. Any exception shows its
        ' message and, on Retry, runs the whole query again; Cancel leaves the grid as it was.
        While lDBOpened
            Try
                cdx = New VistaDB.Provider.VistaDBDataAdapter
                ' The customer id goes through SysFunc.PrepareStr before being joined into the SQL
                ' text, and rows come back sorted by COLLNUM.
                cdx.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cSqlStr.ToString & " FROM COLLET " & _
                                                                         "Where CUST_ID = " & SysFunc.PrepareStr(cCust.ToString) & " " & _
                                                                         "ORDER BY COLLNUM", SysVar.TConn)
                dsColl = New DataSet

                cdx.Fill(dsColl, "COLLET")

                DbGColl.SetDataBinding(dsColl, "COLLET", True)

                lDBOpened = False
            Catch ex As Exception
                If MsgBox(ex.Message & " " & ex.StackTrace, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "ICollection Letter Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    lDBOpened = False
                End If
            Finally
                ' Runs on every pass, including failed ones before a Retry, so each attempt
                ' disposes its own command and adapter.
                If cdx IsNot Nothing Then
                    If cdx.SelectCommand IsNot Nothing Then cdx.SelectCommand.Dispose()
                    cdx.Dispose()
                    cdx = Nothing
                End If
            End Try
        End While

        cSqlStr = Nothing
        lDBOpened = False

    End Sub
    ''' <summary>
    ''' For a new record the first letter date starts as today, the other two dates are empty and
    ''' the amount is the customer's current balance; otherwise the record numbered nCollNum is
    ''' looked up by index and its values are copied into the editors.
    ''' </summary>
    Private Sub LoadCollLetterRec()
        If lNewRec Then
            Cursor.Current = Cursors.WaitCursor

            C1DFirstLetterDate.Value = Now.Date
            C1DSecondLetterDate.ValueIsDbNull = True
            C1DThirdLetterDate.ValueIsDbNull = True
            C1NOutStanding.Value = SysFunc.GetCustomerBalance(cCust.ToString)

            Cursor.Current = Cursors.Default
        Else
            ' The key is built as the index field name plus the number, e.g. nCollNum 12 gives
            ' "COLLNUM:12".
            If SysVar.TColletTable.Find("COLLNUM:" & CStr(nCollNum), "COLLET_COLLNUM", False, False) Then
                C1NOutStanding.Value = DBFOpen.GetDoubleData(SysVar.TColletTable, "Outstanding")
                If SysVar.TColletTable.Get("FirstLetterDate").IsNull Then
                    C1DFirstLetterDate.ValueIsDbNull = True
                Else
                    C1DFirstLetterDate.Value = SysVar.TColletTable.Get("FirstLetterDate").Value
                End If
                If SysVar.TColletTable.Get("SecondLetterDate").IsNull Then
                    C1DSecondLetterDate.ValueIsDbNull = True
                Else
                    C1DSecondLetterDate.Value = SysVar.TColletTable.Get("SecondLetterDate").Value
                End If
                If SysVar.TColletTable.Get("ThirdLetterDate").IsNull Then
                    C1DThirdLetterDate.ValueIsDbNull = True
                Else
                    C1DThirdLetterDate.Value = SysVar.TColletTable.Get("ThirdLetterDate").Value
                End If

            Else
                ' No matching record, for example when nCollNum is 0 after the grid empties, so
                ' the editors are cleared.
                C1NOutStanding.Value = 0
                C1DFirstLetterDate.ValueIsDbNull = True
                C1DSecondLetterDate.ValueIsDbNull = True
                C1DThirdLetterDate.ValueIsDbNull = True
            End If

        End If
    End Sub
    ''' <summary>
    ''' True enters edit mode: the grid and action buttons are disabled, Save and Cancel appear and
    ''' the three date editors become editable; False reverses all of it. The amount editor is not
    ''' toggled here.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnEdit.Enabled = Not lSet
        btnAdd.Enabled = Not lSet
        btnDel.Enabled = Not lSet
        btnFirst.Enabled = Not lSet
        btnSecond.Enabled = Not lSet
        btnThird.Enabled = Not lSet
        DbGColl.Enabled = Not lSet

        btnSave.Visible = lSet
        btnCancel.Visible = lSet

        C1DFirstLetterDate.Enabled = lSet
        C1DSecondLetterDate.Enabled = lSet
        C1DThirdLetterDate.Enabled = lSet

    End Sub
    ''' <summary>
    ''' Releases the grid and the DataSet filled by OpenDatabases and resets the form's fields.
    ''' </summary>
    Private Sub FrmCollet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        DbGColl.Dispose() : lDClick = False : cCust = Nothing : dsColl.Dispose() : lNewRec = Nothing : nCollNum = Nothing
        GC.Collect()

    End Sub
    ''' <summary>
    ''' Enter is swallowed and replaced by a Tab keystroke so it moves to the next control.
    ''' </summary>
    Private Sub FrmCollet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Order matters: state is reset and the customer id is padded before the name lookup and
    ''' before OpenDatabases queries with it.
    ''' </summary>
    Private Sub FrmCollet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ToolTip.SetToolTip(C1DFirstLetterDate, "Enter Date First Letter Sent.")
        ToolTip.SetToolTip(C1DSecondLetterDate, "Enter Date Second Letter Sent.")
        ToolTip.SetToolTip(C1DThirdLetterDate, "Enter Date Third and Final Letter Sent.")
        ToolTip.SetToolTip(btnAdd, "Add New Collection Record")
        ToolTip.SetToolTip(btnFirst, "Preview / Edit First Letter")
        ToolTip.SetToolTip(btnSecond, "Preview / Edit Second Letter")
        ToolTip.SetToolTip(btnThird, "Preview / Edit Third Letter")
        ToolTip.SetToolTip(btnEdit, "Edit Selected Collection Record")
        ToolTip.SetToolTip(btnDel, "Delete Selected Collection Record. Letters attached to this Record will be deleted.")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Collection Screen")
        ToolTip.SetToolTip(btnSave, "Save Changes / Addition to Collection Record")
        ToolTip.SetToolTip(btnCancel, "Cancel Addition / Changes")

        nCollNum = 0 : lDClick = False : lNewRec = False

        ' A short id such as "C100" is widened to 20 characters by SysFunc.FillInSpace; an id of
        ' 20 or more characters is left as it is.
        If cCust.ToString.Length < 20 Then
            cCust = SysFunc.FillInSpace(cCust.ToString, 20)
        End If
        lblCust.Text = cCust.ToString.Trim & "    " & SysFunc.GetCustomerName(cCust.ToString).Trim

        BtnSet(False)
        OpenDatabases()

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Requires write access to AR_MAINTENANCE; lNewRec is set before LoadCollLetterRec so the
    ''' editors get defaults, and no record number is taken until Save.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        If SysFunc.ScrAccess(SysVar.AR_MAINTENANCE, "W") Then
            BtnSet(True)
            lNewRec = True

            LoadCollLetterRec()

            C1DFirstLetterDate.Focus()
        End If

    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Cleared first so the reload shows the stored record nCollNum instead of new-record
        ' defaults.
        lNewRec = False
        LoadCollLetterRec() : BtnSet(False)

    End Sub
    ''' <summary>
    ''' Deletes the record in the selected grid row, read from column 4 rather than from nCollNum,
    ''' and only after confirmation and a successful record lock.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim lDone As Boolean
        Dim nCode As Long

        lDone = False : lNewRec = False

        ' A negative Bookmark means the grid has no current row.
        If DbGColl.Bookmark < 0 Then
            Exit Sub
        End If
        If Not SysFunc.ScrAccess(SysVar.AR_MAINTENANCE, "W") Then
            Exit Sub
        End If

        If MsgBox("Delete Collection Letter Record Selected?", MsgBoxStyle.YesNo, "Delete Collection Letter Record") = MsgBoxResult.Yes Then
            nCode = Val(DbGColl(DbGColl.Bookmark, 4))

            If SysVar.TColletTable.Find("COLLNUM:" & CStr(nCode), "COLLET_COLLNUM", False, False) Then

                If (DBFOpen.LockRecord(SysVar.TColletTable, "Collection Letter record")) Then
                    SysVar.TColletTable.Delete()
                    SysVar.TColletTable.Post()

                    lDone = True

                    ' Releases the lock taken by LockRecord, using the row id of the table's
                    ' current row after the post.
                    SysVar.TColletTable.Unlock(SysVar.TColletTable.CurrentRow.RowId)
                Else
                    MsgBox("Collection Letter Record Locked by Another User. CANNOT DELETE!", MsgBoxStyle.Critical, "Delete Collection Letter Record")
                End If
            End If

            nCode = 0
        End If

        ' After a delete the grid is rebuilt and the editors reload from whichever row is now
        ' current, or are cleared if none is left.
        If lDone Then
            OpenDatabases()
            If DbGColl.Bookmark < 0 Then
                nCollNum = 0
                LoadCollLetterRec()
            Else
                nCollNum = Val(DbGColl(DbGColl.Bookmark, 4))
                LoadCollLetterRec()
            End If


            MsgBox("Collection Letter Record Deleted!", MsgBoxStyle.Critical, "Delete Collection Letter Record")
        End If

        BtnSet(False)

        lDone = False

    End Sub
    ''' <summary>
    ''' nCollNum is updated from the selected row before the access check, so it changes even when
    ''' edit mode is refused.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        If DbGColl.Bookmark < 0 Then
            Exit Sub
        End If

        nCollNum = Val(DbGColl(DbGColl.Bookmark, 4))

        If SysFunc.ScrAccess(SysVar.AR_MAINTENANCE, "W") Then
            lNewRec = False

            LoadCollLetterRec()

            BtnSet(True)

            C1DFirstLetterDate.Focus()
        End If

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click

        ' Setting DialogResult on a modally shown form closes it with OK.
        DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    ''' <summary>
    ''' Opens the letter editor for the selected record with letter index 1; btnSecond_Click and
    ''' btnThird_Click do the same with 2 and 3.
    ''' </summary>
    Private Sub btnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFirst.Click
        Dim nCode As Long = 0

        If DbGColl.Bookmark < 0 Then
            Exit Sub
        End If

        BtnSet(False)

        nCode = Val(DbGColl(DbGColl.Bookmark, 4))

        Cursor.Current = Cursors.WaitCursor

        Dim frmZTest As New FrmCEFile(nCode, 1)
        frmZTest.ShowDialog(Me)
        frmZTest.Dispose()

        Cursor.Current = Cursors.Default
        nCode = 0

    End Sub

    ''' <summary>
    ''' A new record gets its number from SysFunc.ReturnCollNum and is inserted; an existing one
    ''' must be found and locked first, and either failure leaves the form in edit mode. The editor
    ''' values are then written, posted and unlocked, and the grid is reloaded with the saved record
    ''' reselected.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim nCode As Long

        nCode = nCollNum

        If lNewRec Then
            nCode = SysFunc.ReturnCollNum
            SysVar.TColletTable.Insert()
            SysVar.TColletTable.PutInt64("CollNum", nCode)
            nCollNum = nCode
        Else
            ' A failed Find is reported with the same message as a lock failure.
            If Not SysVar.TColletTable.Find("COLLNUM:" & CStr(nCollNum), "COLLET_COLLNUM", False, False) Then
                MsgBox("Collection Letter Record Locked by Another User.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Collection Letter Record")
                Exit Sub
            End If
            If Not (DBFOpen.LockRecord(SysVar.TColletTable, "Collection Letter Record")) Then
                MsgBox("Collection Letter record Locked by Another User.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Collection Letter Record")
                Exit Sub
            End If
        End If

        SysVar.TColletTable.PutDouble("OutStanding", CDbl(C1NOutStanding.Value))
        SysVar.TColletTable.PutString("Cust_Id", cCust.ToString.Trim)

        If Not C1DFirstLetterDate.ValueIsDbNull Then
            SysVar.TColletTable.PutDateTime("FirstLetterDate", CDate(C1DFirstLetterDate.Value))
        Else
            ' An empty first date is saved as today, so FirstLetterDate is never stored empty,
            ' while the second and third dates are stored as null.
            SysVar.TColletTable.PutDateTime("FirstLetterDate", Now.Date)
        End If
        If Not C1DSecondLetterDate.ValueIsDbNull Then
            SysVar.TColletTable.PutDateTime("SecondLetterDate", CDate(C1DSecondLetterDate.Value))
        Else
            SysVar.TColletTable.PutNull("SecondLetterDate")
        End If
        If Not C1DThirdLetterDate.ValueIsDbNull Then
            SysVar.TColletTable.PutDateTime("ThirdLetterDate", CDate(C1DThirdLetterDate.Value))
        Else
            SysVar.TColletTable.PutNull("ThirdLetterDate")
        End If

        SysVar.TColletTable.Post()
        SysVar.TColletTable.Unlock(SysVar.TColletTable.CurrentRow.RowId)

        BtnSet(False)

        lNewRec = False
        OpenDatabases()

        ' Moves the grid selection to the row holding nCode; if no row matches, the selection
        ' stays where it is.
        HighlightRec(nCode)

        nCode = 0
    End Sub

    Private Sub btnSecond_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSecond.Click
        Dim nCode As Long = 0

        If DbGColl.Bookmark < 0 Then
            Exit Sub
        End If

        BtnSet(False)

        nCode = Val(DbGColl(DbGColl.Bookmark, 4))

        Cursor.Current = Cursors.WaitCursor

        Dim frmZTest As New FrmCEFile(nCode, 2)
        frmZTest.ShowDialog(Me)
        frmZTest.Dispose()

        Cursor.Current = Cursors.Default
        nCode = 0

    End Sub
    Private Sub btnThird_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThird.Click
        Dim nCode As Long = 0

        If DbGColl.Bookmark < 0 Then
            Exit Sub
        End If

        BtnSet(False)

        nCode = Val(DbGColl(DbGColl.Bookmark, 4))

        Cursor.Current = Cursors.WaitCursor

        Dim frmZTest As New FrmCEFile(nCode, 3)
        frmZTest.ShowDialog(Me)
        frmZTest.Dispose()

        Cursor.Current = Cursors.Default
        nCode = 0

    End Sub

    ''' <summary>
    ''' Filtering can change which record is current, so nCollNum and the editors are refreshed from
    ''' the current row or cleared.
    ''' </summary>
    Private Sub DbGColl_AfterFilter(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles DbGColl.AfterFilter

        If DbGColl.Bookmark < 0 Then
            nCollNum = 0 : LoadCollLetterRec()
        Else
            nCollNum = Val(DbGColl(DbGColl.Bookmark, 4))
            LoadCollLetterRec()
        End If

    End Sub
    ''' <summary>
    ''' Same refresh as after filtering, since sorting can put a different record under the current
    ''' row.
    ''' </summary>
    Private Sub DbGColl_AfterSort(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles DbGColl.AfterSort

        If DbGColl.Bookmark < 0 Then
            nCollNum = 0 : LoadCollLetterRec()
        Else
            nCollNum = Val(DbGColl(DbGColl.Bookmark, 4))
            LoadCollLetterRec()
        End If

    End Sub
    Private Sub DbGColl_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGColl.DoubleClick

        ' Only a double click that follows a MouseUp over the data area opens the edit; the flag
        ' is cleared either way.
        If lDClick Then
            btnEdit_Click(sender, e)
        End If

        lDClick = False

    End Sub
    Private Sub DbGColl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGColl.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter in the grid starts an edit of the selected record instead of moving rows.
            btnEdit_Click(sender, e)
        End If

    End Sub
    Private Sub DbGColl_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGColl.MouseUp

        If DbGColl.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If

    End Sub
    ''' <summary>
    ''' The editors are reloaded only when the row itself changes, e.g. LastRow 2 and Row 2 (a
    ''' column move) do not re-read the table; with no current row they are cleared.
    ''' </summary>
    Private Sub DbGColl_RowColChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles DbGColl.RowColChange
        Dim nLastRow, nCurrentRow As Integer

        nLastRow = e.LastRow : nCurrentRow = DbGColl.Row

        If DbGColl.Bookmark < 0 Then
            nCollNum = 0
            LoadCollLetterRec()
        Else
            If nCurrentRow <> nLastRow Then
                nCollNum = Val(DbGColl(DbGColl.Bookmark, 4))
                LoadCollLetterRec()
            End If
        End If

        nLastRow = 0 : nCurrentRow = 0

    End Sub
    ''' <summary>
    ''' Searches circularly from the row after the current one, wrapping with Mod, until it finds
    ''' nCode or comes back to the start. With 5 rows and current row 3 it checks rows 4, 0, 1 and
    ''' 2; if none matches, nRowInt returns to 3 and the selection stays put. With a single row, (0
    ''' + 1) Mod 1 is 0, so the loop is skipped.
    ''' </summary>
    Private Sub HighlightRec(ByVal nCode As Long)
        Dim nMaxRows, nRowCount As Integer
        Dim nRowInt As Integer

        nMaxRows = DbGColl.Splits(0).Rows.Count    'Set nMaxRows equal to total number of rows. 
        ' The grid may hold no row (a load cancelled after an error).
        If nMaxRows = 0 Then Exit Sub
        nRowCount = DbGColl.Row                    'Set nRowCount equal to currently selected row.
        nRowInt = (nRowCount + 1) Mod nMaxRows

        While (nRowInt <> nRowCount)
            ' The grid cell text is converted with Val and then CLng so it compares with the Long
            ' record number.
            If CLng(Val(DbGColl(nRowInt, 4))) = nCode Then
                Exit While
            End If

            nRowInt = (nRowInt + 1) Mod nMaxRows ' Set nRowInt to the next row.
        End While

        DbGColl.Row = nRowInt                    'Set the currently selected row number.

        nMaxRows = Nothing : nRowCount = Nothing : nRowInt = Nothing

    End Sub

End Class
