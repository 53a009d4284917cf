''' <summary>
''' One grid over all parts (PartsLoad.LoadPartsRecs) with one editable column: cMode "ACTIVE"
''' marks items in-active, "PRICE" updates selling prices. Save writes the changed rows to PARTS.
''' </summary>
Public Class FrmPartList
    ''' <summary>
    ''' Upper-cased mode. It is also the name of the only grid column left editable, so it must
    ''' match a column of LKPARTS, such as PRICE or ACTIVE.
    ''' </summary>
    Private cMode As String
    Private dsList As DataSet

    Friend Sub New(ByVal cWhich As String)
        InitializeComponent()
        cMode = cWhich.ToString.Trim.ToUpper
    End Sub

    Private Sub FrmPartList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnSave, "Save the changes")
        ToolTip.SetToolTip(BtnExit, "Close and Exit without saving")
        If cMode = "PRICE" Then
            Me.Text = "Update Inventory Items Selling Prices"
            lblHelp.Text = "Enter the new selling price in the PRICE column, then Save."
        Else
            Me.Text = "Mark Inventory Items as In-Active"
            lblHelp.Text = "Remove the check in the ACTIVE column of the items no longer current, then Save."
        End If
        dsList = PartsLoad.LoadPartsRecs(New DataSet)
        ' The loaded rows count as unchanged, so Save sees only the rows edited here.
        dsList.AcceptChanges()
        DbGParts.DataSource = dsList.Tables("LKPARTS")
        ' Every column whose name differs from cMode is read-only. Any other mode value leaves the
        ' whole grid read-only.
        For Each c As DataGridViewColumn In DbGParts.Columns
            c.ReadOnly = (c.Name.ToUpper <> cMode)
        Next
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not SysFunc.ScrAccess(SysVar.PARTS_MAINTENANCE, "W") Then Exit Sub
        ' Commits the cell being edited, so its row counts as Modified before the scan.
        DbGParts.EndEdit()
        Dim nCount As Integer = 0
        For Each r As DataRow In dsList.Tables("LKPARTS").Rows
            ' Only rows edited since the load are written.
            If r.RowState <> DataRowState.Modified Then Continue For
            ' Each edited row is found by its part number padded to 20 characters and locked, and
            ' only the mode's column is written. A row that is not found or not locked stays
            ' Modified, so the next Save retries it.
            If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace(r("PARTNO").ToString.Trim, 20)), "PARTS_PARTNO", False, False) _
               AndAlso DBFOpen.LockRecord(SysVar.TPartsTable, "Parts Inventory Record") Then
                If cMode = "PRICE" Then
                    SysVar.TPartsTable.PutDouble("Price", CDbl(r("PRICE")))
                Else
                    SysVar.TPartsTable.PutBoolean("Active", CBool(r("ACTIVE")))
                End If
                SysVar.TPartsTable.Post()
                SysVar.TPartsTable.Unlock(SysVar.TPartsTable.CurrentRow.RowId)
                ' Accepting the row after its write stops a second Save from writing it again.
                r.AcceptChanges()
                ' Counts only the rows actually written, not every edited row.
                nCount += 1
            End If
        Next
        MsgBox(nCount & " Parts Code Records Updated.", MsgBoxStyle.Information, Me.Text)
    End Sub

    Private Sub DbGParts_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DbGParts.DataError
        ' Replaces the grid's default error dialog when a cell value cannot be converted, e.g.
        ' text typed into PRICE.
        MsgBox("Please Enter a valid amount!", MsgBoxStyle.Critical, Me.Text)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Closing drops any edits not yet saved.
        Me.Close()
    End Sub
End Class
