''' <summary>
''' Parts lines of one invoice (INVPART): "EDIT" adds and deletes lines, "VIEW" only lists them.
''' Lines are priced by EstToInv.PartToInvoicePart and the header totals worked by PostInvTots.
''' </summary>
Public Class InvPart
    ''' <summary>
    ''' Invoice number whose INVPART lines are listed; new lines are added to it and its totals are
    ''' reposted.
    ''' </summary>
    Private nInvoice As Long
    ''' <summary>
    ''' Trimmed and upper-cased in New, so " view " still matches the "VIEW" test in Load; any other
    ''' value leaves the editing controls visible.
    ''' </summary>
    Private cMode As String

    Friend Sub New(ByVal nInv As Long, ByVal cM As String)
        InitializeComponent()
        nInvoice = nInv
        cMode = cM.ToString.Trim.ToUpper
    End Sub

    Private Sub InvPart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtCode, "Enter Part Number to add to the Invoice")
        ToolTip.SetToolTip(C1NQty, "Enter Quantity sold")
        ToolTip.SetToolTip(btnAdd, "Add the Part to the Invoice")
        ToolTip.SetToolTip(btnDelete, "Delete the Part line selected")
        ToolTip.SetToolTip(btnTotals, "Show the Invoice Totals")
        ToolTip.SetToolTip(btnExit, "Close and Exit Invoice Parts Detail")
        lblInvoice.Text = "Invoice: " & CStr(nInvoice)
        ' The quantity starts at 1, so a single part can be added by typing only its code.
        C1NQty.Value = 1
        ' In VIEW mode the entry, add and delete controls are hidden, while Totals and Exit stay
        ' so the lines can still be read and totalled.
        If cMode = "VIEW" Then
            For Each c As Control In New Control() {lblCode, txtCode, lblQty, C1NQty, btnAdd, btnDelete}
                c.Visible = False
            Next
        End If
        LoadList()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub InvPart_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub LoadList()
        Try
            ' Parameterized on @N and ordered by DETID. On any error the message is shown and the
            ' grid keeps whatever it held before.
            Dim dbCmd As New VistaDB.Provider.VistaDBCommand("SELECT DETID, PARTNO, DESCRIPT, QTY, EACH, PRICE, GST, PST, OTHERTAX1, OTHERTAX2, TOTAL FROM INVPART WHERE INVOICE = @N ORDER BY DETID", SysVar.TConn)
            dbCmd.Parameters.AddWithValue("@N", nInvoice)
            Dim dbAdp As New VistaDB.Provider.VistaDBDataAdapter With {.SelectCommand = dbCmd}
            Dim ds As New DataSet
            dbAdp.Fill(ds, "INVPART")
            ' Each call binds a new DataSet, so a reload replaces every row in the grid.
            DgvDet.DataSource = ds.Tables("INVPART")
            dbAdp.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Invoice Parts Detail - SQL Error")
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim cPartNo As String = txtCode.Text.ToString.Trim.ToUpper
        ' CLng rounds the Val result, so 2.6 becomes 3 and 0.4 becomes 0; the 0 is then rejected
        ' by the quantity check below.
        Dim nQty As Long = CLng(Val(C1NQty.Value))
        If cPartNo.Length = 0 Then
            MsgBox("Please Enter a Part Number.", MsgBoxStyle.Critical, Me.Text)
            txtCode.Focus()
            Exit Sub
        End If
        ' The part must exist in PARTS. The seek key goes through FillInSpace to width 20 and then
        ' PrepareStr, the same form PartEdit uses on PARTS_PARTNO.
        If Not SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cPartNo, 20)), "PARTS_PARTNO", False, False) Then
            MsgBox("Part Number Not on file.", MsgBoxStyle.Critical, Me.Text)
            txtCode.Focus()
            Exit Sub
        End If
        If nQty <= 0 Then
            MsgBox("Please Enter a Quantity greater than zero.", MsgBoxStyle.Critical, Me.Text)
            C1NQty.Focus()
            Exit Sub
        End If
        ' PartToInvoicePart writes the priced line first and PostInvTots runs after it, so the
        ' header totals include the new line.
        EstToInv.PartToInvoicePart(False, nInvoice, cPartNo, " ", nQty)
        EstToInv.PostInvTots(nInvoice)
        txtCode.Clear()
        C1NQty.Value = 1
        LoadList()
        txtCode.Focus()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If DgvDet.CurrentRow Is Nothing Then Exit Sub
        ' DETID is taken from the highlighted grid row before asking for confirmation.
        Dim nDetId As Long = CLng(DgvDet.CurrentRow.Cells("DETID").Value)
        If MsgBox("Delete Part line selected?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
        ' The line is removed only when it is found by DETID and its lock is obtained; otherwise
        ' nothing changes and the list is simply reloaded.
        If SysVar.TInvPartTable.Find("DETID:" & nDetId, "INVPART_DETID", False, False) AndAlso DBFOpen.LockRecord(SysVar.TInvPartTable, "Invoice Parts Record") Then
            ' PartNo and Qty are read before Delete, because the record's fields cannot be read
            ' once it is deleted.
            Dim cPartNo As String = DBFOpen.GetStrData(SysVar.TInvPartTable, "PartNo").ToString
            Dim nQty As Long = DBFOpen.GetInt64Data(SysVar.TInvPartTable, "Qty")
            SysVar.TInvPartTable.Delete()
            ' The quantity goes back into stock.
            EstToInv.UpdatePartsRec(cPartNo, -nQty)
            EstToInv.PostInvTots(nInvoice)
        End If
        ' Runs whether or not a line was deleted, so the grid matches the table.
        LoadList()
    End Sub

    Private Sub btnTotals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTotals.Click
        Dim Tot As New InvTot(nInvoice)
        Tot.ShowDialog(Me)
        Tot.Dispose()
    End Sub
End Class
