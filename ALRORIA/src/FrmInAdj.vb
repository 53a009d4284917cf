''' <summary>
''' Receives parts from a vendor (optionally against a P.O.) or adjusts the quantity on hand.
''' Each entry is an INADJ row; PARTS.Qty (and QtyIn and Cost on a receipt) follow it. Opened
''' with a part number from the parts screen, or with "" from the menu.
''' </summary>
Public Class FrmInAdj
    ''' <summary>
    ''' The part number given to the constructor, trimmed and upper-cased. Load copies it into
    ''' txtPartNo.
    ''' </summary>
    Private cPartNo As String
    ''' <summary>
    ''' The PODETID of the P.O. line carrying this part, set by FindPOLine. It is 0 when no P.O.
    ''' number is entered or when no line of the P.O. has this part. btnSave uses it to mark the
    ''' line complete and stores it on the INADJ row.
    ''' </summary>
    Private nPODetId As Long

    Friend Sub New(ByVal cPNo As String)
        InitializeComponent()
        cPartNo = cPNo.ToString.Trim.ToUpper
    End Sub

    Private Sub FrmInAdj_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtPartNo, "Enter Parts Code. Double Click or press ... to look up")
        ToolTip.SetToolTip(cmbType, "RECEIVED adds parts bought from a vendor; ADJUSTMENT corrects the quantity on hand")
        ToolTip.SetToolTip(txtPONum, "P.O. number the parts were received on (optional)")
        ToolTip.SetToolTip(txtPayInv, "Vendor invoice number, used for Vendor Open Invoices")
        ToolTip.SetToolTip(txtQty, "Quantity received, or the adjustment (negative to reduce)")
        ToolTip.SetToolTip(btnSave, "Save this entry")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Receive Parts Screen")
        cmbType.Items.AddRange(New Object() {"RECEIVED", "ADJUSTMENT"})
        ' RECEIVED is preselected. btnSave treats any other text as an adjustment.
        cmbType.SelectedIndex = 0
        dtpDateRec.Value = Today
        txtPartNo.Text = cPartNo
        ' With an empty or unknown part, ShowPart leaves the label blank and fills nothing else.
        ShowPart()
    End Sub

    Private Sub FrmInAdj_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter is swallowed and turned into a Tab, so data entry moves from field to field.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Function FindPart() As Boolean
        ' A blank entry returns False without searching. Otherwise the part is looked up
        ' upper-cased and padded to 20 characters. On success TPartsTable is left positioned on
        ' the part, and ShowPart and btnSave read from that position.
        Return txtPartNo.Text.Trim.Length > 0 AndAlso SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace(txtPartNo.Text.Trim.ToUpper, 20)), "PARTS_PARTNO", False, False)
    End Function

    Private Sub ShowPart()
        ' The label is cleared first. An unknown part therefore shows nothing, while vendor, cost
        ' and price keep whatever they held.
        lblDesc.Text = ""
        If FindPart() Then
            lblDesc.Text = DBFOpen.GetStrData(SysVar.TPartsTable, "Descript").ToString.Trim & "   On Hand: " & DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty")
            ' A vendor already typed is kept; only an empty vendor is filled from the part.
            If txtVendor.Text.Trim.Length = 0 Then txtVendor.Text = DBFOpen.GetStrData(SysVar.TPartsTable, "Vendor").ToString.Trim
            ' Cost and price are overwritten with the part's values, at two decimals, each time a
            ' part is found.
            txtCost.Text = Format(DBFOpen.GetDoubleData(SysVar.TPartsTable, "Cost"), "0.00")
            txtPrice.Text = Format(DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price"), "0.00")
        End If
    End Sub

    Private Sub txtPartNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPartNo.Validating
        ShowPart()
    End Sub

    Private Sub btnPart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPart.Click, txtPartNo.DoubleClick
        ' The chosen code comes back through SysVar.iStrData, which is reset here first. It is
        ' read only when the lookup returns OK.
        SysVar.iStrData = " "
        Dim LookPart As New LookParts(txtPartNo.Text.ToString)
        If LookPart.ShowDialog(Me) = DialogResult.OK Then
            txtPartNo.Text = SysVar.iStrData.ToString.Trim
            ShowPart()
        End If
        LookPart.Dispose()
    End Sub

    Private Sub btnVendor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVendor.Click, txtVendor.DoubleClick
        SysVar.iStrData = " "
        Dim LookVendor As New LookVend(txtVendor.Text.ToString)
        If LookVendor.ShowDialog(Me) = DialogResult.OK Then
            txtVendor.Text = SysVar.iStrData.ToString.Trim
        End If
        LookVendor.Dispose()
    End Sub

    ''' <summary>
    ''' Finds the P.O. line of this part; its vendor, open quantity and price are offered.
    ''' Returns False when the P.O. is not on file.
    ''' </summary>
    Private Function FindPOLine(ByVal lFill As Boolean) As Boolean
        ' Val reads leading digits, so "123abc" gives 123. A blank or non-numeric entry gives 0,
        ' which means no P.O.
        Dim nPO As Long = CLng(Val(txtPONum.Text))
        nPODetId = 0
        ' Without a P.O., nPODetId stays 0 and nothing is looked up.
        If nPO = 0 Then Return True
        ' An unknown P.O. number returns False before any line is searched, with nPODetId already
        ' reset to 0.
        If Not SysVar.TPOTable.Find("PONUM:" & nPO, "PO_PONUM", False, False) Then Return False
        If lFill Then txtVendor.Text = DBFOpen.GetStrData(SysVar.TPOTable, "Vendor").ToString.Trim
        ' The active index is set so that Next steps through PODET in PONUM order.
        SysVar.TPODetTable.ActiveIndex = "PODET_PONUM"
        If SysVar.TPODetTable.Find("PONUM:" & nPO, "PODET_PONUM", True, False) Then
            ' The walk stops at the end of the table, at the first line of another P.O., or at the
            ' first line with this part. If the part appears on two lines, only the first is used.
            Do While DBFOpen.GetInt64Data(SysVar.TPODetTable, "PoNum") = nPO And Not SysVar.TPODetTable.EndOfTable
                If DBFOpen.GetStrData(SysVar.TPODetTable, "PartNo").ToString.Trim = txtPartNo.Text.Trim.ToUpper Then
                    nPODetId = DBFOpen.GetInt64Data(SysVar.TPODetTable, "PODETID")
                    If lFill Then
                        ' With lFill True (from the field's Validating), the line's Qty and Price
                        ' replace the quantity and cost. btnSave passes False, so the figures the
                        ' user typed are kept.
                        txtQty.Text = CStr(DBFOpen.GetInt64Data(SysVar.TPODetTable, "Qty"))
                        txtCost.Text = Format(DBFOpen.GetDoubleData(SysVar.TPODetTable, "Price"), "0.00")
                    End If
                    Exit Do
                End If
                SysVar.TPODetTable.Next()
            Loop
        End If
        Return True
    End Function

    Private Sub txtPONum_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPONum.Validating
        If Not FindPOLine(True) Then
            ' The field is emptied and Validating is not cancelled, so a later save proceeds as
            ' with no P.O.
            MsgBox("P.O. Number not on File!", MsgBoxStyle.Critical, "P.O. Validation")
            txtPONum.Clear()
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' A non-numeric quantity gives 0, which is rejected below. Negative quantities pass for
        ' either type.
        Dim nQty As Long = CLng(Val(txtQty.Text))
        Dim lRec As Boolean = (cmbType.Text = "RECEIVED")
        Dim cVend As String = txtVendor.Text.Trim.ToUpper
        If Not FindPart() Then
            MsgBox("Parts Code blank or not on File!", MsgBoxStyle.Critical, "Parts Code Validation")
            txtPartNo.Focus()
            Exit Sub
        End If
        If nQty = 0 Then
            MsgBox("Please Enter a Quantity!", MsgBoxStyle.Critical, "Quantity Validation")
            txtQty.Focus()
            Exit Sub
        End If
        ' A receipt always needs a vendor on file; an adjustment needs one only when a vendor was
        ' typed. For example, ADJUSTMENT with a blank vendor passes, but RECEIVED with a blank
        ' vendor is stopped here.
        If (lRec Or cVend.Length > 0) AndAlso Not SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cVend, 20)), "VENDOR_VENDOR", False, False) Then
            MsgBox("Vendor Code blank or not on File!", MsgBoxStyle.Critical, "Vendor Validation")
            txtVendor.Focus()
            Exit Sub
        End If
        ' FindPOLine is run again with lFill False. This refreshes nPODetId for the P.O. and part
        ' now in the fields without touching quantity or cost.
        If Not FindPOLine(False) Then
            MsgBox("P.O. Number not on File!", MsgBoxStyle.Critical, "P.O. Validation")
            txtPONum.Focus()
            Exit Sub
        End If
        ' Any save against the matched line marks it complete, whatever quantity was received. If
        ' the line cannot be locked it is left as is and the save continues.
        If nPODetId > 0 AndAlso DBFOpen.LockRecord(SysVar.TPODetTable, "Purchase Order Record") Then
            SysVar.TPODetTable.PutBoolean("COMPLETE", True)
            SysVar.TPODetTable.Post()
            SysVar.TPODetTable.Unlock(SysVar.TPODetTable.CurrentRow.RowId)
        End If
        ' The P.O. is complete once none of its lines is still open.
        If nPODetId > 0 AndAlso EditTable.SqlTable("SELECT PODETID FROM PODET WHERE PONUM = @P AND NOT COMPLETE", "@P", CLng(Val(txtPONum.Text))).Rows.Count = 0 _
           AndAlso SysVar.TPOTable.Find("PONUM:" & CLng(Val(txtPONum.Text)), "PO_PONUM", False, False) AndAlso DBFOpen.LockRecord(SysVar.TPOTable, "Purchase Order Record") Then
            ' The open-lines query runs after the line above was posted, so that line already
            ' counts as complete. The header is flagged only when it is found and locked.
            SysVar.TPOTable.PutBoolean("COMPLETE", True)
            SysVar.TPOTable.Post()
            SysVar.TPOTable.Unlock(SysVar.TPOTable.CurrentRow.RowId)
        End If
        ' The part is found again and locked before its figures change. If this fails, the P.O.
        ' updates above have already been posted and no INADJ row is written.
        If Not FindPart() OrElse Not DBFOpen.LockRecord(SysVar.TPartsTable, "Parts Inventory Record") Then
            MsgBox("Parts Code Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Receive Parts Inventory")
            Exit Sub
        End If
        ' Qty moves by nQty for both types. For example, 10 on hand with an adjustment of -3
        ' becomes 7.
        SysVar.TPartsTable.PutInt64("Qty", DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty") + nQty)
        If lRec Then
            ' Only receipts add to QtyIn and replace Cost and Price, and only with positive
            ' entries; a blank or zero entry keeps the part's value.
            SysVar.TPartsTable.PutInt64("QtyIn", DBFOpen.GetInt64Data(SysVar.TPartsTable, "QtyIn") + nQty)
            If Val(txtCost.Text) > 0 Then SysVar.TPartsTable.PutDouble("Cost", Val(txtCost.Text))
            If Val(txtPrice.Text) > 0 Then SysVar.TPartsTable.PutDouble("Price", Val(txtPrice.Text))
        End If
        SysVar.TPartsTable.Post()
        SysVar.TPartsTable.Unlock(SysVar.TPartsTable.CurrentRow.RowId)
        ' ADJID is taken from SysFunc.NextId over INADJ's ADJID column before the row is inserted.
        Dim nAdjId As Long = SysFunc.NextId("INADJ", "INADJ_ADJID", "ADJID")
        SysVar.TInAdjTable.Insert()
        SysVar.TInAdjTable.PutInt64("ADJID", nAdjId)
        SysVar.TInAdjTable.PutString("PartNo", txtPartNo.Text.Trim.ToUpper)
        SysVar.TInAdjTable.PutDateTime("DateRec", dtpDateRec.Value.Date)
        SysVar.TInAdjTable.PutString("Type", cmbType.Text)
        SysVar.TInAdjTable.PutString("Vendor", cVend)
        SysVar.TInAdjTable.PutInt64("PONUM", CLng(Val(txtPONum.Text)))
        SysVar.TInAdjTable.PutInt64("PODETID", nPODetId)
        SysVar.TInAdjTable.PutString("PayableInvoice", txtPayInv.Text.Trim.ToUpper)
        ' PayInvBlank is True when no vendor invoice number was typed. PayablePosted always starts
        ' False.
        SysVar.TInAdjTable.PutBoolean("PayablePosted", False)
        SysVar.TInAdjTable.PutBoolean("PayInvBlank", txtPayInv.Text.Trim.Length = 0)
        SysVar.TInAdjTable.PutInt64("Qty", nQty)
        ' Cost and price are stored as entered, for adjustments too.
        SysVar.TInAdjTable.PutDouble("Cost", Val(txtCost.Text))
        SysVar.TInAdjTable.PutDouble("Price", Val(txtPrice.Text))
        SysVar.TInAdjTable.Post()
        MsgBox("Parts Inventory Updated.", MsgBoxStyle.Information, "Receive Parts Inventory")
        ' Only the quantity is cleared. ShowPart refreshes the on-hand figure, while the part,
        ' vendor, P.O. and invoice stay for the next entry.
        txtQty.Clear()
        ShowPart()
        txtPartNo.Focus()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
