' Shows the part category table in a grid, sorted by category code, and runs add, edit and delete
' for it. A user needs write access to parts maintenance for any of the three. Add and edit open
' the EditPartCat dialog; when it returns OK, the grid is reloaded and moved to the row whose code
' matches SysVar.iRetVal. Delete refuses categories that parts still use, then locks, deletes,
' posts and unlocks the record before reloading. The buttons are disabled while a dialog or prompt
' is open, and the lDClick flag decides whether a double-click on the grid opens the edit dialog.
Option Explicit On

Imports VistaDB.Provider

Public Class FrmPartCat
    ''' <summary>
    ''' Set true only by a mouse-up over the grid's data area, and cleared after every double-click,
    ''' on load and on close, so double-clicking a header or the filter bar never starts an edit.
    ''' </summary>
    Private lDClick As Boolean

 Private Sub OpenDatabases()
  Dim lDone As Boolean = True
  ' A new DataSet is made on each call, so every reload binds the grid to fresh rows instead of
  ' adding to the old ones.
  Dim dSet As DataSet = New DataSet()
  ' Retries until the fill succeeds, showing each error; the user may cancel the retries,
  ' which leaves the grid as it was.
  Do While lDone = True  ' OPEN ALL DABABASES
   Dim PartCatAdapter As VistaDBDataAdapter = New VistaDBDataAdapter()
   Try
    PartCatAdapter.SelectCommand = New VistaDBCommand("SELECT * FROM PARTCAT ORDER BY CATCODE", SysVar.TConn)
    PartCatAdapter.Fill(dSet, "PARTCAT")
    DbGPartCat.SetDataBinding(dSet, "PARTCAT", True)
    lDone = False
   Catch ex As Exception
    If MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Part Category Database Connection - SQL Error") = MsgBoxResult.Cancel Then lDone = False
   Finally
    ' A new adapter and command are made on each retry pass, so both are disposed here whether the
    ' fill worked or failed.
    If PartCatAdapter.SelectCommand IsNot Nothing Then PartCatAdapter.SelectCommand.Dispose()
    PartCatAdapter.Dispose()
   End Try
  Loop
  lDone = False
 End Sub

 ''' <summary>
 ''' Every path that disables the buttons must enable them again, including the early exit when a
 ''' category is still in use.
 ''' </summary>
 Private Sub BtnSet(ByVal lSet As Boolean)
    btnAdd.Enabled = lSet
    btnDel.Enabled = lSet
    btnBrowse.Enabled = lSet
    btnEdit.Enabled = lSet
    BtnExit.Enabled = lSet
 End Sub

 Private Sub FrmPartCat_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
  lDClick = False
  System.GC.Collect()
 End Sub

 Private Sub FrmPartCat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
  If e.KeyCode = Keys.Enter Then
   e.Handled = True
   SendKeys.Send("{Tab}")
  End If
 End Sub

 Private Sub FrmPartCat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    ToolTip.SetToolTip(btnAdd, "Add New Part Category Record")
    ToolTip.SetToolTip(btnDel, "Delete Part Category Record Highlighted")
    ToolTip.SetToolTip(btnEdit, "Edit Part Category description on Record Highlighted")
    ToolTip.SetToolTip(BtnExit, "Close and Exit Part Category Screen")
    ToolTip.SetToolTip(btnBrowse, "View All Part Category Records")
    lDClick = False
    ' The grid is bound before the filter bar is turned on.
    Call OpenDatabases()
    DbGPartCat.FilterBar = True
    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
 End Sub

 Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
  If SysFunc.ScrAccess(SysVar.PARTS_MAINTENANCE, "W") Then
    ' A single-space code with the True flag asks the dialog for a new record, while edit passes
    ' the selected code and False.
    Dim DialogMan As New EditPartCat(" ", True)
    BtnSet(False)
    If DialogMan.ShowDialog(Me) = DialogResult.OK Then
        Call OpenDatabases()
        Call HighlightRec(SysVar.iRetVal.ToString)
    End If
    DialogMan.Dispose()
    BtnSet(True)
  End If
 End Sub

 Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
  Call OpenDatabases()
 End Sub

 Private Sub btnDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDel.Click
  Dim lReBind As Boolean = False
  ' A bookmark below zero means no row is selected, so nothing is asked and the buttons are left
  ' alone.
  If DbGPartCat.Bookmark < 0 Then Exit Sub
  If SysFunc.ScrAccess(SysVar.PARTS_MAINTENANCE, "W") Then
   BtnSet(False)
   If MsgBox("Delete Part Category Record Selected?", MsgBoxStyle.YesNo, "Delete Part Category Record") = MsgBoxResult.Yes Then
    ' The code comes from the first column, trimmed and upper-cased. A code shorter than 20
    ' characters, such as "AB", is passed through FillInSpace with 20 before the key searches.
    Dim cCode As String = DbGPartCat(DbGPartCat.Bookmark, 0).ToString.Trim.ToUpper
    If cCode.ToString.Length < 20 Then
     cCode = SysFunc.FillInSpace(cCode.ToString, 20)
    End If
    ' Cheack if not used by any part 
    If SysVar.TPartsTable.Find("CATCODE:" & SysFunc.PrepareStr(cCode.ToString), "PARTS_CATCODE", False, False) Then
     MsgBox("Parts Category Record Linked to Parts Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Part Category Record")
     BtnSet(True)
     Exit Sub
    End If
    ' OK to Delete 
    If SysVar.TPartCatTable.Find("CATCODE:" & SysFunc.PrepareStr(cCode.ToString), "PARTCAT_CATCODE", True, False) Then
     If DBFOpen.LockRecord(SysVar.TPartCatTable, "Part Category Table") Then
      SysVar.TPartCatTable.Delete()           ' DELETE RECORD
      SysVar.TPartCatTable.Post()
      ' The lock is released only after the delete has been posted, using the current row's id.
      SysVar.TPartCatTable.Unlock(SysVar.TPartCatTable.CurrentRow.RowId)
      lReBind = True
      MsgBox("Part Category Record Deleted!", MsgBoxStyle.Critical, "Delete Part Category Record")
     Else
      MsgBox("Part Category Record Locked by Another User. Cannot Delete!", MsgBoxStyle.Critical, "Delete Part Category Record")
     End If
    End If
    cCode = Nothing
   End If
   BtnSet(True)
   ' The grid is reloaded only after a delete has been posted, so a refused or cancelled delete
   ' keeps the current view and selection.
   If lReBind Then Call OpenDatabases()
  End If
  lReBind = False
 End Sub

 Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
  If DbGPartCat.Bookmark < 0 Then Exit Sub
  If SysFunc.ScrAccess(SysVar.PARTS_MAINTENANCE, "W") Then
   Dim cCode As String = ""
   cCode = DbGPartCat(DbGPartCat.Bookmark, 0).ToString.Trim.ToUpper
   If cCode.ToString.Length < 20 Then
    cCode = SysFunc.FillInSpace(cCode.ToString, 20)
   End If
   Dim DialogMan As New EditPartCat(cCode.ToString, False)
   BtnSet(False)
   If DialogMan.ShowDialog(Me) = DialogResult.OK Then
    Call OpenDatabases()
    Call HighlightRec(SysVar.iRetVal.ToString)
   End If
   DialogMan.Dispose()
   BtnSet(True)
   cCode = Nothing
  End If
 End Sub

 Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
  Me.Close()
 End Sub

 Private Sub DbGPartCat_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGPartCat.DoubleClick
  ' The edit opens only when the last mouse-up was over a data row.
  If lDClick Then
   btnEdit_Click(sender, e)
  End If
  lDClick = False
 End Sub

 Private Sub DbGPartCat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGPartCat.KeyDown
  If e.KeyCode = Keys.Enter Then
   e.Handled = True
   ' Pressing Enter in the grid edits the bookmarked row, the same as the Edit button.
   btnEdit_Click(sender, e)
  End If
 End Sub

 Private Sub DbGPartCat_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGPartCat.MouseUp
  If DbGPartCat.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
   lDClick = True
  Else
   lDClick = False
  End If
 End Sub

 Private Sub HighlightRec(ByVal cCode As String)
  ' Highlight Record
  Dim NoOfRows As Integer = DbGPartCat.Splits(0).Rows.Count
  ' The grid may hold no row (a load cancelled after an error).
  If NoOfRows = 0 Then Exit Sub
  Dim tPointer As Integer = DbGPartCat.Row
  ' The search wraps from the row after the current one, so with 5 rows and current row 3 it
  ' checks 4, 0, 1 and 2. If nothing matches, the row stays where it was.
  Dim bPointer As Integer = (tPointer + 1) Mod NoOfRows
  While bPointer <> tPointer
   If DbGPartCat(bPointer, 0).ToString.Trim = cCode.ToString.Trim Then
    Exit While
   End If
   bPointer = (bPointer + 1) Mod NoOfRows
  End While
  DbGPartCat.Row = bPointer
  ' CLEAR
  NoOfRows = Nothing
  tPointer = Nothing
  bPointer = Nothing
 End Sub    ' HighlightRec
End Class
