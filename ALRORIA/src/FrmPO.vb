''' <summary>
''' Parts purchase orders: enters or changes one P.O. (PO header, PODET lines) and prints it with
''' PrPo. Typing an existing P.O. number loads it; a blank number starts a new P.O.
''' </summary>
Public Class FrmPO
    ''' <summary>
    ''' Zero means a P.O. not yet saved. LoadPO sets it, SavePO sets it on the first save, and
    ''' ClearPO resets it. txtPONum_Validating compares against it so the same P.O. is not reloaded.
    ''' </summary>
    Private nPONum As Long
    ' The edit of the new row's cell that ended before the row became a line.
    Private eNewRowEdit As DataGridViewCellEventArgs

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmPO_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtPONum, "Enter an existing P.O. number to change or print it. Leave blank for a new P.O.")
        ToolTip.SetToolTip(txtVendor, "Enter Vendor Code. Double Click or press ... to look up")
        ToolTip.SetToolTip(DbGPODet, "Enter the parts ordered. Double Click a Part Code cell to look up")
        ToolTip.SetToolTip(btnNew, "Clear the screen for a new P.O.")
        ToolTip.SetToolTip(btnSave, "Save P.O.")
        ToolTip.SetToolTip(btnPrint, "Save and Print P.O.")
        ToolTip.SetToolTip(BtnExit, "Close and Exit P.O. Screen")
        ' Cells are reached by these column names. PARTNO must stay first because the double-click
        ' lookup and CellEndEdit test for column index 0.
        DbGPODet.Columns.Add("PARTNO", "Part Code")
        DbGPODet.Columns.Add("PARTSDESC", "Description")
        DbGPODet.Columns.Add("QTY", "Qty")
        DbGPODet.Columns.Add("PRICE", "Price")
        DbGPODet.Columns.Add("TOTAL", "Total")
        DbGPODet.Columns("PARTSDESC").Width = 300
        ' TOTAL is only ever computed, from QTY times PRICE.
        DbGPODet.Columns("TOTAL").ReadOnly = True
        ClearPO()
    End Sub

    Private Sub FrmPO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter moves on like Tab everywhere but the grid, where it keeps its own meaning.
        If e.KeyChar = ChrW(13) AndAlso Not DbGPODet.Focused AndAlso Not DbGPODet.IsCurrentCellInEditMode Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub ClearPO()
        ' With nPONum back at 0, the next save creates a new P.O. number.
        nPONum = 0
        txtPONum.Clear()
        txtVendor.Clear()
        txtNotes.Clear()
        lblVendName.Text = ""
        dtpPoDate.Value = Today
        DbGPODet.Rows.Clear()
        ShowTotal()
        txtPONum.Focus()
    End Sub

    Private Sub ShowTotal()
        Dim nTot As Double = 0
        For Each r As DataGridViewRow In DbGPODet.Rows
            ' Val reads blank or non-numeric text as 0. Totals "12.50" and "1222.00" show "P.O.
            ' Total: $1,234.50".
            If Not r.IsNewRow Then nTot += Val(Convert.ToString(r.Cells("TOTAL").Value))
        Next
        lblTotal.Text = "P.O. Total: " & Format(nTot, "$###,###,##0.00")
    End Sub

    Private Sub LoadPO(ByVal nPO As Long)
        ' On a missing number nothing is cleared and nPONum keeps its old value, which
        ' txtPONum_Validating uses to restore the box.
        If Not SysVar.TPOTable.Find("PONUM:" & nPO, "PO_PONUM", False, False) Then
            MsgBox("P.O. Number not on File!", MsgBoxStyle.Critical, "P.O. Validation")
            Exit Sub
        End If
        ' ClearPO zeroes nPONum, so it must run before nPONum is set.
        ClearPO()
        nPONum = nPO
        txtPONum.Text = CStr(nPO)
        txtVendor.Text = DBFOpen.GetStrData(SysVar.TPOTable, "Vendor").ToString.Trim
        lblVendName.Text = SysFunc.GetVendorName(txtVendor.Text)
        txtNotes.Text = DBFOpen.GetStrData(SysVar.TPOTable, "Notes").ToString.Trim
        ' A null PoDate leaves today's date set by ClearPO.
        If Not SysVar.TPOTable.Get("PoDate").IsNull Then dtpPoDate.Value = DBFOpen.GetDateData(SysVar.TPOTable, "PoDate")
        SysVar.TPODetTable.ActiveIndex = "PODET_PONUM"
        If SysVar.TPODetTable.Find("PONUM:" & nPO, "PODET_PONUM", True, False) Then
            ' Lines are read from the first match, stepping Next while PoNum is still nPO and the
            ' table has not ended.
            Do While DBFOpen.GetInt64Data(SysVar.TPODetTable, "PoNum") = nPO And Not SysVar.TPODetTable.EndOfTable
                DbGPODet.Rows.Add(DBFOpen.GetStrData(SysVar.TPODetTable, "PartNo").ToString.Trim, _
                                  DBFOpen.GetStrData(SysVar.TPODetTable, "PartsDesc").ToString.Trim, _
                                  DBFOpen.GetInt64Data(SysVar.TPODetTable, "Qty"), _
                                  Format(DBFOpen.GetDoubleData(SysVar.TPODetTable, "Price"), "0.00"), _
                                  Format(DBFOpen.GetDoubleData(SysVar.TPODetTable, "Total"), "0.00"))
                SysVar.TPODetTable.Next()
            Loop
        End If
        ShowTotal()
    End Sub

    Private Sub txtPONum_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPONum.Validating
        ' Val takes the leading number, so "12x" gives 12 and "abc" gives 0. Zero, or the P.O.
        ' already shown, loads nothing.
        Dim nPO As Long = CLng(Val(txtPONum.Text))
        If nPO > 0 And nPO <> nPONum Then
            LoadPO(nPO)
            ' If the load failed, the box goes back to the P.O. on screen. For example, with 5
            ' shown and 99 typed but not on file, it shows 5 again; with no P.O. shown, it is
            ' cleared.
            If nPONum <> nPO Then txtPONum.Text = IIf(nPONum > 0, CStr(nPONum), "")
        End If
    End Sub

    Private Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        lblVendName.Text = SysFunc.GetVendorName(txtVendor.Text)
    End Sub

    Private Sub btnVendor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVendor.Click, txtVendor.DoubleClick
        ' The lookup hands its choice back in the shared SysVar.iStrData, which is read only when
        ' the dialog returns OK.
        SysVar.iStrData = " "
        Dim LookVendor As New LookVend(txtVendor.Text.ToString)
        If LookVendor.ShowDialog(Me) = DialogResult.OK Then
            txtVendor.Text = SysVar.iStrData.ToString.Trim
            lblVendName.Text = SysFunc.GetVendorName(txtVendor.Text)
        End If
        LookVendor.Dispose()
    End Sub

    Private Sub DbGPODet_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DbGPODet.CellDoubleClick
        ' Only real rows of the Part Code column open the parts lookup.
        If e.RowIndex < 0 Or e.ColumnIndex <> 0 Then Exit Sub
        SysVar.iStrData = " "
        Dim LookPart As New LookParts(Convert.ToString(DbGPODet(0, e.RowIndex).Value))
        If LookPart.ShowDialog(Me) = DialogResult.OK Then
            ' The double-click left the cell in edit mode: its edit would write the old text back.
            DbGPODet.EndEdit()
            DbGPODet(0, e.RowIndex).Value = SysVar.iStrData.ToString.Trim
            ' The handler is called directly so the chosen code fills the description, price and
            ' total just as a typed code would.
            DbGPODet_CellEndEdit(sender, e)
        End If
        LookPart.Dispose()
    End Sub

    ''' <summary>
    ''' A part code fills the description and the part's cost as the price; quantity or price
    ''' changes recompute the line total.
    ''' </summary>
    Private Sub DbGPODet_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DbGPODet.CellEndEdit
        ' A negative row index is the header row.
        If e.RowIndex < 0 Then Exit Sub
        ' Mono reads the cells of the new row as empty until its edit has ended and made it a line:
        ' the line is worked when the current cell moves on to the new row added under it.
        If e.RowIndex = DbGPODet.NewRowIndex Then
            eNewRowEdit = e
            Exit Sub
        End If
        Dim r As DataGridViewRow = DbGPODet.Rows(e.RowIndex)
        If e.ColumnIndex = 0 Then
            ' The code is trimmed, upper-cased and written back so the grid shows the same text
            ' that is looked up and saved.
            Dim cPno As String = Convert.ToString(r.Cells("PARTNO").Value).Trim.ToUpper
            r.Cells("PARTNO").Value = cPno
            If cPno.Length > 0 Then
                ' The lookup key is built the same way SavePO builds it, through FillInSpace to
                ' width 20 and then PrepareStr.
                If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cPno, 20)), "PARTS_PARTNO", False, False) Then
                    r.Cells("PARTSDESC").Value = DBFOpen.GetStrData(SysVar.TPartsTable, "Descript").ToString.Trim
                    r.Cells("PRICE").Value = Format(DBFOpen.GetDoubleData(SysVar.TPartsTable, "Cost"), "0.00")
                    ' The quantity defaults to 1 only when blank or zero, so a quantity already
                    ' entered survives a change of part.
                    If Val(Convert.ToString(r.Cells("QTY").Value)) = 0 Then r.Cells("QTY").Value = 1
                Else
                    ' An unknown code keeps its text and the line's earlier description and price;
                    ' the total below is still recomputed.
                    MsgBox("Parts Code not on File!", MsgBoxStyle.Critical, "Parts Code Validation")
                End If
            End If
        End If
        ' Any column's edit recomputes the line. For example, QTY 3 and PRICE "12.50" give
        ' "37.50", and blanks give "0.00".
        r.Cells("TOTAL").Value = Format(Val(Convert.ToString(r.Cells("QTY").Value)) * Val(Convert.ToString(r.Cells("PRICE").Value)), "0.00")
        ShowTotal()
    End Sub

    Private Sub DbGPODet_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DbGPODet.CurrentCellChanged
        ' The stored edit waits until its row lies above the new row. An edit in row 2 while
        ' NewRowIndex is 2 waits, and once the line is committed NewRowIndex is 3, so it is
        ' worked.
        If eNewRowEdit Is Nothing OrElse eNewRowEdit.RowIndex >= DbGPODet.NewRowIndex Then Exit Sub
        Dim eEdit As DataGridViewCellEventArgs = eNewRowEdit
        ' The field is cleared before the call so a cell change raised during the call, such as by
        ' the message box, cannot work the same edit twice.
        eNewRowEdit = Nothing
        DbGPODet_CellEndEdit(sender, eEdit)
    End Sub

    Private Sub DbGPODet_UserDeletedRow(ByVal sender As Object, ByVal e As DataGridViewRowEventArgs) Handles DbGPODet.UserDeletedRow
        ' Deleting a line drops its total from the P.O. total.
        ShowTotal()
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ClearPO()
    End Sub

    Private Function SavePO() As Boolean
        ' Without write access to parts maintenance, nothing is saved and printing does not go
        ' ahead.
        If Not SysFunc.ScrAccess(SysVar.PARTS_MAINTENANCE, "W") Then Return False
        Dim cVend As String = txtVendor.Text.ToString.Trim.ToUpper
        If cVend.Length = 0 OrElse Not SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cVend, 20)), "VENDOR_VENDOR", False, False) Then
            MsgBox("Vendor Code blank or not on File!", MsgBoxStyle.Critical, "Vendor Validation")
            txtVendor.Focus()
            Return False
        End If
        Dim nLines As Integer = 0
        For Each r As DataGridViewRow In DbGPODet.Rows
            If r.IsNewRow Then Continue For
            Dim cPno As String = Convert.ToString(r.Cells("PARTNO").Value).Trim
            ' Blank part codes pass; only codes that are typed are checked against the parts file.
            If cPno.Length > 0 AndAlso Not SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cPno.ToUpper, 20)), "PARTS_PARTNO", False, False) Then
                MsgBox("Parts Code " & cPno & " not on File!", MsgBoxStyle.Critical, "Parts Code Validation")
                Return False
            End If
            ' Only lines with a non-zero quantity count, and only these are written further down.
            If Val(Convert.ToString(r.Cells("QTY").Value)) <> 0 Then nLines += 1
        Next
        If nLines = 0 Then
            MsgBox("No P.O. lines with a quantity. Please Enter the parts ordered!", MsgBoxStyle.Critical, "P.O. Validation")
            Return False
        End If
        ' A new P.O. takes the next number and an open (not complete) header; an existing one must
        ' be found and locked, and either failure shows the locked message.
        If nPONum = 0 Then
            nPONum = SysFunc.NextId("PO", "PO_PONUM", "PONUM")
            SysVar.TPOTable.Insert()
            SysVar.TPOTable.PutInt64("PONUM", nPONum)
            SysVar.TPOTable.PutBoolean("COMPLETE", False)
        ElseIf Not SysVar.TPOTable.Find("PONUM:" & nPONum, "PO_PONUM", False, False) OrElse _
               Not DBFOpen.LockRecord(SysVar.TPOTable, "Purchase Order Record") Then
            MsgBox("P.O. Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save P.O.")
            Return False
        End If
        SysVar.TPOTable.PutDateTime("PoDate", dtpPoDate.Value.Date)
        SysVar.TPOTable.PutString("Vendor", cVend)
        SysVar.TPOTable.PutString("Notes", txtNotes.Text.ToString.Trim)
        SysVar.TPOTable.Post()
        ' The header is posted first and then unlocked, before its lines are rewritten.
        SysVar.TPOTable.Unlock(SysVar.TPOTable.CurrentRow.RowId)
        ' The lines are written again as shown: the old ones of this P.O. go first.
        Do While SysVar.TPODetTable.Find("PONUM:" & nPONum, "PODET_PONUM", True, False)
            If DBFOpen.GetInt64Data(SysVar.TPODetTable, "PoNum") <> nPONum Then Exit Do
            SysVar.TPODetTable.Delete()
            SysVar.TPODetTable.Post()
        Loop
        For Each r As DataGridViewRow In DbGPODet.Rows
            If r.IsNewRow Then Continue For
            If Val(Convert.ToString(r.Cells("QTY").Value)) = 0 Then Continue For
            ' Every saved line takes a new PODETID from NextId, so line ids change on each save.
            Dim nId As Long = SysFunc.NextId("PODET", "PODET_PODETID", "PODETID")
            SysVar.TPODetTable.Insert()
            SysVar.TPODetTable.PutInt64("PODETID", nId)
            SysVar.TPODetTable.PutInt64("PONUM", nPONum)
            SysVar.TPODetTable.PutString("Vendor", cVend)
            SysVar.TPODetTable.PutString("PartNo", Convert.ToString(r.Cells("PARTNO").Value).Trim.ToUpper)
            SysVar.TPODetTable.PutString("PartsDesc", Convert.ToString(r.Cells("PARTSDESC").Value).Trim)
            ' CLng rounds the typed quantity to a whole number, so "2.6" is stored as 3.
            SysVar.TPODetTable.PutInt64("Qty", CLng(Val(Convert.ToString(r.Cells("QTY").Value))))
            SysVar.TPODetTable.PutDouble("Price", Val(Convert.ToString(r.Cells("PRICE").Value)))
            ' The total is computed again from the quantity and price cells rather than read from
            ' the TOTAL cell.
            SysVar.TPODetTable.PutDouble("Total", Val(Convert.ToString(r.Cells("QTY").Value)) * Val(Convert.ToString(r.Cells("PRICE").Value)))
            SysVar.TPODetTable.PutBoolean("COMPLETE", False)
            SysVar.TPODetTable.Post()
        Next
        ' This shows the number given to a new P.O.
        txtPONum.Text = CStr(nPONum)
        Return True
    End Function

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If SavePO() Then MsgBox("P.O. # " & nPONum & " Saved.", MsgBoxStyle.Information, "Save P.O.")
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Printing happens only after a successful save, so PrPo receives the number of the P.O.
        ' just saved.
        If Not SavePO() Then Exit Sub
        Dim PrintPO As New PrPo(nPONum)
        PrintPO.ShowDialog(Me)
        PrintPO.Dispose()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
